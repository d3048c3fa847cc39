<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmploymentDetails
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents lblOccupation As System.Windows.Forms.Label
    Friend WithEvents Occupation As System.Windows.Forms.ComboBox
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents EmpName As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrentYear As System.Windows.Forms.Label
    Friend WithEvents CurrentYear As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrentMonth As System.Windows.Forms.Label
    Friend WithEvents CurrentMonth As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployerAddress As System.Windows.Forms.Label
    Friend WithEvents Address As crm.Address
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblOccupation = New System.Windows.Forms.Label
        Me.Occupation = New System.Windows.Forms.ComboBox
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.EmpName = New System.Windows.Forms.TextBox
        Me.lblCurrentYear = New System.Windows.Forms.Label
        Me.CurrentYear = New System.Windows.Forms.TextBox
        Me.lblCurrentMonth = New System.Windows.Forms.Label
        Me.CurrentMonth = New System.Windows.Forms.TextBox
        Me.lblEmployerAddress = New System.Windows.Forms.Label
        Me.Address = New crm.Address
        Me.SuspendLayout()
        '
        'lblOccupation
        '
        Me.lblOccupation.Location = New System.Drawing.Point(4, 7)
        Me.lblOccupation.Name = "lblOccupation"
        Me.lblOccupation.Size = New System.Drawing.Size(92, 16)
        Me.lblOccupation.TabIndex = 0
        Me.lblOccupation.Text = "Occupation"
        '
        'Occupation
        '
        Me.Occupation.Location = New System.Drawing.Point(104, 4)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(180, 21)
        Me.Occupation.TabIndex = 1
        Me.Occupation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Occupation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        '
        'lblEmpName
        '
        Me.lblEmpName.Location = New System.Drawing.Point(4, 35)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.Size = New System.Drawing.Size(92, 16)
        Me.lblEmpName.TabIndex = 2
        Me.lblEmpName.Text = "Employer"
        '
        'EmpName
        '
        Me.EmpName.Location = New System.Drawing.Point(104, 32)
        Me.EmpName.Name = "EmpName"
        Me.EmpName.Size = New System.Drawing.Size(180, 20)
        Me.EmpName.TabIndex = 3
        Me.EmpName.MaxLength = 100
        '
        'lblCurrentYear
        '
        Me.lblCurrentYear.Location = New System.Drawing.Point(4, 63)
        Me.lblCurrentYear.Name = "lblCurrentYear"
        Me.lblCurrentYear.Size = New System.Drawing.Size(92, 16)
        Me.lblCurrentYear.TabIndex = 4
        Me.lblCurrentYear.Text = "Years employed"
        '
        'CurrentYear
        '
        Me.CurrentYear.Location = New System.Drawing.Point(104, 60)
        Me.CurrentYear.Name = "CurrentYear"
        Me.CurrentYear.Size = New System.Drawing.Size(40, 20)
        Me.CurrentYear.TabIndex = 5
        Me.CurrentYear.MaxLength = 2
        '
        'lblCurrentMonth
        '
        Me.lblCurrentMonth.Location = New System.Drawing.Point(152, 63)
        Me.lblCurrentMonth.Name = "lblCurrentMonth"
        Me.lblCurrentMonth.Size = New System.Drawing.Size(52, 16)
        Me.lblCurrentMonth.TabIndex = 6
        Me.lblCurrentMonth.Text = "months"
        '
        'CurrentMonth
        '
        Me.CurrentMonth.Location = New System.Drawing.Point(208, 60)
        Me.CurrentMonth.Name = "CurrentMonth"
        Me.CurrentMonth.Size = New System.Drawing.Size(40, 20)
        Me.CurrentMonth.TabIndex = 7
        Me.CurrentMonth.MaxLength = 2
        '
        'lblEmployerAddress
        '
        Me.lblEmployerAddress.Location = New System.Drawing.Point(4, 90)
        Me.lblEmployerAddress.Name = "lblEmployerAddress"
        Me.lblEmployerAddress.Size = New System.Drawing.Size(200, 16)
        Me.lblEmployerAddress.TabIndex = 8
        Me.lblEmployerAddress.Text = "Employer's address"
        '
        'Address
        '
        Me.Address.Location = New System.Drawing.Point(4, 108)
        Me.Address.Name = "Address"
        Me.Address.Size = New System.Drawing.Size(219, 167)
        Me.Address.TabIndex = 9
        '
        'EmploymentDetails
        '
        Me.Controls.Add(Me.Address)
        Me.Controls.Add(Me.lblEmployerAddress)
        Me.Controls.Add(Me.CurrentMonth)
        Me.Controls.Add(Me.lblCurrentMonth)
        Me.Controls.Add(Me.CurrentYear)
        Me.Controls.Add(Me.lblCurrentYear)
        Me.Controls.Add(Me.EmpName)
        Me.Controls.Add(Me.lblEmpName)
        Me.Controls.Add(Me.Occupation)
        Me.Controls.Add(Me.lblOccupation)
        Me.ClientSize = New System.Drawing.Size(288, 384)
        Me.Text = ""
        Me.Name = "EmploymentDetails"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
