Partial Public Class frmWait
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Sub UpdateStatus(ByVal status As String)
        lblStat.Text = "Generating " & status & "..."
        ' Repaint now, so the new text shows while the caller still holds the UI thread.
        lblStat.Refresh()
    End Sub

    ''' <summary>
    ''' Disposes doc after the message box is closed, so callers must not use it afterwards.
    ''' </summary>
    Public Sub Finished(ByRef doc As IDDdoc)
        GlobalFunctions.MsgBox("IDD document saved as " & doc.Filename, MsgBoxStyle.Information, "Document created", False)
        doc.Dispose()
        Me.Close()
    End Sub

End Class
