<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewConfigurableListSelectValuesList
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
    Me.Label1 = New System.Windows.Forms.Label
    Me.lblInstructions = New System.Windows.Forms.Label
    Me.ViewEditStrip1 = New crm.ViewEditStrip
    Me.ViewConfigurableList1 = New crm.ViewConfigurableList
    Me.ViewConfigurableListValuesList1 = New crm.ViewConfigurableListValuesList
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(0, 4)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(23, 13)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "List"
    '
    'lblInstructions
    '
    Me.lblInstructions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ActiveCaption
    Me.lblInstructions.Location = New System.Drawing.Point(3, 327)
    Me.lblInstructions.Name = "lblInstructions"
    Me.lblInstructions.Size = New System.Drawing.Size(404, 67)
    Me.lblInstructions.TabIndex = 4
    '
    'ViewEditStrip1
    '
    Me.ViewEditStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ViewEditStrip1.CancelEnabled = True
    Me.ViewEditStrip1.DeleteEnabled = False
    Me.ViewEditStrip1.DeleteVisible = False
    Me.ViewEditStrip1.EditEnabled = False
    Me.ViewEditStrip1.Location = New System.Drawing.Point(248, 292)
    Me.ViewEditStrip1.Name = "ViewEditStrip1"
    Me.ViewEditStrip1.NewEnabled = False
    Me.ViewEditStrip1.SaveEnabled = False
    Me.ViewEditStrip1.Size = New System.Drawing.Size(275, 23)
    Me.ViewEditStrip1.TabIndex = 3
    '
    'ViewConfigurableList1
    '
    Me.ViewConfigurableList1.Data = Nothing
    Me.ViewConfigurableList1.Location = New System.Drawing.Point(29, 0)
    Me.ViewConfigurableList1.Name = "ViewConfigurableList1"
    Me.ViewConfigurableList1.SelectedRow = Nothing
    Me.ViewConfigurableList1.Size = New System.Drawing.Size(300, 21)
    Me.ViewConfigurableList1.TabIndex = 1
    '
    'ViewConfigurableListValuesList1
    '
    Me.ViewConfigurableListValuesList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ViewConfigurableListValuesList1.Data = Nothing
    Me.ViewConfigurableListValuesList1.Location = New System.Drawing.Point(0, 31)
    Me.ViewConfigurableListValuesList1.Name = "ViewConfigurableListValuesList1"
    Me.ViewConfigurableListValuesList1.SelectedRow = Nothing
    Me.ViewConfigurableListValuesList1.ShowSequenceColumn = False
    Me.ViewConfigurableListValuesList1.ShowStatusColumn = False
    Me.ViewConfigurableListValuesList1.Size = New System.Drawing.Size(410, 255)
    Me.ViewConfigurableListValuesList1.TabIndex = 2
    '
    'ViewConfigurableListSelectValuesList
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.lblInstructions)
    Me.Controls.Add(Me.ViewEditStrip1)
    Me.Controls.Add(Me.ViewConfigurableList1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ViewConfigurableListValuesList1)
    Me.Name = "ViewConfigurableListSelectValuesList"
    Me.Size = New System.Drawing.Size(410, 398)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Private WithEvents ViewConfigurableList1 As ViewConfigurableList
  Private WithEvents ViewConfigurableListValuesList1 As ViewConfigurableListValuesList
  Private WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ViewEditStrip1 As ViewEditStrip
  Friend WithEvents lblInstructions As System.Windows.Forms.Label
End Class
