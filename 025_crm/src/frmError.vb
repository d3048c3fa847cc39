Imports crmLinks.TALLATOROutlook
Imports System.Drawing.Printing


''' <summary>
''' Error dialog whose report is whatever the caller puts in txtError.
''' </summary>
Public Class frmError

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clipboard.SetDataObject(txtError.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Without loaded links or with Outlook disabled, a bare mailto opens with no body, so the
        ' report must be copied in by hand.
        If IsNothing(GlobalApp.Links) = False Then
            If GlobalApp.Links.OUTLOOK_enabled = True Then
                GlobalApp.Outlook.CreateEmail("support@helpdesk.example", "Error Report", txtError.Text, FileLocations.TempFilePath & "error.txt", "", "", False)
            Else
                System.Diagnostics.Process.Start("mailto:support@helpdesk.example")
            End If
        Else
            System.Diagnostics.Process.Start("mailto:support@helpdesk.example")
        End If
    End Sub

    ''' <summary>
    ''' Set in cmdPrint_Click before the preview renders; pd_PrintPage depends on it.
    ''' </summary>
    Private printFont As Font
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Try
            ' Set the font used for printing.
            If printFont IsNot Nothing Then printFont.Dispose()
            printFont = New Font("Arial", 10)

            ' Create a new PrintDocument. The PrintDocument is used to send output to
            ' the printer.
            Dim pd As New System.Drawing.Printing.PrintDocument
            AddHandler pd.PrintPage, AddressOf pd_PrintPage

            ' Show the document in a print preview.
            Dim PrintPreviewDialog As New System.Windows.Forms.PrintPreviewDialog
            PrintPreviewDialog.Document = pd
            PrintPreviewDialog.ShowDialog()
            PrintPreviewDialog.Dispose()
            pd.Dispose()
        Catch
            GlobalFunctions.MsgBox("Printer Error", MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    Private Sub pd_PrintPage(ByVal sender As System.Object, _
        ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim linesPerPage As Single = 0
        Dim YPosition As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = ev.MarginBounds.Left
        Dim topMargin As Single = ev.MarginBounds.Top
        Dim line As String = Nothing

        ' The timestamp and the whole report are drawn as one string on a single page, since
        ' HasMorePages is always False.
        line = Now & vbCrLf & txtError.Text

        ' count is always 0 here, so drawing starts at the top margin.
        YPosition = topMargin + (count * printFont.GetHeight(ev.Graphics))

        ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, _
            leftMargin, YPosition, New StringFormat)

        ' Increment the line count.
        count = count + 1
        ev.HasMorePages = False

    End Sub

End Class
