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
    ''' <summary>
    ''' The report lines not yet printed; filled as each print run begins.
    ''' </summary>
    Private printReader As IO.StringReader
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Try
            ' Set the font used for printing.
            If printFont IsNot Nothing Then printFont.Dispose()
            printFont = New Font("Arial", 10)

            ' Create a new PrintDocument. The PrintDocument is used to send output to
            ' the printer.
            Dim pd As New System.Drawing.Printing.PrintDocument
            AddHandler pd.BeginPrint, AddressOf pd_BeginPrint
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

    Private Sub pd_BeginPrint(ByVal sender As System.Object, ByVal ev As PrintEventArgs)
        printReader = New IO.StringReader(Now & vbCrLf & txtError.Text)
    End Sub

    Private Sub pd_PrintPage(ByVal sender As System.Object, _
        ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim linesPerPage As Single = 0
        Dim YPosition As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = ev.MarginBounds.Left
        Dim topMargin As Single = ev.MarginBounds.Top
        Dim line As String = Nothing

        ' The timestamp and the report are drawn line by line; the lines that do not fit on this
        ' page go on the next one.
        linesPerPage = ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)
        While count < linesPerPage AndAlso printReader.Peek() <> -1
            line = printReader.ReadLine()
            YPosition = topMargin + (count * printFont.GetHeight(ev.Graphics))

            ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, _
                leftMargin, YPosition, New StringFormat)

            ' Increment the line count.
            count = count + 1
        End While
        ev.HasMorePages = printReader.Peek() <> -1

    End Sub

End Class
