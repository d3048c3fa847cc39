''' <summary>
''' Form for editing proxy settings, read from and saved through Proxy. On load the fields show the
''' stored address, user name, password, domain and on/off state; if the address, password or user
''' name is blank, ProxyDetails asks the system proxy which server it would use for a fixed URL and
''' fills only blank fields, taking the address unless the answer is that URL itself (no proxy) and
''' the name and password from the default credentials. Any exception there is swallowed, leaving
''' fields unchanged. OK passes all five values to Proxy.SaveSettings and closes.
''' </summary>
Public Class SetupProxy

#Region "proxy"
    Private Sub SetupProxy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pAddress.Text = Proxy.getAddress()
        pUsername.Text = Proxy.getUserName()
        pPassword.Text = Proxy.getPassword()
        chkProxyOn.Checked = Proxy.ProxyEnabled()
        pDomain.Text = Proxy.getDomain()
        If pAddress.Text = String.Empty Or pPassword.Text = String.Empty Or pUsername.Text = String.Empty Then
            ProxyDetails()
        End If
    End Sub

    Public Sub ProxyDetails()

        Dim _proxy As System.Net.WebProxy
        Dim _httpRequest As System.Net.HttpWebRequest

        Try
            _httpRequest = System.Net.WebRequest.Create("http://www.google.com/")
            'try to get current security credentials from the proxy server
            _proxy = New System.Net.WebProxy(_httpRequest.Proxy.GetProxy(New Uri("http://www.google.com/")))
            _proxy.Credentials = System.Net.CredentialCache.DefaultCredentials
            If pAddress.Text = String.Empty And _proxy.Address.AbsoluteUri <> "http://www.google.com/" Then
                pAddress.Text = _proxy.Address.AbsoluteUri
            End If
            If pPassword.Text = String.Empty Then
                pPassword.Text = CType(_proxy.Credentials, System.Net.NetworkCredential).Password
            End If
            If pUsername.Text = String.Empty Then
                pUsername.Text = CType(_proxy.Credentials, System.Net.NetworkCredential).UserName
            End If
            _httpRequest = Nothing
            _proxy = Nothing

        Catch ex As System.Exception
            'do nothing
        End Try

    End Sub
#End Region

#Region "saving"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Proxy.SaveSettings(pAddress.Text, pUsername.Text, pPassword.Text, chkProxyOn.Checked, pDomain.Text)
        Me.Close()
    End Sub
#End Region

    Private Sub chkProxyOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProxyOn.CheckedChanged

    End Sub
End Class
