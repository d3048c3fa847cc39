' Stand-in for NTRsupport.exe, the outside remote-control program that the support program's
' "Remote Control" button starts (009_Support/src/MainMenu.vb). That program lets a support person
' take over this desktop; it is not in this repository and is not rebuilt. This plain window only
' tells the user so, and ends when it is closed.
Public Class NTRsupport
    Inherits Form

    <STAThread()> _
    Shared Sub Main()
        Application.Run(New NTRsupport)
    End Sub

    Public Sub New()
        Dim message As New Label
        message.Dock = DockStyle.Fill
        message.TextAlign = ContentAlignment.MiddleCenter
        message.Text = "Remote support" & vbCrLf & vbCrLf & "No remote-control service is installed on this machine." & vbCrLf & "Close this window to end the session."
        Controls.Add(message)
        Text = "NTR support"
        Size = New Size(360, 180)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
