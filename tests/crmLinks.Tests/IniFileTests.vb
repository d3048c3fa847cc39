''' <summary>
''' The MBL toolbox link: the protocol file MTE reads its caller's name from.
''' </summary>
Public Class IniFileTests

    <Fact>
    Public Sub WriteString_ReplacesTheKeyInItsSectionAndKeepsTheRest()
        Dim path As String = IO.Path.GetTempFileName
        IO.File.WriteAllLines(path, New String() {"[OTHER]", "APPNAME=Other", "[CTP]", "PORT=1", "appname=Old", "[LAST]", "X=1"})

        Dim ini As New crmLinks.MBLapplication.IniFile(path)
        ini.WriteString("CTP", "APPNAME", "The Key")
        ini.WriteString("NEW", "A", "B")

        Assert.Equal(New String() {"[OTHER]", "APPNAME=Other", "[CTP]", "PORT=1", "APPNAME=The Key", "[LAST]", "X=1", "[NEW]", "A=B"}, IO.File.ReadAllLines(path))
        IO.File.Delete(path)
    End Sub

End Class
