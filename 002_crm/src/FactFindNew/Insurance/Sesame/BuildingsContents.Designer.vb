Namespace FactFindNew.Insurance.Sesame
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildingsContents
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabBuild = New System.Windows.Forms.TabPage()
        Me.ButtonQuote = New System.Windows.Forms.Button()
        Me.numRebuildCost = New crm.NumberBox()
        Me.optMoreBbusiness = New crm.OptMore()
        Me.numBExcessAmount = New crm.NumberBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPinkExplanatory = New System.Windows.Forms.Label()
        Me.optBunoccupied = New crm.OptMore()
        Me.optBclaims = New crm.OptMore()
        Me.optBrefused = New crm.OptMore()
        Me.optBexcess = New crm.OptionYesNo()
        Me.optBaccidental = New crm.OptionYesNo()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBexcess = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblRebuildCost = New System.Windows.Forms.Label()
        Me.optBconvictions = New crm.OptionYesNo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optBfloodinfsigns = New crm.OptionYesNo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.optBflooding = New crm.OptionYesNo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabContents = New System.Windows.Forms.TabPage()
        Me.ButtonContentsQuote = New System.Windows.Forms.Button()
        Me.optCexcess = New crm.OptMore()
        Me.numCcover = New crm.NumberBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblCexcess = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.optCfacts = New crm.OptMore()
        Me.optCawayHome = New crm.OptMore()
        Me.optChighRisk = New crm.OptMore()
        Me.optCclaim = New crm.OptMore()
        Me.optCaccidental = New crm.OptionYesNo()
        Me.TabControl1.SuspendLayout()
        Me.TabBuild.SuspendLayout()
        Me.TabContents.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabBuild)
        Me.TabControl1.Controls.Add(Me.TabContents)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(596, 418)
        Me.TabControl1.TabIndex = 0
        '
        'TabBuild
        '
        Me.TabBuild.BackColor = System.Drawing.Color.Transparent
        Me.TabBuild.Controls.Add(Me.ButtonQuote)
        Me.TabBuild.Controls.Add(Me.numRebuildCost)
        Me.TabBuild.Controls.Add(Me.optMoreBbusiness)
        Me.TabBuild.Controls.Add(Me.numBExcessAmount)
        Me.TabBuild.Controls.Add(Me.Label4)
        Me.TabBuild.Controls.Add(Me.lblPinkExplanatory)
        Me.TabBuild.Controls.Add(Me.optBunoccupied)
        Me.TabBuild.Controls.Add(Me.optBclaims)
        Me.TabBuild.Controls.Add(Me.optBrefused)
        Me.TabBuild.Controls.Add(Me.optBexcess)
        Me.TabBuild.Controls.Add(Me.optBaccidental)
        Me.TabBuild.Controls.Add(Me.Label13)
        Me.TabBuild.Controls.Add(Me.Label12)
        Me.TabBuild.Controls.Add(Me.Label10)
        Me.TabBuild.Controls.Add(Me.Label9)
        Me.TabBuild.Controls.Add(Me.lblBexcess)
        Me.TabBuild.Controls.Add(Me.Label7)
        Me.TabBuild.Controls.Add(Me.lblRebuildCost)
        Me.TabBuild.Controls.Add(Me.optBconvictions)
        Me.TabBuild.Controls.Add(Me.Label3)
        Me.TabBuild.Controls.Add(Me.optBfloodinfsigns)
        Me.TabBuild.Controls.Add(Me.Label2)
        Me.TabBuild.Controls.Add(Me.optBflooding)
        Me.TabBuild.Controls.Add(Me.Label1)
        Me.TabBuild.Location = New System.Drawing.Point(4, 22)
        Me.TabBuild.Name = "TabBuild"
        Me.TabBuild.Size = New System.Drawing.Size(588, 392)
        Me.TabBuild.TabIndex = 0
        Me.TabBuild.Text = "Buildings"
        Me.TabBuild.UseVisualStyleBackColor = True
        '
        'ButtonQuote
        '
        Me.ButtonQuote.Location = New System.Drawing.Point(499, 357)
        Me.ButtonQuote.Name = "ButtonQuote"
        Me.ButtonQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonQuote.TabIndex = 1
        Me.ButtonQuote.Text = "Quote"
        Me.ButtonQuote.UseVisualStyleBackColor = True
        '
        'numRebuildCost
        '
        Me.numRebuildCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numRebuildCost.Location = New System.Drawing.Point(312, 104)
        Me.numRebuildCost.MaxLength = 8
        Me.numRebuildCost.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRebuildCost.Name = "numRebuildCost"
        Me.numRebuildCost.Readonly = False
        Me.numRebuildCost.Size = New System.Drawing.Size(100, 20)
        Me.numRebuildCost.TabIndex = 3
        Me.numRebuildCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numRebuildCost.Value = Nothing
        '
        'optMoreBbusiness
        '
        Me.optMoreBbusiness.BackColor = System.Drawing.Color.Transparent
        Me.optMoreBbusiness.Location = New System.Drawing.Point(312, 198)
        Me.optMoreBbusiness.Name = "optMoreBbusiness"
        Me.optMoreBbusiness.NotesDescription = "Buildings Purposes"
        Me.optMoreBbusiness.NotesRef = "BuildingsPurposes"
        Me.optMoreBbusiness.SalesInfoUID = Nothing
        Me.optMoreBbusiness.Size = New System.Drawing.Size(184, 16)
        Me.optMoreBbusiness.TabIndex = 7
        '
        'numBExcessAmount
        '
        Me.numBExcessAmount.Enabled = False
        Me.numBExcessAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBExcessAmount.Location = New System.Drawing.Point(312, 172)
        Me.numBExcessAmount.MaxLength = 8
        Me.numBExcessAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numBExcessAmount.Name = "numBExcessAmount"
        Me.numBExcessAmount.Readonly = False
        Me.numBExcessAmount.Size = New System.Drawing.Size(100, 20)
        Me.numBExcessAmount.TabIndex = 6
        Me.numBExcessAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBExcessAmount.Value = Nothing
        Me.numBExcessAmount.Visible = False
        '
        'Label4
        '
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(16, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "How much?"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'lblPinkExplanatory
        '
        Me.lblPinkExplanatory.Location = New System.Drawing.Point(16, 322)
        Me.lblPinkExplanatory.Name = "lblPinkExplanatory"
        Me.lblPinkExplanatory.Size = New System.Drawing.Size(568, 32)
        Me.lblPinkExplanatory.TabIndex = 19
        Me.lblPinkExplanatory.Text = "I have explained, some lenders may charge an administration fee to the client sho" & _
            "uld they wish to arrange the buildings insurance through an outside agency."
        Me.lblPinkExplanatory.Visible = False
        '
        'optBunoccupied
        '
        Me.optBunoccupied.BackColor = System.Drawing.Color.Transparent
        Me.optBunoccupied.Location = New System.Drawing.Point(312, 242)
        Me.optBunoccupied.Name = "optBunoccupied"
        Me.optBunoccupied.NotesDescription = "Buildings Unoccupied"
        Me.optBunoccupied.NotesRef = "BuildingsUnOc"
        Me.optBunoccupied.SalesInfoUID = Nothing
        Me.optBunoccupied.Size = New System.Drawing.Size(184, 16)
        Me.optBunoccupied.TabIndex = 9
        '
        'optBclaims
        '
        Me.optBclaims.BackColor = System.Drawing.Color.Transparent
        Me.optBclaims.Location = New System.Drawing.Point(312, 220)
        Me.optBclaims.Name = "optBclaims"
        Me.optBclaims.NotesDescription = "Buildings Claims"
        Me.optBclaims.NotesRef = "BuildingsClaims"
        Me.optBclaims.SalesInfoUID = Nothing
        Me.optBclaims.Size = New System.Drawing.Size(184, 16)
        Me.optBclaims.TabIndex = 8
        '
        'optBrefused
        '
        Me.optBrefused.BackColor = System.Drawing.Color.Transparent
        Me.optBrefused.Location = New System.Drawing.Point(312, 277)
        Me.optBrefused.Name = "optBrefused"
        Me.optBrefused.NotesDescription = "Buildings Insurance Refused"
        Me.optBrefused.NotesRef = "BuildingsRefused"
        Me.optBrefused.SalesInfoUID = Nothing
        Me.optBrefused.Size = New System.Drawing.Size(184, 16)
        Me.optBrefused.TabIndex = 10
        '
        'optBexcess
        '
        Me.optBexcess.BackColor = System.Drawing.Color.Transparent
        Me.optBexcess.Location = New System.Drawing.Point(312, 150)
        Me.optBexcess.Name = "optBexcess"
        Me.optBexcess.Size = New System.Drawing.Size(120, 16)
        Me.optBexcess.TabIndex = 5
        '
        'optBaccidental
        '
        Me.optBaccidental.BackColor = System.Drawing.Color.Transparent
        Me.optBaccidental.Location = New System.Drawing.Point(312, 128)
        Me.optBaccidental.Name = "optBaccidental"
        Me.optBaccidental.Size = New System.Drawing.Size(120, 16)
        Me.optBaccidental.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 277)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(296, 32)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Have you or anyone in your home been refused buildings insurance?"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 242)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(296, 35)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Will your home be unoccupied for more than 30 consecutive days?"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(240, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Have you had any claims in the last 5 years?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(232, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Is the building used for business purposes?"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBexcess
        '
        Me.lblBexcess.Location = New System.Drawing.Point(16, 150)
        Me.lblBexcess.Name = "lblBexcess"
        Me.lblBexcess.Size = New System.Drawing.Size(208, 16)
        Me.lblBexcess.TabIndex = 13
        Me.lblBexcess.Text = "Do you require a voluntary excess?"
        Me.lblBexcess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(224, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Do you require Accidental Damage?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRebuildCost
        '
        Me.lblRebuildCost.Location = New System.Drawing.Point(16, 105)
        Me.lblRebuildCost.Name = "lblRebuildCost"
        Me.lblRebuildCost.Size = New System.Drawing.Size(224, 16)
        Me.lblRebuildCost.TabIndex = 6
        Me.lblRebuildCost.Text = "Estimated rebuilding costs/cover required £"
        Me.lblRebuildCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optBconvictions
        '
        Me.optBconvictions.BackColor = System.Drawing.Color.Transparent
        Me.optBconvictions.Location = New System.Drawing.Point(312, 57)
        Me.optBconvictions.Name = "optBconvictions"
        Me.optBconvictions.Size = New System.Drawing.Size(120, 16)
        Me.optBconvictions.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 48)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Have you or anyone else in your home had or have any criminal conviction other tha" & _
            "n minor convictions in the past 5 years?"
        '
        'optBfloodinfsigns
        '
        Me.optBfloodinfsigns.BackColor = System.Drawing.Color.Transparent
        Me.optBfloodinfsigns.Location = New System.Drawing.Point(312, 38)
        Me.optBfloodinfsigns.Name = "optBfloodinfsigns"
        Me.optBfloodinfsigns.Size = New System.Drawing.Size(120, 16)
        Me.optBfloodinfsigns.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Does the property show signs of flooding or subsidence?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optBflooding
        '
        Me.optBflooding.BackColor = System.Drawing.Color.Transparent
        Me.optBflooding.Location = New System.Drawing.Point(312, 16)
        Me.optBflooding.Name = "optBflooding"
        Me.optBflooding.Size = New System.Drawing.Size(120, 16)
        Me.optBflooding.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(312, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Does the area have a history of subsidence or flooding?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabContents
        '
        Me.TabContents.BackColor = System.Drawing.Color.Transparent
        Me.TabContents.Controls.Add(Me.ButtonContentsQuote)
        Me.TabContents.Controls.Add(Me.optCexcess)
        Me.TabContents.Controls.Add(Me.numCcover)
        Me.TabContents.Controls.Add(Me.Label25)
        Me.TabContents.Controls.Add(Me.Label20)
        Me.TabContents.Controls.Add(Me.Label18)
        Me.TabContents.Controls.Add(Me.Label17)
        Me.TabContents.Controls.Add(Me.lblCexcess)
        Me.TabContents.Controls.Add(Me.Label15)
        Me.TabContents.Controls.Add(Me.Label14)
        Me.TabContents.Controls.Add(Me.optCfacts)
        Me.TabContents.Controls.Add(Me.optCawayHome)
        Me.TabContents.Controls.Add(Me.optChighRisk)
        Me.TabContents.Controls.Add(Me.optCclaim)
        Me.TabContents.Controls.Add(Me.optCaccidental)
        Me.TabContents.Location = New System.Drawing.Point(4, 22)
        Me.TabContents.Name = "TabContents"
        Me.TabContents.Size = New System.Drawing.Size(588, 392)
        Me.TabContents.TabIndex = 1
        Me.TabContents.Text = "Contents"
        Me.TabContents.UseVisualStyleBackColor = True
        '
        'ButtonContentsQuote
        '
        Me.ButtonContentsQuote.Location = New System.Drawing.Point(499, 356)
        Me.ButtonContentsQuote.Name = "ButtonContentsQuote"
        Me.ButtonContentsQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonContentsQuote.TabIndex = 72
        Me.ButtonContentsQuote.Text = "Quote"
        Me.ButtonContentsQuote.UseVisualStyleBackColor = True
        '
        'optCexcess
        '
        Me.optCexcess.BackColor = System.Drawing.Color.Transparent
        Me.optCexcess.Location = New System.Drawing.Point(304, 61)
        Me.optCexcess.Name = "optCexcess"
        Me.optCexcess.NotesDescription = "Contents Voluntary Excess"
        Me.optCexcess.NotesRef = "ContentsVE"
        Me.optCexcess.SalesInfoUID = Nothing
        Me.optCexcess.Size = New System.Drawing.Size(184, 16)
        Me.optCexcess.TabIndex = 2
        '
        'numCcover
        '
        Me.numCcover.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCcover.Location = New System.Drawing.Point(304, 13)
        Me.numCcover.MaxLength = 8
        Me.numCcover.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCcover.Name = "numCcover"
        Me.numCcover.Readonly = False
        Me.numCcover.Size = New System.Drawing.Size(120, 20)
        Me.numCcover.TabIndex = 0
        Me.numCcover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCcover.Value = Nothing
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(16, 149)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(272, 41)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "Are there any other material facts to disclose which may affect your insurance?"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 127)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(248, 16)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Have you had a claim in the last 5 years? "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(16, 105)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(272, 16)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "Any items to be covered for use outside the home?"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(16, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(256, 16)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "Any high risk items to be insured separately?"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCexcess
        '
        Me.lblCexcess.Location = New System.Drawing.Point(16, 61)
        Me.lblCexcess.Name = "lblCexcess"
        Me.lblCexcess.Size = New System.Drawing.Size(200, 16)
        Me.lblCexcess.TabIndex = 51
        Me.lblCexcess.Text = "Do you require a voluntary excess?"
        Me.lblCexcess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(16, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 16)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Do you require Accidental Damage?"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(16, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 16)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "What level of cover is required £"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optCfacts
        '
        Me.optCfacts.BackColor = System.Drawing.Color.Transparent
        Me.optCfacts.Location = New System.Drawing.Point(304, 149)
        Me.optCfacts.Name = "optCfacts"
        Me.optCfacts.NotesDescription = "Contents Disclose"
        Me.optCfacts.NotesRef = "ConMF"
        Me.optCfacts.SalesInfoUID = Nothing
        Me.optCfacts.Size = New System.Drawing.Size(184, 16)
        Me.optCfacts.TabIndex = 6
        '
        'optCawayHome
        '
        Me.optCawayHome.BackColor = System.Drawing.Color.Transparent
        Me.optCawayHome.Location = New System.Drawing.Point(304, 105)
        Me.optCawayHome.Name = "optCawayHome"
        Me.optCawayHome.NotesDescription = "Contents Outside of home"
        Me.optCawayHome.NotesRef = "ConOH"
        Me.optCawayHome.SalesInfoUID = Nothing
        Me.optCawayHome.Size = New System.Drawing.Size(184, 16)
        Me.optCawayHome.TabIndex = 4
        '
        'optChighRisk
        '
        Me.optChighRisk.BackColor = System.Drawing.Color.Transparent
        Me.optChighRisk.Location = New System.Drawing.Point(304, 83)
        Me.optChighRisk.Name = "optChighRisk"
        Me.optChighRisk.NotesDescription = "Contents High Risk Items"
        Me.optChighRisk.NotesRef = "ConHR"
        Me.optChighRisk.SalesInfoUID = Nothing
        Me.optChighRisk.Size = New System.Drawing.Size(184, 16)
        Me.optChighRisk.TabIndex = 3
        '
        'optCclaim
        '
        Me.optCclaim.BackColor = System.Drawing.Color.Transparent
        Me.optCclaim.Location = New System.Drawing.Point(304, 127)
        Me.optCclaim.Name = "optCclaim"
        Me.optCclaim.NotesDescription = "Contents Claims"
        Me.optCclaim.NotesRef = "ConClaim"
        Me.optCclaim.SalesInfoUID = Nothing
        Me.optCclaim.Size = New System.Drawing.Size(184, 16)
        Me.optCclaim.TabIndex = 5
        '
        'optCaccidental
        '
        Me.optCaccidental.BackColor = System.Drawing.Color.Transparent
        Me.optCaccidental.Location = New System.Drawing.Point(304, 39)
        Me.optCaccidental.Name = "optCaccidental"
        Me.optCaccidental.Size = New System.Drawing.Size(120, 16)
        Me.optCaccidental.TabIndex = 1
        '
        'BuildingsContents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "BuildingsContents"
        Me.Size = New System.Drawing.Size(600, 418)
        Me.TabControl1.ResumeLayout(False)
        Me.TabBuild.ResumeLayout(False)
        Me.TabBuild.PerformLayout()
        Me.TabContents.ResumeLayout(False)
        Me.TabContents.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents TabBuild As System.Windows.Forms.TabPage
    Friend WithEvents lblPinkExplanatory As System.Windows.Forms.Label
    Friend WithEvents optBunoccupied As crm.OptMore
    Friend WithEvents optBclaims As crm.OptMore
    Friend WithEvents optBrefused As crm.OptMore
    Friend WithEvents optBexcess As crm.OptionYesNo
    Friend WithEvents optBaccidental As crm.OptionYesNo
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblBexcess As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblRebuildCost As System.Windows.Forms.Label
    Friend WithEvents optBconvictions As crm.OptionYesNo
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optBfloodinfsigns As crm.OptionYesNo
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optBflooding As crm.OptionYesNo
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents TabContents As System.Windows.Forms.TabPage
    Friend WithEvents optCfacts As crm.OptMore
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents optCawayHome As crm.OptMore
    Friend WithEvents optChighRisk As crm.OptMore
    Friend WithEvents optCclaim As crm.OptMore
    Friend WithEvents optCaccidental As crm.OptionYesNo
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblCexcess As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents optMoreBbusiness As crm.OptMore
    Friend WithEvents numBExcessAmount As crm.NumberBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numCcover As crm.NumberBox
    Friend WithEvents optCexcess As crm.OptMore
    Friend WithEvents numRebuildCost As crm.NumberBox
    Friend WithEvents ButtonQuote As System.Windows.Forms.Button
    Friend WithEvents ButtonContentsQuote As System.Windows.Forms.Button

End Class
End Namespace
