<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSesameMortgageDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSesameMortgageDetails))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.MortgageDetailEdit = New crm.ViewSesameMortgageDetailEdit
        Me.ENBSAddress1 = New crm.eNBSAddress
        Me.ENbsMortgage1 = New crm.eNbsMortgage
        Me.ClientsNameAndDOB1 = New crm.eNBSClientsNameAndDOB
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MortgageDetailEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 498)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(325, 111)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Submissions"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 613)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(580, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusLabel1.Text = "Mortgage"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(494, 586)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(413, 586)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 7
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'MortgageDetailEdit
        '
        Me.MortgageDetailEdit.EditMode = False
        Me.MortgageDetailEdit.Location = New System.Drawing.Point(6, 19)
        Me.MortgageDetailEdit.Name = "MortgageDetailEdit"
        Me.MortgageDetailEdit.Size = New System.Drawing.Size(287, 89)
        Me.MortgageDetailEdit.TabIndex = 4
        '
        'ENBSAddress1
        '
        Me.ENBSAddress1.Location = New System.Drawing.Point(354, 209)
        Me.ENBSAddress1.Name = "ENBSAddress1"
        Me.ENBSAddress1.ReadOnly = False
        Me.ENBSAddress1.Size = New System.Drawing.Size(228, 163)
        Me.ENBSAddress1.TabIndex = 2
        '
        'ENbsMortgage1
        '
        Me.ENbsMortgage1.Location = New System.Drawing.Point(4, 209)
        Me.ENbsMortgage1.Name = "ENbsMortgage1"
        Me.ENbsMortgage1.ReadOnly = False
        Me.ENbsMortgage1.Size = New System.Drawing.Size(359, 292)
        Me.ENbsMortgage1.TabIndex = 1
        '
        'ClientsNameAndDOB1
        '
        Me.ClientsNameAndDOB1.DateBusinessWritten = New Date(CType(0, Long))
        Me.ClientsNameAndDOB1.Holder = Nothing
        Me.ClientsNameAndDOB1.Location = New System.Drawing.Point(10, 4)
        Me.ClientsNameAndDOB1.Name = "ClientsNameAndDOB1"
        Me.ClientsNameAndDOB1.ReadOnly = False
        Me.ClientsNameAndDOB1.Size = New System.Drawing.Size(570, 208)
        Me.ClientsNameAndDOB1.TabIndex = 0
        '
        'frmSesameMortgageDetails
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(580, 635)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ENBSAddress1)
        Me.Controls.Add(Me.ENbsMortgage1)
        Me.Controls.Add(Me.ClientsNameAndDOB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSesameMortgageDetails"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eNBS (Mortgage Details)"
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MortgageDetailEdit As crm.ViewSesameMortgageDetailEdit
    Friend WithEvents ClientsNameAndDOB1 As crm.eNBSClientsNameAndDOB
    Friend WithEvents ENBSAddress1 As crm.eNBSAddress
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ENbsMortgage1 As crm.eNbsMortgage
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
End Class
