' Lets the user copy an existing set of "rwl" rows under a new product type name. On load, the
' combo box is filled with the product type values grouped from the master data set's "rwl" table.
' Choosing one proposes "<name> Copy" as the new name, and the OK button is enabled only while
' both fields hold text. On OK, the new name is checked against the existing paragraph sets. Each
' matching master row is then renamed and imported into the user's "rwl" table.
Option Explicit On 

Namespace RWL
Friend Class CopyParagraphs

    Private Sub CopyParagraphs_Load( _
           ByVal sender As System.Object, _
           ByVal e As System.EventArgs) _
   Handles MyBase.Load

        Dim ds As System.Data.DataSet

        Dim str As String
        ' Nothing is added when no master data set is available, which leaves the combo box empty.
        ds = Processing.GetMasterDataSet()

        If Not ds Is Nothing Then
            For Each str In crmDBA.DataAccess.GetRowGroup(ds.Tables("rwl"), "ProductType", String.Empty, "")
                DefaultComboBox.Items.Add(str)
            Next
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click

        Dim str As String
        Dim blnValid As Boolean = True

        ' Compares the names ignoring case, so "Standard copy" is rejected when "Standard Copy"
        ' already exists.
        For Each str In Processing.GetPararaphSets()
            If String.Compare(NewNameTextBox.Text, str, True) = 0 Then
                blnValid = False
                Exit For
            End If
        Next
        If Not blnValid Then
                MsgBox("This Product Type name already exists", vbInformation, "The Key", False)
        Else
            Dim dsKey As System.Data.DataSet
            Dim drKey As Data.DataRow
            dsKey = Processing.GetMasterDataSet()

            ' Each matching master row has its ProductType overwritten before ImportRow adds a
            ' copy of it to the user's table, so the master row also carries the new name
            ' afterwards.
            For Each drKey In Processing.GetMasterDataSet().Tables("rwl").Rows
                If CStr(drKey.Item("ProductType")) = DefaultComboBox.Text Then
                    drKey.Item("ProductType") = NewNameTextBox.Text
                    GlobalApp.User.db.Tables("rwl").ImportRow(drKey)
                End If
            Next
            MsgBox("Done", vbInformation, "The Key", False)
            ' Takes the source name out of the list. Clearing the new name then disables OK
            ' through the TextChanged handler.
            DefaultComboBox.Items.Remove(DefaultComboBox.Text)
            NewNameTextBox.Text = String.Empty
        End If
    End Sub

    Private Sub DefaultComboBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DefaultComboBox.Validating
        EnableOKbutton()
    End Sub
    Private Sub EnableOKbutton()
        ' Both fields must hold text. An empty selection or an empty new name keeps OK disabled.
        If DefaultComboBox.Text <> String.Empty AndAlso NewNameTextBox.Text <> String.Empty Then
            OKButton.Enabled = True
        Else
            OKButton.Enabled = False
        End If
    End Sub

    Private Sub DefaultComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultComboBox.SelectedIndexChanged
        ' Selecting "Standard" proposes "Standard Copy". Setting this text fires TextChanged,
        ' which re-evaluates the OK button.
        NewNameTextBox.Text = DefaultComboBox.Text + " Copy"
    End Sub

    Private Sub NewNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewNameTextBox.TextChanged
        EnableOKbutton()
    End Sub

End Class
End Namespace
