' Stand-in for the MBL broker toolbox's updater (toolbox\Update.exe), whose presence marks the
' toolbox as installed. There is no update to fetch here: a run ("auto") records the user's
' update in toolbox\userinfo.xml, by which the link offers the next update a day later, and ends.
Module Update

    Sub Main(ByVal args As String())
        Dim info As New Xml.XmlDocument
        info.AppendChild(info.CreateElement("USERINFO"))
        info.DocumentElement.SetAttribute("user", Environment.UserName)
        info.DocumentElement.SetAttribute("updated", Now.ToString("yyyy-MM-dd HH:mm:ss"))
        info.DocumentElement.SetAttribute("mode", String.Join(" ", args))
        info.Save(Folder() & "userinfo.xml")
    End Sub

End Module
