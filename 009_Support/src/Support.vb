' Support form that collects a problem description, can pack diagnostics into a zip, and opens an
' Outlook email to support with that zip attached. CmdSend_Click drives the flow: it checks the
' input, calls CreateSysInfo to write SysInfo.txt into the startup folder, zips that file with the
' version file and the config, temp and optional data folders, then passes the zip path to
' OutlookLinks and closes the form.
Imports System
Imports System.Text
Imports System.IO
Imports System.Diagnostics

Imports crmDBA
Imports crmLinks

Imports Microsoft.Win32

Public Class Support
    Inherits System.Windows.Forms.Form
    Public g_Connections As New DBConnections

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub CmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSend.Click

        Cursor.Current = Cursors.WaitCursor

        ' The check stops only when both fields are empty, so either one alone is enough to send.
        If cboProbArea.Text = "" And Problem.Text = "" Then
            MsgBox("Please enter problem area and as much details as possible on what you were doing when the error occurred")
            Exit Sub
        End If
        ' The email receives this path only when SendData is ticked.
        Dim zipFilePath As String = ""

        If SendData.Checked Then
            zipFilePath = System.IO.Path.GetTempPath() & "SystemInfo.zip"
            ' This must run before the zip is built, because SysInfo.txt is added from the startup
            ' folder below; if writing fails, whatever SysInfo.txt is already there gets zipped.
            CreateSysInfo()

            Dim ZipF As New crmDBA.ZipFunctions

            ' Removes a zip left over from an earlier report so the archive starts fresh.
            If IO.File.Exists(zipFilePath) Then IO.File.Delete(zipFilePath)

            ZipF.ZipFile = zipFilePath
            ZipF.ZipAdd(New String() {Application.StartupPath & "\SysInfo.txt"})
            ZipF.ZipAdd(New String() {Application.StartupPath & "\cdVersion.xml"})
            ZipF.ZipAddDirectory(FileLocations.ConfigFilePath, True)
            ZipF.ZipAddDirectory(FileLocations.TempFilePath, True)
            If ClientData.Checked Then
                ZipF.ZipAddDirectory(FileLocations.DataFilePath, True)
            End If
            ZipF = Nothing
        End If


        Try 'outlook may not be installed
            Dim oOL As New OutlookLinks
            oOL.CreateEmail( _
            "keysupport@helpdesk.example", _
            "Error Report - " + cboProbArea.Text, _
            Problem.Text, _
            zipFilePath, "", "", False)
            oOL = Nothing
        Catch ex As Exception
            MsgBox("Error starting Outlook, " & ex.Message)
        End Try

        ' The form closes whether or not Outlook opened.
        Me.Close()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub CreateSysInfo()
        Try
            ' The builder starts with 32 dashes, and the timestamp follows on the same line.
            Dim sysInfo As New System.Text.StringBuilder(New String("-"c, 32))
            sysInfo.Append(Now.ToString())
            sysInfo.AppendLine()
            sysInfo.Append("Dir list ")
            sysInfo.Append(Application.StartupPath).AppendLine()
            For Each filePath As String In Directory.GetFiles(Application.StartupPath)
                Dim fileInfo As IO.FileInfo = New IO.FileInfo(filePath)
                sysInfo.Append(fileInfo.Name).Append(ControlChars.Tab)
                ' Size is bytes/1024 rounded to whole KB: 1536 bytes gives 1.5, which rounds to 2
                ' and shows as "2 KB", while files of 512 bytes or less round to 0 and show only "
                ' KB", because # prints no zero digit.
                sysInfo.Append(Math.Round(fileInfo.Length / 1024).ToString("###,###,### KB")).Append(ControlChars.Tab)
                sysInfo.Append(fileInfo.CreationTime.ToString()).Append(ControlChars.Tab)
                ' Only executables and libraries get an extra column with their file version.
                If fileInfo.Extension = ".exe" OrElse fileInfo.Extension = ".dll" Then sysInfo.Append(FileVersionInfo.GetVersionInfo(filePath).FileVersion).Append(ControlChars.Tab)
                sysInfo.AppendLine()
            Next

            Dim os As OperatingSystem = System.Environment.OSVersion
            sysInfo.AppendLine()
            sysInfo.Append("OS ").Append(os.Platform.ToString()).Append(" ").Append(os.Version.ToString())
            sysInfo.AppendLine()
            sysInfo.Append("Network ").Append(SystemInformation.Network)
            sysInfo.AppendLine()
            sysInfo.Append("Screen ").Append(SystemInformation.WorkingArea.ToString())
            sysInfo.AppendLine()
            os = Nothing

            IO.File.WriteAllText(Application.StartupPath & "\SysInfo.txt", sysInfo.ToString())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub
End Class
