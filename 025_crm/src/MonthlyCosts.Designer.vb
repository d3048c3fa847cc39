<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonthlyCosts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ViewSummary = New System.Windows.Forms.Button()
        Me.AgreedBudget = New crm.NumberBox()
        Me.Total = New crm.NumberBox()
        Me.BuildingsAndContentsPremium = New crm.NumberBox()
        Me.ASUPremium = New crm.NumberBox()
        Me.TermAssuranceApp2 = New crm.NumberBox()
        Me.TermAssuranceApp1 = New crm.NumberBox()
        Me.MortgagePayment = New crm.NumberBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mortgage Payment"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(274, 207)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Term Assurance App 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Term Assurance App 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "ASU Premium"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Buildings && Contents Premium"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Total"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(280, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Agreed Budget"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(364, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "£"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(176, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "£"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(176, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "£"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(176, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "£"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(176, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "£"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(176, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "£"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(176, 155)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "£"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(355, 207)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ViewSummary
        '
        Me.ViewSummary.Enabled = False
        Me.ViewSummary.Location = New System.Drawing.Point(25, 207)
        Me.ViewSummary.Name = "ViewSummary"
        Me.ViewSummary.Size = New System.Drawing.Size(129, 23)
        Me.ViewSummary.TabIndex = 23
        Me.ViewSummary.Text = "View Summary"
        Me.ViewSummary.UseVisualStyleBackColor = True
        '
        'AgreedBudget
        '
        Me.AgreedBudget.ForeColor = System.Drawing.SystemColors.GrayText
        Me.AgreedBudget.Location = New System.Drawing.Point(382, 155)
        Me.AgreedBudget.Name = "AgreedBudget"
        Me.AgreedBudget.Readonly = True
        Me.AgreedBudget.Readonly = True
        Me.AgreedBudget.Size = New System.Drawing.Size(71, 20)
        Me.AgreedBudget.TabIndex = 30
        Me.AgreedBudget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AgreedBudget.Value = Nothing
        '
        'Total
        '
        Me.Total.DecimalPlaces = 2
        Me.Total.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Total.Location = New System.Drawing.Point(195, 155)
        Me.Total.Name = "Total"
        Me.Total.Readonly = True
        Me.Total.Readonly = True
        Me.Total.Size = New System.Drawing.Size(71, 20)
        Me.Total.TabIndex = 29
        Me.Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Total.Value = Nothing
        '
        'BuildingsAndContentsPremium
        '
        Me.BuildingsAndContentsPremium.DecimalPlaces = 2
        Me.BuildingsAndContentsPremium.Location = New System.Drawing.Point(195, 129)
        Me.BuildingsAndContentsPremium.MaxLength = 8
        Me.BuildingsAndContentsPremium.Name = "BuildingsAndContentsPremium"
        Me.BuildingsAndContentsPremium.Readonly = False
        Me.BuildingsAndContentsPremium.Size = New System.Drawing.Size(71, 20)
        Me.BuildingsAndContentsPremium.TabIndex = 28
        Me.BuildingsAndContentsPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BuildingsAndContentsPremium.Value = Nothing
        '
        'ASUPremium
        '
        Me.ASUPremium.DecimalPlaces = 2
        Me.ASUPremium.Location = New System.Drawing.Point(195, 103)
        Me.ASUPremium.MaxLength = 8
        Me.ASUPremium.Name = "ASUPremium"
        Me.ASUPremium.Readonly = False
        Me.ASUPremium.Size = New System.Drawing.Size(71, 20)
        Me.ASUPremium.TabIndex = 27
        Me.ASUPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ASUPremium.Value = Nothing
        '
        'TermAssuranceApp2
        '
        Me.TermAssuranceApp2.DecimalPlaces = 2
        Me.TermAssuranceApp2.Location = New System.Drawing.Point(195, 77)
        Me.TermAssuranceApp2.MaxLength = 8
        Me.TermAssuranceApp2.Name = "TermAssuranceApp2"
        Me.TermAssuranceApp2.Readonly = False
        Me.TermAssuranceApp2.Size = New System.Drawing.Size(71, 20)
        Me.TermAssuranceApp2.TabIndex = 26
        Me.TermAssuranceApp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TermAssuranceApp2.Value = Nothing
        '
        'TermAssuranceApp1
        '
        Me.TermAssuranceApp1.DecimalPlaces = 2
        Me.TermAssuranceApp1.Location = New System.Drawing.Point(195, 51)
        Me.TermAssuranceApp1.MaxLength = 8
        Me.TermAssuranceApp1.Name = "TermAssuranceApp1"
        Me.TermAssuranceApp1.Readonly = False
        Me.TermAssuranceApp1.Size = New System.Drawing.Size(71, 20)
        Me.TermAssuranceApp1.TabIndex = 25
        Me.TermAssuranceApp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TermAssuranceApp1.Value = Nothing
        '
        'MortgagePayment
        '
        Me.MortgagePayment.DecimalPlaces = 2
        Me.MortgagePayment.ForeColor = System.Drawing.Color.Red
        Me.MortgagePayment.Location = New System.Drawing.Point(195, 25)
        Me.MortgagePayment.MaxLength = 8
        Me.MortgagePayment.Name = "MortgagePayment"
        Me.MortgagePayment.Readonly = False
        Me.MortgagePayment.Size = New System.Drawing.Size(71, 20)
        Me.MortgagePayment.TabIndex = 24
        Me.MortgagePayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MortgagePayment.Value = Nothing
        '
        'MonthlyCosts
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(465, 245)
        Me.Controls.Add(Me.AgreedBudget)
        Me.Controls.Add(Me.Total)
        Me.Controls.Add(Me.BuildingsAndContentsPremium)
        Me.Controls.Add(Me.ASUPremium)
        Me.Controls.Add(Me.TermAssuranceApp2)
        Me.Controls.Add(Me.TermAssuranceApp1)
        Me.Controls.Add(Me.MortgagePayment)
        Me.Controls.Add(Me.ViewSummary)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MonthlyCosts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Monthly Costs"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MortgagePayment As NumberBox
    Friend WithEvents TermAssuranceApp1 As NumberBox
    Friend WithEvents TermAssuranceApp2 As NumberBox
    Friend WithEvents ASUPremium As NumberBox
    Friend WithEvents BuildingsAndContentsPremium As NumberBox
    Friend WithEvents Total As NumberBox
    Friend WithEvents AgreedBudget As NumberBox
    Protected WithEvents Button1 As System.Windows.Forms.Button
    Protected WithEvents Button2 As System.Windows.Forms.Button
    Protected WithEvents ViewSummary As System.Windows.Forms.Button
End Class
