' Collects search criteria: a search kind and a value. When the kind is "Type", the value comes
' from a list of the EType member names; otherwise it comes from free text. OK and Cancel only set
' DialogResult and close, leaving the caller to read the controls.
Imports crmReports.KeyReporting
Public Class DialogSearch

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list holds the enum member names as plain strings, not enum values.
        ComboBoxvalues.DataSource = [Enum].GetNames(GetType(EType))
        ' Moving the index from none to 0 raises SelectedIndexChanged, so the value controls are
        ' already shown or hidden correctly when the form first opens.
        ComboBoxSearchType.SelectedIndex = 0
        ComboBoxvalues.SelectedIndex = 0
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSearchType.SelectedIndexChanged
        ' An exact, case-sensitive text match. Any other search kind shows the free-text box.
        If ComboBoxSearchType.Text = "Type" Then
            TextBoxValue.Visible = False
            ComboBoxvalues.Visible = True
        Else
            TextBoxValue.Visible = True
            ComboBoxvalues.Visible = False
        End If
    End Sub
End Class
