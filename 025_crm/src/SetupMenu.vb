' Places a supplied configuration control inside a setup screen so it fills the panel and titles
' the header, and saves by triggering the application's system data save.
Imports System.Windows.Forms

Public Class SetupMenu
    Inherits BaseScreen

    Public Sub New(ByVal ConfigItem As Control, Optional ByVal HeaderName As String = "Setup")
        MyBase.New()
        InitializeComponent()
        Panel1.Controls.Add(ConfigItem)
        ConfigItem.Dock = DockStyle.Fill
        Header1.Title = HeaderName
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
       Public Overrides Property [ReadOnly]() As Boolean
        Get
            ' The screen always reports itself editable, and any value assigned is discarded.
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Overrides Function SaveScreen() As Boolean
        GlobalApp.SaveSystemData()
    End Function

End Class
