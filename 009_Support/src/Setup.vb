''' <summary>
''' Handlers for the Panel paint and Header1 load events; both are empty, so neither event changes
''' anything.
''' </summary>
Public Class Setup

#Region " common classes"
Private Sub Panel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel.Paint

End Sub
#End Region

Private Sub Header1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header1.Load

End Sub
End Class
