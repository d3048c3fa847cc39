''' <summary>
''' Shows a text (a report's SQL, a field's details) read-only; the caller sets the caption.
''' </summary>
Public Class DialogView

    Public Sub New(ByVal text As String)

        ' This call is required by the designer.
        InitializeComponent()
        TextBoxView.Text = text

    End Sub
End Class
