' Provides a modal dialog for editing one paragraph DataRow, handing loading, saving, validation,
' dirty tracking and read-only state to the embedded RwlParagraphDetail1 editor. LoadData fills
' the editor from a row, and SaveData writes the editor's values back into a row the caller
' supplies. The Save button and the closing handler share the _isSaving flag. A confirmed save
' therefore closes with OK without a prompt. Any other close of an edited paragraph asks the user,
' and their answer becomes OK or Cancel.
Namespace RWL
Public Class ParagraphDetail
    Implements IDetailInterface(Of DataRow)
    ''' <summary>
    ''' Set only by the Save button after validation passes, so FormClosing knows the OK result is
    ''' deliberate and skips its prompt.
    ''' </summary>
    Private _isSaving As Boolean = False

    Public Sub DisableProductType()
        Me.RwlParagraphDetail1.cboType.Enabled = False
    End Sub

    Private Sub ParagraphDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reached by the close box or ButtonClose; the prompt appears only when the editor reports
        ' edits and the close did not come from Save.
        If _isSaving = False AndAlso Me.RwlParagraphDetail1.isDirty Then
            If MessageBox.Show("You have made changes to this paragraph. Would you like to save them?", "RWL", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                If Me.RwlParagraphDetail1.IsValid() Then
                    ' Yes with valid data turns the close into OK, so the caller sees a save
                    ' outcome; invalid data cancels the close so the user can correct it.
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                    e.Cancel = True
                End If
            Else
                ' Answering No discards the edits by closing with Cancel.
                DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' Setting Cancel first still lets FormClosing prompt afterwards and change the result to
        ' OK if the editor is dirty.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of System.Data.DataRow).isDirty
        Get
            Return Me.RwlParagraphDetail1.isDirty
        End Get
    End Property

    Public Sub LoadData(ByVal Data As System.Data.DataRow) Implements IDetailInterface(Of System.Data.DataRow).LoadData
        Me.RwlParagraphDetail1.LoadData(Data)
    End Sub

    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of System.Data.DataRow).ReadOnly
        Get
            Return Me.RwlParagraphDetail1.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            Me.RwlParagraphDetail1.ReadOnly = value
        End Set
    End Property

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Invalid input leaves the dialog open with DialogResult unchanged.
        If Not Me.RwlParagraphDetail1.IsValid() Then
            Exit Sub
        End If
        ' Set first: under Mono, setting DialogResult on a modal form runs FormClosing at once.
        _isSaving = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Public Sub SaveData(ByVal Data As System.Data.DataRow) Implements IDetailInterface(Of System.Data.DataRow).SaveData
        Me.RwlParagraphDetail1.SaveData(Data)
    End Sub
End Class
End Namespace
