Imports System.IO

''' <summary>
''' The program's start (Main) on a machine without a licence, and the licence screen it opens.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Main's start chain (folders, adverts, no Data\License.xml) ends at the licence screen, a modal
    ''' window that waits for the user: the program is still running and has thrown nothing.
    ''' </summary>
    <Fact>
    Public Sub StartWithoutALicenceWaitsAtTheLicenceScreen()
        Dim exe As String = GetType(crm.GlobalFunctions).Assembly.Location
        Dim home As String = Path.Combine(Path.GetTempPath(), "crm.Tests." & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(home)
        Dim start As New ProcessStartInfo("mono", """" & exe & """")
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        ' A new home: the program's registry settings start empty.
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(start)
            Dim ended As Boolean = p.WaitForExit(15000)
            If Not ended Then
                p.Kill()
                p.WaitForExit()
            End If
            Dim errors As String = p.StandardError.ReadToEnd()
            Assert.False(ended, "The program ended before its licence screen: " & errors)
        End Using
        Directory.Delete(home, True)
    End Sub

    ''' <summary>
    ''' The licence screen is shown in the set-up window; closed with no trial started and no key
    ''' validated, no licence is set up.
    ''' </summary>
    <Fact>
    Public Sub LicenceInputShowsTheLicenceScreenAndIsFalseWhenClosed()
        Dim shown As Boolean = False
        Dim timer As New Timer
        timer.Interval = 200
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                                       If TypeOf f Is crm.Setup Then
                                           shown = Find(Of crm.NoLicenseKey)(f) IsNot Nothing
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Dim result As Boolean = crm.GlobalFunctions.ShowLicenseInput()
        timer.Stop()
        Assert.True(shown)
        Assert.False(result)
    End Sub

    Friend Shared Function Find(Of T As Control)(ByVal parent As Control) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then Return DirectCast(child, T)
            Dim found As T = Find(Of T)(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

End Class
