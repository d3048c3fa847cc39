<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveLoad
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PleaseWaitPictureBox As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.PleaseWaitPictureBox = New System.Windows.Forms.PictureBox
        CType(Me.PleaseWaitPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDisplay
        '
        Me.lblDisplay.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDisplay.Location = New System.Drawing.Point(67, 11)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(160, 32)
        Me.lblDisplay.TabIndex = 0
        Me.lblDisplay.Text = "Label1"
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PleaseWaitPictureBox
        '
        Me.PleaseWaitPictureBox.Image = CType(My.Resources.Resources.PleaseWait, System.Drawing.Image)
        Me.PleaseWaitPictureBox.InitialImage = CType(My.Resources.Resources.PleaseWait, System.Drawing.Image)
        Me.PleaseWaitPictureBox.Location = New System.Drawing.Point(245, 19)
        Me.PleaseWaitPictureBox.Name = "PleaseWaitPictureBox"
        Me.PleaseWaitPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.PleaseWaitPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PleaseWaitPictureBox.TabIndex = 1
        Me.PleaseWaitPictureBox.TabStop = False
        '
        'SaveLoad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 56)
        Me.Controls.Add(Me.PleaseWaitPictureBox)
        Me.Controls.Add(Me.lblDisplay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please wait..."
        Me.TopMost = True
        CType(Me.PleaseWaitPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
