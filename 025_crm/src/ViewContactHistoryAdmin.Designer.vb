<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewContactHistoryAdmin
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
        Me.ViewContactHistoryList1 = New crm.ViewContactHistoryList()
        Me.ViewEditStrip1 = New crm.ViewEditStrip()
        Me.SuspendLayout()
        '
        'ViewContactHistoryList1
        '
        Me.ViewContactHistoryList1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ViewContactHistoryList1.Data = Nothing
        Me.ViewContactHistoryList1.Location = New System.Drawing.Point(3, 3)
        Me.ViewContactHistoryList1.Name = "ViewContactHistoryList1"
        Me.ViewContactHistoryList1.SelectedRow = Nothing
        Me.ViewContactHistoryList1.Size = New System.Drawing.Size(757, 395)
        Me.ViewContactHistoryList1.TabIndex = 0
        '
        'ViewEditStrip1
        '
        Me.ViewEditStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewEditStrip1.CancelEnabled = True
        Me.ViewEditStrip1.DeleteEnabled = False
        Me.ViewEditStrip1.DeleteVisible = False
        Me.ViewEditStrip1.EditEnabled = False
        Me.ViewEditStrip1.Location = New System.Drawing.Point(598, 404)
        Me.ViewEditStrip1.Name = "ViewEditStrip1"
        Me.ViewEditStrip1.NewEnabled = False
        Me.ViewEditStrip1.SaveCancelVisible = False
        Me.ViewEditStrip1.SaveEnabled = False
        Me.ViewEditStrip1.Size = New System.Drawing.Size(275, 23)
        Me.ViewEditStrip1.TabIndex = 1
        '
        'ViewContactHistoryAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ViewEditStrip1)
        Me.Controls.Add(Me.ViewContactHistoryList1)
        Me.Name = "ViewContactHistoryAdmin"
        Me.Size = New System.Drawing.Size(763, 435)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ViewContactHistoryList1 As crm.ViewContactHistoryList
    Friend WithEvents ViewEditStrip1 As crm.ViewEditStrip

End Class
