' Stand-in for the MBL broker toolbox's updater (toolbox\Update.exe), whose presence marks the
' toolbox as installed. There is no update to fetch here: a run ("auto") records the user's
' update in toolbox\userinfo.xml, by which the link offers the next update a day later, and ends.
Module Update

    Sub Main(ByVal args As String())
        ' Started by its Windows path (...\toolbox\Update.exe), Mono keeps the backslashes in it.
        Dim folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, IO.Path.DirectorySeparatorChar))
        Dim info As New Xml.XmlDocument
        info.AppendChild(info.CreateElement("USERINFO"))
        info.DocumentElement.SetAttribute("user", Environment.UserName)
        info.DocumentElement.SetAttribute("updated", Now.ToString("yyyy-MM-dd HH:mm:ss"))
        info.DocumentElement.SetAttribute("mode", String.Join(" ", args))
        info.Save(IO.Path.Combine(folder, "userinfo.xml"))
    End Sub

End Module
