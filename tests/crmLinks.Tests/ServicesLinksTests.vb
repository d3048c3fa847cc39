Imports System.IO
Imports crmDBA

''' <summary>
''' crmLinks' links to outside services, run against their stand-ins (stubs/Services): a text
''' message sent through the TextAnywhere provider, an address found by postcode through the AFD
''' lookup, and what each does when the service refuses or is not there.
''' </summary>
Public Class ServicesLinksTests
    Implements IClassFixture(Of ServicesServer)

    Private ReadOnly Server As ServicesServer

    Public Sub New(ByVal Server As ServicesServer)
        Me.Server = Server
        Server.PointSetting(GetType(crmLinks.SendSMS).Assembly, "crmLinks.My.MySettings", "crmLinks_textanywhereWS_TextAnywhere_SMS")
    End Sub

    Private Shared Function NewSms() As crmLinks.SendSMS
        Dim sms As New crmLinks.SendSMS
        sms.SetProvider = crmLinks.SMSProvider.textAnywhere
        sms.UserName = "broker1"
        sms.Password = "secret"
        sms.Client_Name = "Smith"
        sms.Originator = "TheKey"
        Return sms
    End Function

    ''' <summary>
    ''' A message to a number is taken by the service, which keeps it with the sender and number.
    ''' </summary>
    <Fact>
    Public Sub TextMessageIsSentThroughTheProvider()
        Dim sms As crmLinks.SendSMS = NewSms()
        Assert.True(sms.Send("07700900123", "Your appointment is at 10:00"), sms.FailureReason)
        Dim sent As String = System.IO.File.ReadAllText(Path.Combine(Server.Folder, "sms.txt"))
        Assert.Contains("TheKey" & vbTab & "07700900123" & vbTab & "Your appointment is at 10:00", sent)
    End Sub

    ''' <summary>
    ''' A number the service refuses gives its reason; with the service down the send fails with the
    ''' connection's error instead of throwing.
    ''' </summary>
    <Fact>
    Public Sub TextMessageRefusedOrServiceDownFailsWithTheReason()
        Dim sms As crmLinks.SendSMS = NewSms()
        Assert.False(sms.Send("call me", "Hello"))
        Assert.Equal("SMS failed: Destination(s) format not recognised", sms.FailureReason)

        Dim settings As Configuration.ApplicationSettingsBase = CType(GetType(crmLinks.SendSMS).Assembly.GetType("crmLinks.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        settings("crmLinks_textanywhereWS_TextAnywhere_SMS") = "http://127.0.0.1:" & CType(free.LocalEndpoint, Net.IPEndPoint).Port & "/ta_sms.asmx"
        free.Stop()
        Try
            sms = NewSms()
            Assert.False(sms.Send("07700900123", "Hello"))
            Assert.NotEqual("", sms.FailureReason)
        Finally
            Server.PointSetting(GetType(crmLinks.SendSMS).Assembly, "crmLinks.My.MySettings", "crmLinks_textanywhereWS_TextAnywhere_SMS")
        End Try
    End Sub

    ''' <summary>
    ''' Looks the postcode up with the AFD server named in the settings, choosing the first address
    ''' found as the user does (select, then use).
    ''' </summary>
    Private Function Lookup(ByVal postcode As String) As crmLinks.LookupAddress
        Dim settings As New SystemData(New DataAccess.DBSetting, New UserData)
        settings.SetValue("PAF_AFD_ServerName", Server.BaseUrl.TrimEnd("/"c))
        Dim lookupAddress As New crmLinks.LookupAddress(settings)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       Dim finder As crmLinks.frmAFDLookup = Application.OpenForms.OfType(Of crmLinks.frmAFDLookup).FirstOrDefault(Function(f) f.Visible)
                                       If finder Is Nothing Then Return
                                       timer.Stop()
                                       Dim list As ListView = CType(finder.Controls.Find("AddressList", True)(0), ListView)
                                       If list.Items.Count > 0 Then list.Items(0).Selected = True
                                       CType(finder.Controls.Find("butSelect", True)(0), Button).PerformClick()
                                       CType(finder.Controls.Find("butUse", True)(0), Button).PerformClick()
                                   End Sub
            timer.Start()
            Assert.True(lookupAddress.Find(crmLinks.LookupAddress.Provider.AFD, "", postcode))
        End Using
        Return lookupAddress
    End Function

    ''' <summary>
    ''' A postcode lookup fills the address of the chosen entry (property and street joined); a
    ''' postcode with no addresses fills nothing.
    ''' </summary>
    <Fact>
    Public Sub PostcodeLookupFillsTheAddress()
        System.IO.File.WriteAllText(Path.Combine(Server.Folder, "addresses.txt"), String.Join(vbTab, "LS1 1AA", "Acme Ltd", "12", "High Street", "City Centre", "Leeds", "West Yorkshire") & vbLf)

        Dim found As crmLinks.IPostCodeFinder = Lookup("LS1 1AA").PAFengine
        Assert.Equal("Acme Ltd", found.OrganisationName)
        Assert.Equal("12 High Street", found.AddessLine1)
        Assert.Equal("City Centre", found.AddessLine2)
        Assert.Equal("Leeds", found.AddessLine3)
        Assert.Equal("West Yorkshire", found.AddessLine4)
        Assert.Equal("LS1 1AA", found.PostCode)

        Dim none As crmLinks.IPostCodeFinder = Lookup("ZZ9 9ZZ").PAFengine
        Assert.Equal("", none.AddessLine1)
        Assert.Equal("", none.PostCode)
    End Sub

End Class
