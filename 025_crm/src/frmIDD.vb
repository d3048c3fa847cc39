''' <summary>
''' Collects company, firm, complaint and business-type details and hands them to an IDDdoc, which
''' writes the IDD to a file chosen in a save dialog. Business types are built in a separate add
''' dialog and kept as objects in a list box. Generating first validates the required fields, then
''' copies every field into an IDDdata and connects the generator's progress events to a wait
''' window. The latest generator stays in a field so it can be disposed when it is replaced or when
''' the form closes.
''' </summary>
Public Class frmIDD
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The generate button has no Handles clause, so its click handler is attached here, after
    ''' InitializeComponent has created the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler butGenerate.Click, AddressOf butGenerate_Click
    End Sub

#End Region

    Private Sub butAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdd.Click
        Dim frmAdd As New frmAddType()
        If frmAdd.ShowDialog = DialogResult.OK Then
            ' Items must be BusinessType objects, because butGenerate_Click reads every item back
            ' as that type.
            lstTypes.Items.Add(frmAdd.AddedType)
        End If
    End Sub

    Private Sub butBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowse.Click
        If cdFile.ShowDialog = DialogResult.OK Then
            txtLogo.Text = cdFile.FileName
        End If
    End Sub

    Private Sub butRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRemove.Click
        lstTypes.Items.Remove(lstTypes.SelectedItem)
    End Sub

    ''' <summary>
    ''' Stops at the first empty required field, shows a message and moves focus there. VB treats
    ''' empty text as equal to Nothing. Logo, firm name, firm address and ownership are not checked.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If txtFSA.Text = Nothing Then
            GlobalFunctions.MsgBox("FSA number is missing.", MsgBoxStyle.Information, "Error", False)
            txtFSA.Focus()
            Return False
        End If
        If txtCName.Text = Nothing Then
            GlobalFunctions.MsgBox("Company name is missing.", MsgBoxStyle.Information, "Error", False)
            txtCName.Focus()
            Return False
        End If
        If txtCAddress.Text = Nothing Then
            GlobalFunctions.MsgBox("Company address is missing.", MsgBoxStyle.Information, "Error", False)
            txtCAddress.Focus()
            Return False
        End If
        If txtCtPhone.Text = Nothing Then
            GlobalFunctions.MsgBox("Complaint phone number is missing.", MsgBoxStyle.Information, "Error", False)
            txtCtPhone.Focus()
            Return False
        End If
        If txtCtAddress.Text = Nothing Then
            GlobalFunctions.MsgBox("Complaint address is missing.", MsgBoxStyle.Information, "Error", False)
            txtCtAddress.Focus()
            Return False
        End If
        If txtTypes.Text = Nothing Then
            GlobalFunctions.MsgBox("Permitted business caption is missing.", MsgBoxStyle.Information, "Error", False)
            txtTypes.Focus()
            Return False
        End If
        ' An empty type list opens the add dialog instead of focusing a control.
        If lstTypes.Items.Count = 0 Then
            GlobalFunctions.MsgBox("At least one business type must be added.", MsgBoxStyle.Information, "Error", False)
            butAdd_Click(butAdd, EventArgs.Empty)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Kept after generation so it can be disposed later.
    ''' </summary>
    Private docGen As IDDdoc

    ''' <summary>
    ''' Writes the IDD described by the form to the Word document chosen in the save dialog.
    ''' </summary>
    Private Sub butGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Validation comes before the save dialog, so the user is not asked for a path while
        ' fields are still missing.
        If Not ValidateForm() Then Exit Sub
        If cdSave.ShowDialog <> DialogResult.OK Then Exit Sub

        Dim data As New IDDdata
        With data
            .CompanyLogo = txtLogo.Text
            .CompanyName = txtCName.Text
            .CompanyAddress = txtCAddress.Text
            .FSAnumber = txtFSA.Text
            .FirmName = txtFName.Text
            .FirmAddress = txtFAddress.Text
            .Ownership = txtOwner.Text
            .ComplaintAddress = txtCtAddress.Text
            .ComplaintPhone = txtCtPhone.Text
            .PermittedCaption = txtTypes.Text
            For Each bType As BusinessType In lstTypes.Items
                .BusinessTypes.Add(bType)
            Next
        End With

        ' Releases the previous generator before it is replaced.
        If Not docGen Is Nothing Then docGen.Dispose()
        docGen = New IDDdoc(data, cdSave.FileName)
        ' The wait window names each section as it is written and, once the document is saved,
        ' tells where it is and closes.
        Dim wait As New frmWait
        AddHandler docGen.SectionStarted, AddressOf wait.UpdateStatus
        AddHandler docGen.Finished, AddressOf wait.Finished
        wait.Show(Me)
        Cursor = Cursors.WaitCursor
        ' The Finally block restores the cursor even if GenerateIDD throws. The IsDisposed check
        ' skips a wait window that has already closed.
        Try
            docGen.GenerateIDD()
        Finally
            Cursor = Cursors.Default
            If Not wait.IsDisposed Then wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Releases the last generator, which otherwise lives until the next generate.
    ''' </summary>
    Private Sub frmIDD_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not docGen Is Nothing Then
            docGen.Dispose()
        End If
    End Sub
End Class
