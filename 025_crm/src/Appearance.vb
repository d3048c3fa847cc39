Imports crmLinks.crmCommon
Public Class Appearance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set during Load so that binding the combo box does not fire a second picker load through
    ''' SelectedIndexChanged.
    ''' </summary>
    Private isLoading As Boolean

    Private Sub Appearance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        isLoading = True
        ' The combo box lists the public fields of the UIColours instance's type, shown by field
        ' name, and that name is what the picker loads.
        ComboBoxSettings.DataSource = UIColours.GetInstance.GetType.GetFields
        ComboBoxSettings.DisplayMember = "Name"
        RgbColourPicker1.LoadData(ComboBoxSettings.Text)
        isLoading = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSettings.SelectedIndexChanged
        If Not isLoading Then RgbColourPicker1.LoadData(ComboBoxSettings.Text)
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
        ' The colour settings are saved after the form has been closed.
        UIColours.Save()
    End Sub
End Class
