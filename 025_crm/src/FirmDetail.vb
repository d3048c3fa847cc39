' Shows and edits one firm record. LoadData copies a firms row into the boxes, remembers that row,
' counts the advisers for the branch and loads the branch audit history. SaveData writes the boxes
' back into whatever row it is given. When the user settings report the Obbenor edition, the
' constructor hides the branch box and the Branch property builds the branch from the company
' name. The Validating handlers reject single quotes and values another firm already uses, and the
' OK button follows the mandatory extender's validity.
#Region "Imports"

Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Imports crmDBA
Imports crmDBA.SystemInfo.UserSettings

#End Region

Public Class FirmDetail

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' In the Obbenor edition the branch label and box are hidden, so every control below them
        ' moves up 32 pixels to close the gap.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Obbenor Then
            lblReference.Text = "Master Agency Code"
            txtReference.MaxLength = 20
            lblBranch.Visible = False
            lblBranch.Enabled = False
            txtBranch.Visible = False
            txtBranch.Enabled = False
            ' Change the screen
            lblReference.Location = New Point(lblReference.Location.X, lblReference.Location.Y - 32)
            txtReference.Location = New Point(txtReference.Location.X, txtReference.Location.Y - 32)
            lblFSA.Location = New Point(lblFSA.Location.X, lblFSA.Location.Y - 32)
            txtFSA.Location = New Point(txtFSA.Location.X, txtFSA.Location.Y - 32)
            Label4.Location = New Point(Label4.Location.X, Label4.Location.Y - 32)
            lblLastAudit.Location = New Point(lblLastAudit.Location.X, lblLastAudit.Location.Y - 32)
            lblContactName.Location = New Point(lblContactName.Location.X, lblContactName.Location.Y - 32)
            txtContactName.Location = New Point(txtContactName.Location.X, txtContactName.Location.Y - 32)
            lblTel.Location = New Point(lblTel.Location.X, lblTel.Location.Y - 32)
            txtTel.Location = New Point(txtTel.Location.X, txtTel.Location.Y - 32)
            lblAdvisors.Location = New Point(lblAdvisors.Location.X, lblAdvisors.Location.Y - 32)
            ' The company name may hold 100 characters, but the Branch property keeps only the
            ' first 50 of them.
            txtCompanyName.MaxLength = 100
            txtReference.MaxLength = 20
        End If
    End Sub

    Public ReadOnly Property Branch() As String
        Get
            ' For example, a 70-character company name gives its first 50 characters, while a
            ' 30-character name is returned whole.
            If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Obbenor Then
                Dim temp As String = ""
                If txtCompanyName.Text.Length > 50 Then
                    temp = txtCompanyName.Text.Substring(0, 50)
                Else
                    temp = txtCompanyName.Text
                End If
                Return temp
            Else
                Return txtBranch.Text
            End If
        End Get
    End Property

    Public Sub LoadData(ByVal FirmRow As crmDBA.ComplianceData.FirmsRow)
        txtBranch.Text = FirmRow.Branch
        txtReference.Text = FirmRow.Reference
        ' When the date is null, the label keeps whatever text it already had.
        If FirmRow.IsLastAuditDateNull = False Then lblLastAudit.Text = FirmRow.LastAuditDate.ToShortDateString
        txtCompanyName.Text = FirmRow.CompanyName
        txtContactName.Text = FirmRow.ContactName
        txtTel.Text = FirmRow.Telephone
        ' The count is the row count of the first table returned for the branch text that was just
        ' set from the row.
        lblAdvisors.Text = GlobalApp.User.GetUsers(txtBranch.Text, True, False).Tables(0).Rows.Count & " Advisor(s)"
        ' Load list of audits against this firm
        AdvisorAudits.LoadData(AuditsList.DisplayMode.BranchHistory, g_Compliance)

        txtFSA.Text = FirmRow.FSANumber
        If FirmRow.IsNetworkSplitNull = False Then TextGrossSplit.Text = FirmRow.NetworkSplit

        ' The loaded values may already fill the mandatory fields, so the button state is set here
        ' rather than waiting for a validation event.
        OKButton.Enabled = MandatoryExtender1.IsValid

        ' The row is stored last. Until it is set, the duplicate checks compare the typed value
        ' against every firm, including this one.
        _firmsRow = FirmRow
    End Sub
    Private _firmsRow As ComplianceData.FirmsRow
    Public Sub SaveData(ByVal FirmRow As crmDBA.ComplianceData.FirmsRow)
        ' In this edition the branch box is hidden, so the Branch property's cut of the company
        ' name is copied into it before saving and the Branch column receives that cut.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Obbenor Then
            txtBranch.Text = Branch
        End If
        ' Each column is written through DataAccess, and NetworkSplit is written from its text as
        ' a number.
        DataAccess.updateString(FirmRow, "Branch", txtBranch.Text)
        DataAccess.updateString(FirmRow, "Reference", txtReference.Text)
        DataAccess.updateString(FirmRow, "CompanyName", txtCompanyName.Text)
        DataAccess.updateString(FirmRow, "ContactName", txtContactName.Text)
        DataAccess.updateString(FirmRow, "Telephone", txtTel.Text)
        DataAccess.updateString(FirmRow, "FSANumber", txtFSA.Text)
        DataAccess.updateNumeric(FirmRow, "NetworkSplit", TextGrossSplit.Text)
    End Sub

    Private Sub MandatoryExtender1_ControlValidating() Handles MandatoryExtender1.ControlValidating
        OKButton.Enabled = MandatoryExtender1.IsValid()
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        ' Branch required - checked via manadatory flag
        ' Check for single quote
        If txtBranch.Text.IndexOf("'") >= 0 Then
            MessageBox.Show("Single quote character is not valid", "Branch", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
        ' Check for duplicate
        If _firmsRow IsNot Nothing Then
            ' The comparison ignores case, so changing only the case of the firm's own branch,
            ' such as "abc" to "ABC", skips the search.
            If String.Compare(txtBranch.Text, _firmsRow.Branch, True) = 0 Then Return
        End If
        ' An empty filter fetches all firms, and the typed branch is quoted by dbS before the
        ' Select runs.
        Dim ds As DataSet = g_Compliance.Search.GetFirmsDataSet("")
        Dim rows() As DataRow = ds.Tables(0).Select("Branch = " & DataAccess.dbS(txtBranch.Text))
        If rows.Length <> 0 Then
            MessageBox.Show("There is already a Firm with this Branch Ref, you can not use this reference", "Branch", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If

    End Sub
    Private Sub txtCompanyName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCompanyName.Validating
        ' Check for single quote
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Obbenor Then
            If txtCompanyName.Text.IndexOf("'") >= 0 Then
                MessageBox.Show("Single quote character is not valid", "Company Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If
        ' Check for duplicate
        If _firmsRow IsNot Nothing Then
            If String.Compare(txtCompanyName.Text, _firmsRow.CompanyName, True) = 0 Then Return
        End If
        Dim ds As DataSet = g_Compliance.Search.GetFirmsDataSet("")
        Dim rows() As DataRow = ds.Tables(0).Select("CompanyName = " & DataAccess.dbS(txtCompanyName.Text))
        If rows.Length <> 0 Then
            MessageBox.Show("There is already a Firm with this name, you can not use this reference", "Company Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    Private Sub FirmDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs the user-settings isSesame call each time the form loads.
        GlobalApp.User.UserSettings.isSesame()

    End Sub
End Class
