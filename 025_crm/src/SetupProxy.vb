''' <summary>
''' Shows and saves the proxy settings that crmDBA.Proxy holds. On load, the fields are filled from
''' the stored address, user name, password, domain and enabled flag. If a key field is blank,
''' ProxyDetails tries to fill it from the system's default proxy. OK writes all five values back
''' and closes the form.
''' </summary>
Public Class SetupProxy

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub SetupProxy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pAddress.Text = crmDBA.Proxy.getAddress()
        pUsername.Text = crmDBA.Proxy.getUserName()
        pPassword.Text = crmDBA.Proxy.getPassword()
        chkProxyOn.Checked = crmDBA.Proxy.ProxyEnabled()
        pDomain.Text = crmDBA.Proxy.getDomain()
        ' Domain is not checked here, so a blank domain alone never triggers the lookup.
        ' ProxyDetails fills only the fields that are still empty, so stored values are kept.
        If pAddress.Text = String.Empty Or pPassword.Text = String.Empty Or pUsername.Text = String.Empty Then
            ProxyDetails()
        End If
    End Sub

    Public Sub ProxyDetails()
        Try
            Dim prx As System.Net.WebProxy
            Dim req As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create("http://www.google.com/"), System.Net.HttpWebRequest)
            ' GetProxy returns the destination URI itself when no proxy applies to it. That is why
            ' the address is compared with the same URL below.
            prx = New System.Net.WebProxy(req.Proxy.GetProxy(New System.Uri("http://www.google.com/")))
            prx.Credentials = System.Net.CredentialCache.DefaultCredentials
            If pAddress.Text = String.Empty And Not prx.Address.AbsoluteUri = "http://www.google.com/" Then
                pAddress.Text = prx.Address.AbsoluteUri
            End If
            If pPassword.Text = String.Empty Then
                ' Any exception here, such as a failed cast, is swallowed by the empty Catch.
                ' Fields already set stay as they were.
                pPassword.Text = CType(prx.Credentials, System.Net.NetworkCredential).Password
            End If
            If pUsername.Text = String.Empty Then
                pUsername.Text = CType(prx.Credentials, System.Net.NetworkCredential).UserName
            End If
            req = Nothing
            prx = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Values filled in automatically are saved just like typed ones. The form closes only
        ' after SaveSettings returns.
        crmDBA.Proxy.SaveSettings(pAddress.Text, pUsername.Text, pPassword.Text, chkProxyOn.Checked, pDomain.Text)
        Me.Close()
    End Sub

    Private Sub chkProxyOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProxyOn.CheckedChanged
    End Sub

End Class
