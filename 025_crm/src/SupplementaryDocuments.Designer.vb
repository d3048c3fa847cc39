<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SupplementaryDocuments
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAdverse = New System.Windows.Forms.ComboBox()
        Me.cboDPAstatement = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboIOMquestions = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboDisconPlans = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboCID = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboRepayMortgage = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RecommendationSummary = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboCostOfMoving = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboFactFindSummary = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Further adverse questions"
        '
        'cboAdverse
        '
        Me.cboAdverse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdverse.Items.AddRange(New Object() {""})
        Me.cboAdverse.Location = New System.Drawing.Point(218, 17)
        Me.cboAdverse.Name = "cboAdverse"
        Me.cboAdverse.Size = New System.Drawing.Size(224, 21)
        Me.cboAdverse.TabIndex = 3
        '
        'cboDPAstatement
        '
        Me.cboDPAstatement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDPAstatement.Items.AddRange(New Object() {""})
        Me.cboDPAstatement.Location = New System.Drawing.Point(218, 44)
        Me.cboDPAstatement.Name = "cboDPAstatement"
        Me.cboDPAstatement.Size = New System.Drawing.Size(224, 21)
        Me.cboDPAstatement.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "DPA statement"
        '
        'cboIOMquestions
        '
        Me.cboIOMquestions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIOMquestions.Items.AddRange(New Object() {""})
        Me.cboIOMquestions.Location = New System.Drawing.Point(218, 71)
        Me.cboIOMquestions.Name = "cboIOMquestions"
        Me.cboIOMquestions.Size = New System.Drawing.Size(224, 21)
        Me.cboIOMquestions.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(182, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Interest Only Mortgage Questionnaire"
        '
        'cboDisconPlans
        '
        Me.cboDisconPlans.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDisconPlans.Items.AddRange(New Object() {""})
        Me.cboDisconPlans.Location = New System.Drawing.Point(218, 98)
        Me.cboDisconPlans.Name = "cboDisconPlans"
        Me.cboDisconPlans.Size = New System.Drawing.Size(224, 21)
        Me.cboDisconPlans.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Discontinued Plans"
        '
        'cboCID
        '
        Me.cboCID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCID.Items.AddRange(New Object() {""})
        Me.cboCID.Location = New System.Drawing.Point(218, 125)
        Me.cboCID.Name = "cboCID"
        Me.cboCID.Size = New System.Drawing.Size(224, 21)
        Me.cboCID.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Client Interview Document"
        '
        'cboRepayMortgage
        '
        Me.cboRepayMortgage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepayMortgage.Items.AddRange(New Object() {""})
        Me.cboRepayMortgage.Location = New System.Drawing.Point(218, 152)
        Me.cboRepayMortgage.Name = "cboRepayMortgage"
        Me.cboRepayMortgage.Size = New System.Drawing.Size(224, 21)
        Me.cboRepayMortgage.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Repaying your mortgage"
        '
        'RecommendationSummary
        '
        Me.RecommendationSummary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RecommendationSummary.Items.AddRange(New Object() {""})
        Me.RecommendationSummary.Location = New System.Drawing.Point(218, 179)
        Me.RecommendationSummary.Name = "RecommendationSummary"
        Me.RecommendationSummary.Size = New System.Drawing.Size(224, 21)
        Me.RecommendationSummary.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Summary of recommendations"
        '
        'cboCostOfMoving
        '
        Me.cboCostOfMoving.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCostOfMoving.Items.AddRange(New Object() {""})
        Me.cboCostOfMoving.Location = New System.Drawing.Point(218, 206)
        Me.cboCostOfMoving.Name = "cboCostOfMoving"
        Me.cboCostOfMoving.Size = New System.Drawing.Size(224, 21)
        Me.cboCostOfMoving.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 209)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Cost of moving"
        '
        'cboFactFindSummary
        '
        Me.cboFactFindSummary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFactFindSummary.Items.AddRange(New Object() {""})
        Me.cboFactFindSummary.Location = New System.Drawing.Point(218, 233)
        Me.cboFactFindSummary.Name = "cboFactFindSummary"
        Me.cboFactFindSummary.Size = New System.Drawing.Size(224, 21)
        Me.cboFactFindSummary.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Fact Find Summary"
        '
        'SupplementaryDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cboFactFindSummary)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboCostOfMoving)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.RecommendationSummary)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboRepayMortgage)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboCID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboDisconPlans)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboIOMquestions)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboDPAstatement)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboAdverse)
        Me.Controls.Add(Me.Label1)
        Me.Name = "SupplementaryDocuments"
        Me.Size = New System.Drawing.Size(558, 318)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAdverse As System.Windows.Forms.ComboBox
    Friend WithEvents cboDPAstatement As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboIOMquestions As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDisconPlans As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboCID As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents cboRepayMortgage As System.Windows.Forms.ComboBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents RecommendationSummary As System.Windows.Forms.ComboBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents cboCostOfMoving As System.Windows.Forms.ComboBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents cboFactFindSummary As System.Windows.Forms.ComboBox
    Private WithEvents Label9 As System.Windows.Forms.Label

End Class
