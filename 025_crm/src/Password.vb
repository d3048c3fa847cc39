' Modal password prompt: its OK button compares the typed text with a fixed string and closes the
' form with DialogResult OK on a match.
Option Strict Off
Option Explicit On
Partial Public Class Password
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub Bok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bok.Click
		If TxtPassword.Text = "PASSWORD_PLACEHOLDER" Then
			DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
		Else
			' Ignore, not Cancel, lets the caller tell a wrong entry apart from the window simply
			' being closed.
			DialogResult = System.Windows.Forms.DialogResult.Ignore
			Me.Close()
		End If
	End Sub
	Private Sub Password_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub
End Class
