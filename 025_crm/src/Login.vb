Imports Sync.ApplicationSetting
Imports Sync
Imports crmDBA
Imports System.ComponentModel
Imports Sync.Utility
Imports Sync.Encrypt

''' <summary>
''' Login dialog that picks the database, remembers the user name and holds a pending proxy setting.
''' </summary>
Public Class Login

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try
            ' A missing image is logged and the form still opens.
            ' Joined with the system's separator: the image is read by the graphics library, which
            ' takes the path as it is.
            Me.BackgroundImage = Bitmap.FromFile(IO.Path.Combine(Application.StartupPath, "images", "login.bmp"))
        Catch ex As Exception
            LogError("Missing file login.bmp", False, True)
        End Try


        'Populate the DB combo
        DBList.Items.Clear()
        Dim elm As DataAccess.DBSetting
        For Each elm In GlobalApp.Connections.DBSetting
            ' Items keep the order of Connections.DBSetting, because LoginButton_Click looks the
            ' setting up by SelectedIndex; only the display text is shortened.
            DBList.Items.Add(elm.Name.Replace("Northbridge Lending Main", "NL Main"))
        Next elm
        DBList.SelectedIndex = GlobalApp.Connections.DefaultItem

        'Disable combo box if only 1 DB
        If DBList.Items.Count = 1 Then
            DBList.Enabled = False
        End If

        ' Empty on first run. Saved only after both fields pass the checks below.
        UserName.Text = GetSetting("thekey", "Login", "Username", "")

        'Show proxy button if applicable
        If crmDBA.Proxy.ProxyExist() Then
            btnProxy.Visible = True
            _ProxyOn = crmDBA.Proxy.ProxyEnabled()
            UpdateProxyButton()
        End If

        If Not (GlobalApp.License.SiteRef = "") Then
            Me.Text = String.Format("Welcome (Site Reference {0})", GlobalApp.License.SiteRef)
        End If

    End Sub

    Private Sub LoginButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginButton.Click

        GlobalApp.DBsettings = GlobalApp.Connections.DBSetting(DBList.SelectedIndex)
        g_DBConnectionIndex = DBList.SelectedIndex

        If UserName.Text = "" Then
            MsgBox("Please enter user name", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        ElseIf [Password].Text = "" Then
            MsgBox("Please enter Password", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        SaveSetting("thekey", "Login", "Username", UserName.Text)

        'Set Proxy to On or Off
        crmDBA.Proxy.SetProxyEnabled(_ProxyOn)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Pending proxy state. The system setting changes only when Login is clicked with both fields
    ''' filled.
    ''' </summary>
    Private _ProxyOn As Boolean

    Private Sub btnProxy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProxy.Click
        _ProxyOn = Not _ProxyOn
        UpdateProxyButton()
    End Sub

    Private Sub UpdateProxyButton()
        If _ProxyOn Then
            btnProxy.Text = "Proxy ON"
        Else
            btnProxy.Text = "Proxy OFF"
        End If
    End Sub

    Private Sub Login_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown

        ' Done in Shown because focus cannot move to a control before the form is visible.
        If (UserName.Text.Length = 0) Then
            UserName.Focus()
        ElseIf (Password.Text.Length = 0) Then
            Password.Focus()
        Else
            LoginButton.Focus()
        End If
    End Sub


End Class
