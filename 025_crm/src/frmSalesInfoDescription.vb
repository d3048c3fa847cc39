''' <summary>
''' Asks the user for a sale description in a modal dialog whose caption is passed to the
''' constructor and applied on load. GetDescription fills the box and shows the dialog. Only on OK
''' does it write the text back through the ByRef argument and return True; otherwise it returns
''' False. OK is disabled whenever the text changes to blank or whitespace.
''' </summary>
Public Class frmSalesInfoDescription

    Private Sub New()
        MyBase.new()
        Me.InitializeComponent()
    End Sub
    Public Sub New(ByVal Caption As String)
        Me.New()
        mCaption = Caption
    End Sub

    Private mCaption As String = String.Empty

    Private Sub frmSalesInfoDescription_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mCaption
    End Sub
    Public Function GetDescription(ByRef Description As String) As Boolean
        txtDescription.Text = Description
        If Me.ShowDialog = Windows.Forms.DialogResult.OK Then
            Description = txtDescription.Text
            Return True
        End If
    End Function

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        btnOK.Enabled = Not txtDescription.Text.Trim = String.Empty
    End Sub
End Class
