<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvisorList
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

    Friend WithEvents lstAdvisor As System.Windows.Forms.CheckedListBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstAdvisor = New System.Windows.Forms.CheckedListBox
        Me.SuspendLayout()
        '
        'lstAdvisor
        '
        Me.lstAdvisor.Location = New System.Drawing.Point(0, 0)
        Me.lstAdvisor.Name = "lstAdvisor"
        Me.lstAdvisor.Size = New System.Drawing.Size(528, 81)
        Me.lstAdvisor.TabIndex = 0
        Me.lstAdvisor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAdvisor.CheckOnClick = True
        Me.lstAdvisor.IntegralHeight = False
        Me.lstAdvisor.MultiColumn = True
        Me.lstAdvisor.ColumnWidth = 170
        '
        'AdvisorList
        '
        Me.Controls.Add(Me.lstAdvisor)
        Me.ClientSize = New System.Drawing.Size(528, 81)
        Me.Text = ""
        Me.Name = "AdvisorList"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
