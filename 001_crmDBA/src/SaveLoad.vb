''' <summary>
''' Shows a message form, optionally top-most, and pumps pending window messages once it appears so
''' the label paints.
''' </summary>
Public Class SaveLoad

    Public Sub New(ByVal name As String, Optional ByVal topMostForm As Boolean = True)
        InitializeComponent()
        Me.lblDisplay.Text = name
        Me.TopMost = topMostForm
    End Sub

    Private Sub SaveLoad_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
