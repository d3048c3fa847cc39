<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSesameInsuranceDetails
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSesameInsuranceDetails))
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.InsuranceDetailEdit = New crm.ViewSesameInsuranceDetailEdit()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ENBSAddress1 = New crm.eNBSAddress()
        Me.ENBSInsurance1 = New crm.eNBSInsurance()
        Me.ENBSClientsNameAndDOB1 = New crm.eNBSClientsNameAndDOB()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider
        '
        Me.ErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.InsuranceDetailEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 391)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 104)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Submissions"
        '
        'InsuranceDetailEdit
        '
        Me.InsuranceDetailEdit.EditMode = True
        Me.InsuranceDetailEdit.Location = New System.Drawing.Point(6, 19)
        Me.InsuranceDetailEdit.Name = "InsuranceDetailEdit"
        Me.InsuranceDetailEdit.Size = New System.Drawing.Size(296, 82)
        Me.InsuranceDetailEdit.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 513)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(565, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(397, 481)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 9
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(478, 481)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 10
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ENBSAddress1
        '
        Me.ENBSAddress1.Location = New System.Drawing.Point(346, 207)
        Me.ENBSAddress1.Name = "ENBSAddress1"
        Me.ENBSAddress1.ReadOnly = False
        Me.ENBSAddress1.Size = New System.Drawing.Size(216, 163)
        Me.ENBSAddress1.TabIndex = 5
        '
        'ENBSInsurance1
        '
        Me.ENBSInsurance1.Location = New System.Drawing.Point(2, 207)
        Me.ENBSInsurance1.Name = "ENBSInsurance1"
        Me.ENBSInsurance1.ReadOnly = False
        Me.ENBSInsurance1.Size = New System.Drawing.Size(347, 187)
        Me.ENBSInsurance1.TabIndex = 4
        '
        'ENBSClientsNameAndDOB1
        '
        Me.ENBSClientsNameAndDOB1.DateBusinessWritten = New Date(CType(0, Long))
        Me.ENBSClientsNameAndDOB1.Holder = Nothing
        Me.ENBSClientsNameAndDOB1.Location = New System.Drawing.Point(2, 2)
        Me.ENBSClientsNameAndDOB1.Name = "ENBSClientsNameAndDOB1"
        Me.ENBSClientsNameAndDOB1.ReadOnly = False
        Me.ENBSClientsNameAndDOB1.Size = New System.Drawing.Size(560, 208)
        Me.ENBSClientsNameAndDOB1.TabIndex = 3
        '
        'frmSesameInsuranceDetails
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(565, 535)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ENBSAddress1)
        Me.Controls.Add(Me.ENBSInsurance1)
        Me.Controls.Add(Me.ENBSClientsNameAndDOB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSesameInsuranceDetails"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "eNBS (Insurance Details)"
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InsuranceDetailEdit As crm.ViewSesameInsuranceDetailEdit
    Friend WithEvents ENBSClientsNameAndDOB1 As crm.eNBSClientsNameAndDOB
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents ENBSAddress1 As crm.eNBSAddress
    Friend WithEvents ENBSInsurance1 As crm.eNBSInsurance
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
