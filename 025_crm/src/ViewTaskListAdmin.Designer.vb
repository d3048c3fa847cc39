<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewTaskListAdmin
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
        Me.ViewEditStrip1 = New crm.ViewEditStrip
        Me.ViewTaskList1 = New crm.ViewTaskList
        Me.SuspendLayout()
        '
        'ViewEditStrip1
        '
        Me.ViewEditStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewEditStrip1.CancelEnabled = True
        Me.ViewEditStrip1.DeleteVisible = False
        Me.ViewEditStrip1.EditEnabled = False
        Me.ViewEditStrip1.EditText = "Open"
        Me.ViewEditStrip1.Location = New System.Drawing.Point(376, 112)
        Me.ViewEditStrip1.Name = "ViewEditStrip1"
        Me.ViewEditStrip1.NewEnabled = True
        Me.ViewEditStrip1.ReadOnly = False
        Me.ViewEditStrip1.Size = New System.Drawing.Size(275, 23)
        Me.ViewEditStrip1.TabIndex = 1
        '
        'ViewTaskList1
        '
        Me.ViewTaskList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewTaskList1.Data = Nothing
        Me.ViewTaskList1.Location = New System.Drawing.Point(6, 10)
        Me.ViewTaskList1.Name = "ViewTaskList1"
        Me.ViewTaskList1.ProductId = ""
        Me.ViewTaskList1.SelectedRow = Nothing
        Me.ViewTaskList1.Size = New System.Drawing.Size(531, 92)
        Me.ViewTaskList1.TabIndex = 0
        '
        'ViewTaskListAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ViewEditStrip1)
        Me.Controls.Add(Me.ViewTaskList1)
        Me.Name = "ViewTaskListAdmin"
        Me.Size = New System.Drawing.Size(543, 145)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ViewTaskList1 As crm.ViewTaskList
    Friend WithEvents ViewEditStrip1 As crm.ViewEditStrip

End Class
