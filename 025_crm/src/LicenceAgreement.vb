' Dialog that shows License.rtf from the application folder and returns OK or Cancel from its two
' buttons.
Option Explicit On
Imports System.Windows.Forms
Public Class LicenceAgreement

    Private Sub LicenceAgreement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            RichTextBox1.LoadFile(My.Application.Info.DirectoryPath & "\License.rtf", RichTextBoxStreamType.RichText)
        Catch exp As Exception
            ' A missing or unreadable file is logged instead of thrown, so the dialog still opens
            ' without the licence text.
            LogError("Unable to load License.rtf, " & exp.Message, False, True)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
