Public Class SetupUserLogin
    Inherits BaseScreen

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' The login editor is bound to the current user once its controls exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.UserLogin1.m_userRec = GlobalApp.CurrentUser
    End Sub
#End Region


End Class
