Imports System.Drawing.Printing

Public Class frmError
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private printFont As System.Drawing.Font
    ''' <summary>
    ''' The report lines not yet printed; filled as each print run begins.
    ''' </summary>
    Private printReader As IO.StringReader
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clipboard.SetDataObject(txtError.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("mailto:support@helpdesk.example")
    End Sub

    ''' <summary>
    ''' printFont is set before the preview opens because pd_PrintPage reads it whenever the preview
    ''' renders the page.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            'FONT THAT WILL BE USED FOR PRINTING
            If printFont IsNot Nothing Then printFont.Dispose()
            printFont = New Font("Arial", 10)
            Dim pd As New Printing.PrintDocument
            AddHandler pd.BeginPrint, AddressOf pd_BeginPrint
            AddHandler pd.PrintPage, AddressOf pd_PrintPage

            'PRINT PREVIEW DIALOG
            Dim prevDialog As New PrintPreviewDialog
            prevDialog.Document = pd
            prevDialog.ShowDialog()
            prevDialog.Dispose()
            pd.Dispose()
        Catch
            MsgBox("Printer Error")
        End Try
    End Sub

    Private Sub pd_BeginPrint(ByVal sender As Object, ByVal ev As PrintEventArgs)
        printReader = New IO.StringReader(Now() & vbCrLf & txtError.Text)
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim I As Integer = 0
        Dim LeftMargin As Single = ev.MarginBounds.Left
        Dim TopMargin As Single = ev.MarginBounds.Top
        Dim PageText As String = Nothing
        Dim Left As Single = 0
        Dim YPos As Single = 0
        ' Line by line; the lines that do not fit on this page go on the next one.
        While I < ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics) AndAlso printReader.Peek() <> -1
            PageText = printReader.ReadLine()
            YPos = TopMargin + (I * printFont.GetHeight(ev.Graphics))

            ev.Graphics.DrawString(PageText, printFont, Brushes.Black, LeftMargin, YPos, New StringFormat)

            I += 1
        End While
        ev.HasMorePages = printReader.Peek() <> -1
    End Sub

End Class
