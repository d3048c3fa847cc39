' Opens the user setup screen for the current user and hides two tabs unless a setting allows
' editing the integration login. The constructor gives both embedded controls the same
' GlobalApp.CurrentUser record.
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Math
Imports System.data.sqlclient


Public Class SetupUser
    Inherits BaseScreen
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.UserLogin1.m_userRec = GlobalApp.CurrentUser
        Me.TrainingAndCompetence1.m_userRec = GlobalApp.CurrentUser
    End Sub

#End Region

#Region " Control Events "
    Private Sub SetupUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setting defaults to "False" when absent, so both tabs are removed. Boolean.Parse
        ' throws on any stored text other than true or false.
        If Not Boolean.Parse(GlobalApp.User.GetValue("AllowEditIntegrationLogin", "False")) Then
            Me.TabControl1.TabPages.Remove(Me.TabPage1)
            Me.TabControl1.TabPages.Remove(Me.TabPage2)
        End If

    End Sub

#End Region

End Class
