''' <summary>
''' Paints a 300-pixel-wide vertical gradient strip on the left of each instruction page, from
''' SteelBlue down to the page's BackColor.
''' </summary>
Public Class ViewWizardPage_InstructionBase

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim b As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), Color.SteelBlue, Me.BackColor)
        e.Graphics.FillRectangle(b, New Rectangle(New Point(0, 0), New Size(300, Me.Height)))
        b.Dispose()

    End Sub

End Class
