Namespace FactFindNew.Lanvalor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientAdditional
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblApp1 = New System.Windows.Forms.Label
        Me.lblApp2 = New System.Windows.Forms.Label
        Me.lblRelationship = New System.Windows.Forms.Label
        Me.cboRelas1 = New System.Windows.Forms.ComboBox
        Me.lblNationality = New System.Windows.Forms.Label
        Me.lblUKRights = New System.Windows.Forms.Label
        Me.lblVisa = New System.Windows.Forms.Label
        Me.Nationality1 = New System.Windows.Forms.Panel
        Me.cboNationality1 = New System.Windows.Forms.ComboBox
        Me.optUKRights1 = New crm.OptionYesNo
        Me.numVisa1 = New crm.NumberBox
        Me.lblDependantsQ = New System.Windows.Forms.Label
        Me.optDependants1 = New crm.OptionYesNo
        Me.lblNumberOfDependants = New System.Windows.Forms.Label
        Me.numDependants1 = New crm.NumberBox
        Me.lblDepends = New System.Windows.Forms.Label
        Me.txtDepend1 = New System.Windows.Forms.TextBox
        Me.lblSmoker = New System.Windows.Forms.Label
        Me.optMoreSmoking1 = New crm.OptMore
        Me.PanelApp2 = New System.Windows.Forms.Panel
        Me.cboRelas2 = New System.Windows.Forms.ComboBox
        Me.Nationality2 = New System.Windows.Forms.Panel
        Me.cboNationality2 = New System.Windows.Forms.ComboBox
        Me.optUKRights2 = New crm.OptionYesNo
        Me.numVisa2 = New crm.NumberBox
        Me.optDependants2 = New crm.OptionYesNo
        Me.numDependants2 = New crm.NumberBox
        Me.txtDepend2 = New System.Windows.Forms.TextBox
        Me.optMoreSmoking2 = New crm.OptMore
        Me.MortPanel = New System.Windows.Forms.Panel
        Me.lblResidentStatus = New System.Windows.Forms.Label
        Me.cboResidentStatus1 = New System.Windows.Forms.ComboBox
        Me.lblMoved = New System.Windows.Forms.Label
        Me.dteMoved1 = New crm.DateLookup
        Me.btnPrevAddr1 = New System.Windows.Forms.Button
        Me.ElectoralRoleApp1 = New System.Windows.Forms.Panel
        Me.lblElecRoll = New System.Windows.Forms.Label
        Me.optElecRoll1 = New crm.OptionYesNo
        Me.PanelApp2Mort = New System.Windows.Forms.Panel
        Me.cboResidentStatus2 = New System.Windows.Forms.ComboBox
        Me.dteMoved2 = New crm.DateLookup
        Me.btnPrevAddr2 = New System.Windows.Forms.Button
        Me.ElectoralRoleApp2 = New System.Windows.Forms.Panel
        Me.optElecRoll2 = New crm.OptionYesNo
        Me.btnCopyAllPreviousAddress = New System.Windows.Forms.Button
        Me.chkReview = New System.Windows.Forms.CheckBox
        Me.MandatoryExtender1 = New crm.MandatoryExtender(Me.components)
        Me.Nationality1.SuspendLayout()
        Me.PanelApp2.SuspendLayout()
        Me.Nationality2.SuspendLayout()
        Me.MortPanel.SuspendLayout()
        Me.ElectoralRoleApp1.SuspendLayout()
        Me.PanelApp2Mort.SuspendLayout()
        Me.ElectoralRoleApp2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblApp1
        '
        Me.lblApp1.Location = New System.Drawing.Point(200, 8)
        Me.lblApp1.Name = "lblApp1"
        Me.lblApp1.Size = New System.Drawing.Size(160, 16)
        Me.lblApp1.TabIndex = 0
        Me.lblApp1.Text = "Applicant 1"
        '
        'lblApp2
        '
        Me.lblApp2.Location = New System.Drawing.Point(420, 8)
        Me.lblApp2.Name = "lblApp2"
        Me.lblApp2.Size = New System.Drawing.Size(160, 16)
        Me.lblApp2.TabIndex = 1
        Me.lblApp2.Text = "Applicant 2"
        '
        'lblRelationship
        '
        Me.lblRelationship.Location = New System.Drawing.Point(8, 34)
        Me.lblRelationship.Name = "lblRelationship"
        Me.lblRelationship.Size = New System.Drawing.Size(190, 16)
        Me.lblRelationship.TabIndex = 2
        Me.lblRelationship.Text = "Relationship"
        '
        'cboRelas1
        '
        Me.cboRelas1.Location = New System.Drawing.Point(200, 32)
        Me.cboRelas1.Name = "cboRelas1"
        Me.cboRelas1.Size = New System.Drawing.Size(160, 21)
        Me.cboRelas1.TabIndex = 3
        '
        'lblNationality
        '
        Me.lblNationality.Location = New System.Drawing.Point(8, 62)
        Me.lblNationality.Name = "lblNationality"
        Me.lblNationality.Size = New System.Drawing.Size(190, 16)
        Me.lblNationality.TabIndex = 4
        Me.lblNationality.Text = "Nationality"
        '
        'lblUKRights
        '
        Me.lblUKRights.Location = New System.Drawing.Point(8, 90)
        Me.lblUKRights.Name = "lblUKRights"
        Me.lblUKRights.Size = New System.Drawing.Size(190, 16)
        Me.lblUKRights.TabIndex = 5
        Me.lblUKRights.Text = "Right to live in the UK?"
        '
        'lblVisa
        '
        Me.lblVisa.Location = New System.Drawing.Point(8, 116)
        Me.lblVisa.Name = "lblVisa"
        Me.lblVisa.Size = New System.Drawing.Size(190, 16)
        Me.lblVisa.TabIndex = 6
        Me.lblVisa.Text = "Visa (months remaining)"
        '
        'Nationality1
        '
        Me.Nationality1.Location = New System.Drawing.Point(190, 56)
        Me.Nationality1.Name = "Nationality1"
        Me.Nationality1.Size = New System.Drawing.Size(200, 84)
        Me.Nationality1.TabIndex = 7
        '
        'cboNationality1
        '
        Me.cboNationality1.Location = New System.Drawing.Point(10, 4)
        Me.cboNationality1.Name = "cboNationality1"
        Me.cboNationality1.Size = New System.Drawing.Size(160, 21)
        Me.cboNationality1.TabIndex = 0
        '
        'optUKRights1
        '
        Me.optUKRights1.Location = New System.Drawing.Point(10, 32)
        Me.optUKRights1.Name = "optUKRights1"
        Me.optUKRights1.Size = New System.Drawing.Size(95, 16)
        Me.optUKRights1.TabIndex = 1
        Me.optUKRights1.BackColor = System.Drawing.Color.Transparent
        '
        'numVisa1
        '
        Me.numVisa1.Location = New System.Drawing.Point(10, 58)
        Me.numVisa1.Name = "numVisa1"
        Me.numVisa1.Size = New System.Drawing.Size(80, 20)
        Me.numVisa1.TabIndex = 2
        '
        'lblDependantsQ
        '
        Me.lblDependantsQ.Location = New System.Drawing.Point(8, 150)
        Me.lblDependantsQ.Name = "lblDependantsQ"
        Me.lblDependantsQ.Size = New System.Drawing.Size(190, 16)
        Me.lblDependantsQ.TabIndex = 8
        Me.lblDependantsQ.Text = "Any dependants?"
        '
        'optDependants1
        '
        Me.optDependants1.Location = New System.Drawing.Point(200, 148)
        Me.optDependants1.Name = "optDependants1"
        Me.optDependants1.Size = New System.Drawing.Size(95, 16)
        Me.optDependants1.TabIndex = 9
        Me.optDependants1.BackColor = System.Drawing.Color.Transparent
        '
        'lblNumberOfDependants
        '
        Me.lblNumberOfDependants.Location = New System.Drawing.Point(8, 174)
        Me.lblNumberOfDependants.Name = "lblNumberOfDependants"
        Me.lblNumberOfDependants.Size = New System.Drawing.Size(190, 16)
        Me.lblNumberOfDependants.TabIndex = 10
        Me.lblNumberOfDependants.Text = "Number of dependants"
        '
        'numDependants1
        '
        Me.numDependants1.Location = New System.Drawing.Point(200, 172)
        Me.numDependants1.Name = "numDependants1"
        Me.numDependants1.Size = New System.Drawing.Size(80, 20)
        Me.numDependants1.TabIndex = 11
        '
        'lblDepends
        '
        Me.lblDepends.Location = New System.Drawing.Point(8, 200)
        Me.lblDepends.Name = "lblDepends"
        Me.lblDepends.Size = New System.Drawing.Size(190, 16)
        Me.lblDepends.TabIndex = 12
        Me.lblDepends.Text = "Dependants' details"
        '
        'txtDepend1
        '
        Me.txtDepend1.Location = New System.Drawing.Point(200, 198)
        Me.txtDepend1.Name = "txtDepend1"
        Me.txtDepend1.Size = New System.Drawing.Size(160, 20)
        Me.txtDepend1.TabIndex = 13
        '
        'lblSmoker
        '
        Me.lblSmoker.Location = New System.Drawing.Point(8, 228)
        Me.lblSmoker.Name = "lblSmoker"
        Me.lblSmoker.Size = New System.Drawing.Size(190, 16)
        Me.lblSmoker.TabIndex = 14
        Me.lblSmoker.Text = "Smoked in the last 12 months?"
        '
        'optMoreSmoking1
        '
        Me.optMoreSmoking1.Location = New System.Drawing.Point(200, 226)
        Me.optMoreSmoking1.Name = "optMoreSmoking1"
        Me.optMoreSmoking1.Size = New System.Drawing.Size(160, 20)
        Me.optMoreSmoking1.TabIndex = 15
        Me.optMoreSmoking1.BackColor = System.Drawing.Color.Transparent
        '
        'PanelApp2
        '
        Me.PanelApp2.Location = New System.Drawing.Point(410, 28)
        Me.PanelApp2.Name = "PanelApp2"
        Me.PanelApp2.Size = New System.Drawing.Size(200, 220)
        Me.PanelApp2.TabIndex = 16
        '
        'cboRelas2
        '
        Me.cboRelas2.Location = New System.Drawing.Point(10, 4)
        Me.cboRelas2.Name = "cboRelas2"
        Me.cboRelas2.Size = New System.Drawing.Size(160, 21)
        Me.cboRelas2.TabIndex = 0
        '
        'Nationality2
        '
        Me.Nationality2.Location = New System.Drawing.Point(0, 28)
        Me.Nationality2.Name = "Nationality2"
        Me.Nationality2.Size = New System.Drawing.Size(200, 84)
        Me.Nationality2.TabIndex = 1
        '
        'cboNationality2
        '
        Me.cboNationality2.Location = New System.Drawing.Point(10, 4)
        Me.cboNationality2.Name = "cboNationality2"
        Me.cboNationality2.Size = New System.Drawing.Size(160, 21)
        Me.cboNationality2.TabIndex = 0
        '
        'optUKRights2
        '
        Me.optUKRights2.Location = New System.Drawing.Point(10, 32)
        Me.optUKRights2.Name = "optUKRights2"
        Me.optUKRights2.Size = New System.Drawing.Size(95, 16)
        Me.optUKRights2.TabIndex = 1
        Me.optUKRights2.BackColor = System.Drawing.Color.Transparent
        '
        'numVisa2
        '
        Me.numVisa2.Location = New System.Drawing.Point(10, 58)
        Me.numVisa2.Name = "numVisa2"
        Me.numVisa2.Size = New System.Drawing.Size(80, 20)
        Me.numVisa2.TabIndex = 2
        '
        'optDependants2
        '
        Me.optDependants2.Location = New System.Drawing.Point(10, 120)
        Me.optDependants2.Name = "optDependants2"
        Me.optDependants2.Size = New System.Drawing.Size(95, 16)
        Me.optDependants2.TabIndex = 2
        Me.optDependants2.BackColor = System.Drawing.Color.Transparent
        '
        'numDependants2
        '
        Me.numDependants2.Location = New System.Drawing.Point(10, 144)
        Me.numDependants2.Name = "numDependants2"
        Me.numDependants2.Size = New System.Drawing.Size(80, 20)
        Me.numDependants2.TabIndex = 3
        '
        'txtDepend2
        '
        Me.txtDepend2.Location = New System.Drawing.Point(10, 170)
        Me.txtDepend2.Name = "txtDepend2"
        Me.txtDepend2.Size = New System.Drawing.Size(160, 20)
        Me.txtDepend2.TabIndex = 4
        '
        'optMoreSmoking2
        '
        Me.optMoreSmoking2.Location = New System.Drawing.Point(10, 198)
        Me.optMoreSmoking2.Name = "optMoreSmoking2"
        Me.optMoreSmoking2.Size = New System.Drawing.Size(160, 20)
        Me.optMoreSmoking2.TabIndex = 5
        Me.optMoreSmoking2.BackColor = System.Drawing.Color.Transparent
        '
        'MortPanel
        '
        Me.MortPanel.Location = New System.Drawing.Point(0, 252)
        Me.MortPanel.Name = "MortPanel"
        Me.MortPanel.Size = New System.Drawing.Size(400, 120)
        Me.MortPanel.TabIndex = 17
        '
        'lblResidentStatus
        '
        Me.lblResidentStatus.Location = New System.Drawing.Point(8, 6)
        Me.lblResidentStatus.Name = "lblResidentStatus"
        Me.lblResidentStatus.Size = New System.Drawing.Size(180, 16)
        Me.lblResidentStatus.TabIndex = 0
        Me.lblResidentStatus.Text = "Residential status"
        '
        'cboResidentStatus1
        '
        Me.cboResidentStatus1.Location = New System.Drawing.Point(200, 4)
        Me.cboResidentStatus1.Name = "cboResidentStatus1"
        Me.cboResidentStatus1.Size = New System.Drawing.Size(160, 21)
        Me.cboResidentStatus1.TabIndex = 1
        '
        'lblMoved
        '
        Me.lblMoved.Location = New System.Drawing.Point(8, 34)
        Me.lblMoved.Name = "lblMoved"
        Me.lblMoved.Size = New System.Drawing.Size(180, 16)
        Me.lblMoved.TabIndex = 2
        Me.lblMoved.Text = "Date moved in"
        '
        'dteMoved1
        '
        Me.dteMoved1.Location = New System.Drawing.Point(200, 32)
        Me.dteMoved1.Name = "dteMoved1"
        Me.dteMoved1.Size = New System.Drawing.Size(120, 20)
        Me.dteMoved1.TabIndex = 3
        '
        'btnPrevAddr1
        '
        Me.btnPrevAddr1.Location = New System.Drawing.Point(200, 58)
        Me.btnPrevAddr1.Name = "btnPrevAddr1"
        Me.btnPrevAddr1.Size = New System.Drawing.Size(160, 24)
        Me.btnPrevAddr1.TabIndex = 4
        Me.btnPrevAddr1.Text = "Previous Addresses"
        '
        'ElectoralRoleApp1
        '
        Me.ElectoralRoleApp1.Location = New System.Drawing.Point(0, 88)
        Me.ElectoralRoleApp1.Name = "ElectoralRoleApp1"
        Me.ElectoralRoleApp1.Size = New System.Drawing.Size(400, 28)
        Me.ElectoralRoleApp1.TabIndex = 5
        '
        'lblElecRoll
        '
        Me.lblElecRoll.Location = New System.Drawing.Point(8, 6)
        Me.lblElecRoll.Name = "lblElecRoll"
        Me.lblElecRoll.Size = New System.Drawing.Size(180, 16)
        Me.lblElecRoll.TabIndex = 0
        Me.lblElecRoll.Text = "On the electoral roll?"
        '
        'optElecRoll1
        '
        Me.optElecRoll1.Location = New System.Drawing.Point(200, 4)
        Me.optElecRoll1.Name = "optElecRoll1"
        Me.optElecRoll1.Size = New System.Drawing.Size(95, 16)
        Me.optElecRoll1.TabIndex = 1
        Me.optElecRoll1.BackColor = System.Drawing.Color.Transparent
        '
        'PanelApp2Mort
        '
        Me.PanelApp2Mort.Location = New System.Drawing.Point(410, 252)
        Me.PanelApp2Mort.Name = "PanelApp2Mort"
        Me.PanelApp2Mort.Size = New System.Drawing.Size(200, 120)
        Me.PanelApp2Mort.TabIndex = 18
        '
        'cboResidentStatus2
        '
        Me.cboResidentStatus2.Location = New System.Drawing.Point(10, 4)
        Me.cboResidentStatus2.Name = "cboResidentStatus2"
        Me.cboResidentStatus2.Size = New System.Drawing.Size(160, 21)
        Me.cboResidentStatus2.TabIndex = 0
        '
        'dteMoved2
        '
        Me.dteMoved2.Location = New System.Drawing.Point(10, 32)
        Me.dteMoved2.Name = "dteMoved2"
        Me.dteMoved2.Size = New System.Drawing.Size(120, 20)
        Me.dteMoved2.TabIndex = 1
        '
        'btnPrevAddr2
        '
        Me.btnPrevAddr2.Location = New System.Drawing.Point(10, 58)
        Me.btnPrevAddr2.Name = "btnPrevAddr2"
        Me.btnPrevAddr2.Size = New System.Drawing.Size(160, 24)
        Me.btnPrevAddr2.TabIndex = 2
        Me.btnPrevAddr2.Text = "Previous Addresses"
        '
        'ElectoralRoleApp2
        '
        Me.ElectoralRoleApp2.Location = New System.Drawing.Point(0, 88)
        Me.ElectoralRoleApp2.Name = "ElectoralRoleApp2"
        Me.ElectoralRoleApp2.Size = New System.Drawing.Size(200, 28)
        Me.ElectoralRoleApp2.TabIndex = 3
        '
        'optElecRoll2
        '
        Me.optElecRoll2.Location = New System.Drawing.Point(10, 4)
        Me.optElecRoll2.Name = "optElecRoll2"
        Me.optElecRoll2.Size = New System.Drawing.Size(95, 16)
        Me.optElecRoll2.TabIndex = 0
        Me.optElecRoll2.BackColor = System.Drawing.Color.Transparent
        '
        'btnCopyAllPreviousAddress
        '
        Me.btnCopyAllPreviousAddress.Location = New System.Drawing.Point(200, 380)
        Me.btnCopyAllPreviousAddress.Name = "btnCopyAllPreviousAddress"
        Me.btnCopyAllPreviousAddress.Size = New System.Drawing.Size(220, 24)
        Me.btnCopyAllPreviousAddress.TabIndex = 19
        Me.btnCopyAllPreviousAddress.Text = "Copy Addresses to Applicant 2"
        '
        'chkReview
        '
        Me.chkReview.Location = New System.Drawing.Point(200, 412)
        Me.chkReview.Name = "chkReview"
        Me.chkReview.Size = New System.Drawing.Size(220, 20)
        Me.chkReview.TabIndex = 20
        Me.chkReview.Text = "Fact find reviewed"
        Me.Controls.Add(Me.lblApp1)
        Me.Controls.Add(Me.lblApp2)
        Me.Controls.Add(Me.lblRelationship)
        Me.Controls.Add(Me.cboRelas1)
        Me.Controls.Add(Me.lblNationality)
        Me.Controls.Add(Me.lblUKRights)
        Me.Controls.Add(Me.lblVisa)
        Me.Controls.Add(Me.Nationality1)
        Me.Nationality1.Controls.Add(Me.cboNationality1)
        Me.Nationality1.Controls.Add(Me.optUKRights1)
        Me.Nationality1.Controls.Add(Me.numVisa1)
        Me.Controls.Add(Me.lblDependantsQ)
        Me.Controls.Add(Me.optDependants1)
        Me.Controls.Add(Me.lblNumberOfDependants)
        Me.Controls.Add(Me.numDependants1)
        Me.Controls.Add(Me.lblDepends)
        Me.Controls.Add(Me.txtDepend1)
        Me.Controls.Add(Me.lblSmoker)
        Me.Controls.Add(Me.optMoreSmoking1)
        Me.Controls.Add(Me.PanelApp2)
        Me.PanelApp2.Controls.Add(Me.cboRelas2)
        Me.PanelApp2.Controls.Add(Me.Nationality2)
        Me.Nationality2.Controls.Add(Me.cboNationality2)
        Me.Nationality2.Controls.Add(Me.optUKRights2)
        Me.Nationality2.Controls.Add(Me.numVisa2)
        Me.PanelApp2.Controls.Add(Me.optDependants2)
        Me.PanelApp2.Controls.Add(Me.numDependants2)
        Me.PanelApp2.Controls.Add(Me.txtDepend2)
        Me.PanelApp2.Controls.Add(Me.optMoreSmoking2)
        Me.Controls.Add(Me.MortPanel)
        Me.MortPanel.Controls.Add(Me.lblResidentStatus)
        Me.MortPanel.Controls.Add(Me.cboResidentStatus1)
        Me.MortPanel.Controls.Add(Me.lblMoved)
        Me.MortPanel.Controls.Add(Me.dteMoved1)
        Me.MortPanel.Controls.Add(Me.btnPrevAddr1)
        Me.MortPanel.Controls.Add(Me.ElectoralRoleApp1)
        Me.ElectoralRoleApp1.Controls.Add(Me.lblElecRoll)
        Me.ElectoralRoleApp1.Controls.Add(Me.optElecRoll1)
        Me.Controls.Add(Me.PanelApp2Mort)
        Me.PanelApp2Mort.Controls.Add(Me.cboResidentStatus2)
        Me.PanelApp2Mort.Controls.Add(Me.dteMoved2)
        Me.PanelApp2Mort.Controls.Add(Me.btnPrevAddr2)
        Me.PanelApp2Mort.Controls.Add(Me.ElectoralRoleApp2)
        Me.ElectoralRoleApp2.Controls.Add(Me.optElecRoll2)
        Me.Controls.Add(Me.btnCopyAllPreviousAddress)
        Me.Controls.Add(Me.chkReview)
        '
        'ClientAdditional
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "ClientAdditional"
        Me.Size = New System.Drawing.Size(712, 506)
        Me.Nationality1.ResumeLayout(False)
        Me.PanelApp2.ResumeLayout(False)
        Me.Nationality2.ResumeLayout(False)
        Me.MortPanel.ResumeLayout(False)
        Me.ElectoralRoleApp1.ResumeLayout(False)
        Me.PanelApp2Mort.ResumeLayout(False)
        Me.ElectoralRoleApp2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblApp1 As System.Windows.Forms.Label
    Friend WithEvents lblApp2 As System.Windows.Forms.Label
    Friend WithEvents lblRelationship As System.Windows.Forms.Label
    Friend WithEvents cboRelas1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblNationality As System.Windows.Forms.Label
    Friend WithEvents lblUKRights As System.Windows.Forms.Label
    Friend WithEvents lblVisa As System.Windows.Forms.Label
    Friend WithEvents Nationality1 As System.Windows.Forms.Panel
    Friend WithEvents cboNationality1 As System.Windows.Forms.ComboBox
    Friend WithEvents optUKRights1 As crm.OptionYesNo
    Friend WithEvents numVisa1 As crm.NumberBox
    Friend WithEvents lblDependantsQ As System.Windows.Forms.Label
    Friend WithEvents optDependants1 As crm.OptionYesNo
    Friend WithEvents lblNumberOfDependants As System.Windows.Forms.Label
    Friend WithEvents numDependants1 As crm.NumberBox
    Friend WithEvents lblDepends As System.Windows.Forms.Label
    Friend WithEvents txtDepend1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmoker As System.Windows.Forms.Label
    Friend WithEvents optMoreSmoking1 As crm.OptMore
    Friend WithEvents PanelApp2 As System.Windows.Forms.Panel
    Friend WithEvents cboRelas2 As System.Windows.Forms.ComboBox
    Friend WithEvents Nationality2 As System.Windows.Forms.Panel
    Friend WithEvents cboNationality2 As System.Windows.Forms.ComboBox
    Friend WithEvents optUKRights2 As crm.OptionYesNo
    Friend WithEvents numVisa2 As crm.NumberBox
    Friend WithEvents optDependants2 As crm.OptionYesNo
    Friend WithEvents numDependants2 As crm.NumberBox
    Friend WithEvents txtDepend2 As System.Windows.Forms.TextBox
    Friend WithEvents optMoreSmoking2 As crm.OptMore
    Friend WithEvents MortPanel As System.Windows.Forms.Panel
    Friend WithEvents lblResidentStatus As System.Windows.Forms.Label
    Friend WithEvents cboResidentStatus1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblMoved As System.Windows.Forms.Label
    Friend WithEvents dteMoved1 As crm.DateLookup
    Friend WithEvents btnPrevAddr1 As System.Windows.Forms.Button
    Friend WithEvents ElectoralRoleApp1 As System.Windows.Forms.Panel
    Friend WithEvents lblElecRoll As System.Windows.Forms.Label
    Friend WithEvents optElecRoll1 As crm.OptionYesNo
    Friend WithEvents PanelApp2Mort As System.Windows.Forms.Panel
    Friend WithEvents cboResidentStatus2 As System.Windows.Forms.ComboBox
    Friend WithEvents dteMoved2 As crm.DateLookup
    Friend WithEvents btnPrevAddr2 As System.Windows.Forms.Button
    Friend WithEvents ElectoralRoleApp2 As System.Windows.Forms.Panel
    Friend WithEvents optElecRoll2 As crm.OptionYesNo
    Friend WithEvents btnCopyAllPreviousAddress As System.Windows.Forms.Button
    Friend WithEvents chkReview As System.Windows.Forms.CheckBox
    Friend WithEvents MandatoryExtender1 As crm.MandatoryExtender

End Class
End Namespace
