''' <summary>
''' Keeps the Quote button enabled only while at least one of the three life options is checked,
''' re-evaluating on each change, and reports how many lives the cover applies to.
''' </summary>
Public Class OLPDialog

    Private Sub FirstLife_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstLife.CheckedChanged
        EnableQuoteButton()
    End Sub

    Private Sub SecondLife_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondLife.CheckedChanged
        EnableQuoteButton()
    End Sub

    Private Sub JointLives_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JointLives.CheckedChanged
        EnableQuoteButton()
    End Sub

    Private Sub EnableQuoteButton()
        Quote.Enabled = (FirstLife.Checked OrElse SecondLife.Checked OrElse JointLives.Checked)
    End Sub

    Public ReadOnly Property NumberOfLivesCovered() As Integer
        Get
            ' Joint cover counts as two lives; a single-life choice, or no choice at all, gives 1.
            Return If(JointLives.Checked, 2, 1)
        End Get
    End Property

End Class
