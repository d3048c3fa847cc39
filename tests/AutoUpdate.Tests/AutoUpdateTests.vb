Imports System.Configuration
Imports System.IO

''' <summary>
''' AutoUpdate's update decision and unpacking, with a local folder standing as the update site:
''' its Download reads file: addresses as it reads http: ones.
''' </summary>
Public Class AutoUpdateTests

    Private Shared ReadOnly Site As String = Path.Combine(Path.GetTempPath, "AutoUpdate.Tests.site")

    ''' <summary>
    ''' Points the UpdateURL1/UpdateURL2 settings at the folder, as AutoUpdate.exe.config would.
    ''' </summary>
    Private Shared Sub PointUpdateSiteAt(ByVal Folder As String)
        Dim SettingsType As Type = GetType(Global.AutoUpdate.AutoUpdate).Assembly.GetType("AutoUpdate.My.MySettings")
        Dim Settings As ApplicationSettingsBase = CType(SettingsType.GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        Settings("UpdateURL1") = New Uri(Folder).AbsoluteUri & "/"
        Settings("UpdateURL2") = Settings("UpdateURL1")
    End Sub

    ''' <summary>
    ''' The site's version<n>.xml names the release: an update is due when it differs from the
    ''' installed version, and none when they match.
    ''' </summary>
    <Fact>
    Public Sub UpdateIsRequiredWhenTheSiteHasAnotherVersion()
        Directory.CreateDirectory(Site)
        File.WriteAllText(Path.Combine(Site, "version12.xml"), "<ReleaseData><Version>1.2.3.4</Version><ForceUpdate>true</ForceUpdate></ReleaseData>")
        PointUpdateSiteAt(Site)

        Dim Updater As New Global.AutoUpdate.AutoUpdate
        Assert.True(Updater.UpdateRequired("1.2.3.3", 12))
        Assert.True(Updater.ForceUpdate)
        Assert.False(New Global.AutoUpdate.AutoUpdate().UpdateRequired("1.2.3.4", 12))
    End Sub

    ''' <summary>
    ''' A release zip unpacks over the install folder, sub-folders and all, replacing older files.
    ''' </summary>
    <Fact>
    Public Sub ReleaseZipUnpacksIntoTheInstallFolder()
        Dim Release As String = Path.Combine(Site, "release")
        Dim Install As String = Path.Combine(Site, "install")
        Directory.CreateDirectory(Path.Combine(Release, "config"))
        Directory.CreateDirectory(Install)
        File.WriteAllText(Path.Combine(Release, "thekey.exe.new"), "new program")
        File.WriteAllText(Path.Combine(Release, "config", "links.xml"), "<links />")
        File.WriteAllText(Path.Combine(Install, "thekey.exe.new"), "old program")
        Dim ZipFile As String = Path.Combine(Site, "1.2.3.4.zip")
        File.Delete(ZipFile)
        Compression.ZipFile.CreateFromDirectory(Release, ZipFile)

        Assert.True(Global.AutoUpdate.Zip.UnZip(ZipFile, Install))
        Assert.Equal("new program", File.ReadAllText(Path.Combine(Install, "thekey.exe.new")))
        Assert.Equal("<links />", File.ReadAllText(Path.Combine(Install, "config", "links.xml")))
    End Sub

End Class
