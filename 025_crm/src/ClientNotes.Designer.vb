<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientNotes
    Inherits crm.BaseScreen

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
        Me.Notes1 = New crm.Notes()
        Me.ClientSummary1 = New crm.ClientSummary()
        Me.SuspendLayout()
        '
        'Notes1
        '
        Me.Notes1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Notes1.Location = New System.Drawing.Point(0, 61)
        Me.Notes1.Name = "Notes1"
        Me.Notes1.NotesContext = crm.Notes.NotesContextEnum.Pipeline
        Me.Notes1.Size = New System.Drawing.Size(802, 410)
        Me.Notes1.TabIndex = 5
        '
        'ClientSummary1
        '
        Me.ClientSummary1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(805, 64)
        Me.ClientSummary1.TabIndex = 6
        '
        'ClientNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ClientSummary1)
        Me.Controls.Add(Me.Notes1)
        Me.Name = "ClientNotes"
        Me.Size = New System.Drawing.Size(805, 471)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Notes1 As crm.Notes
    Friend WithEvents ClientSummary1 As crm.ClientSummary


End Class
