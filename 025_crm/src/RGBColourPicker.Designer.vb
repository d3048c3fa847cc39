<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RGBColourPicker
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

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblTrackRed As System.Windows.Forms.Label
    Friend WithEvents TrackRed As System.Windows.Forms.TrackBar
    Friend WithEvents NumRed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTrackGreen As System.Windows.Forms.Label
    Friend WithEvents TrackGreen As System.Windows.Forms.TrackBar
    Friend WithEvents NumGreen As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTrackBlue As System.Windows.Forms.Label
    Friend WithEvents TrackBlue As System.Windows.Forms.TrackBar
    Friend WithEvents NumBlue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Preview As System.Windows.Forms.Panel
    Friend WithEvents btnChoose As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label
        Me.lblTrackRed = New System.Windows.Forms.Label
        Me.TrackRed = New System.Windows.Forms.TrackBar
        Me.NumRed = New System.Windows.Forms.NumericUpDown
        Me.lblTrackGreen = New System.Windows.Forms.Label
        Me.TrackGreen = New System.Windows.Forms.TrackBar
        Me.NumGreen = New System.Windows.Forms.NumericUpDown
        Me.lblTrackBlue = New System.Windows.Forms.Label
        Me.TrackBlue = New System.Windows.Forms.TrackBar
        Me.NumBlue = New System.Windows.Forms.NumericUpDown
        Me.Preview = New System.Windows.Forms.Panel
        Me.btnChoose = New System.Windows.Forms.Button
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(460, 16)
        Me.lblName.TabIndex = 0
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'lblTrackRed
        '
        Me.lblTrackRed.Location = New System.Drawing.Point(8, 39)
        Me.lblTrackRed.Name = "lblTrackRed"
        Me.lblTrackRed.Size = New System.Drawing.Size(48, 16)
        Me.lblTrackRed.TabIndex = 1
        Me.lblTrackRed.Text = "Red"
        '
        'TrackRed
        '
        Me.TrackRed.Location = New System.Drawing.Point(64, 36)
        Me.TrackRed.Name = "TrackRed"
        Me.TrackRed.Size = New System.Drawing.Size(240, 40)
        Me.TrackRed.TabIndex = 2
        Me.TrackRed.Maximum = 255
        Me.TrackRed.TickFrequency = 16
        '
        'NumRed
        '
        Me.NumRed.Location = New System.Drawing.Point(312, 40)
        Me.NumRed.Name = "NumRed"
        Me.NumRed.Size = New System.Drawing.Size(56, 20)
        Me.NumRed.TabIndex = 3
        Me.NumRed.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'lblTrackGreen
        '
        Me.lblTrackGreen.Location = New System.Drawing.Point(8, 83)
        Me.lblTrackGreen.Name = "lblTrackGreen"
        Me.lblTrackGreen.Size = New System.Drawing.Size(48, 16)
        Me.lblTrackGreen.TabIndex = 4
        Me.lblTrackGreen.Text = "Green"
        '
        'TrackGreen
        '
        Me.TrackGreen.Location = New System.Drawing.Point(64, 80)
        Me.TrackGreen.Name = "TrackGreen"
        Me.TrackGreen.Size = New System.Drawing.Size(240, 40)
        Me.TrackGreen.TabIndex = 5
        Me.TrackGreen.Maximum = 255
        Me.TrackGreen.TickFrequency = 16
        '
        'NumGreen
        '
        Me.NumGreen.Location = New System.Drawing.Point(312, 84)
        Me.NumGreen.Name = "NumGreen"
        Me.NumGreen.Size = New System.Drawing.Size(56, 20)
        Me.NumGreen.TabIndex = 6
        Me.NumGreen.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'lblTrackBlue
        '
        Me.lblTrackBlue.Location = New System.Drawing.Point(8, 127)
        Me.lblTrackBlue.Name = "lblTrackBlue"
        Me.lblTrackBlue.Size = New System.Drawing.Size(48, 16)
        Me.lblTrackBlue.TabIndex = 7
        Me.lblTrackBlue.Text = "Blue"
        '
        'TrackBlue
        '
        Me.TrackBlue.Location = New System.Drawing.Point(64, 124)
        Me.TrackBlue.Name = "TrackBlue"
        Me.TrackBlue.Size = New System.Drawing.Size(240, 40)
        Me.TrackBlue.TabIndex = 8
        Me.TrackBlue.Maximum = 255
        Me.TrackBlue.TickFrequency = 16
        '
        'NumBlue
        '
        Me.NumBlue.Location = New System.Drawing.Point(312, 128)
        Me.NumBlue.Name = "NumBlue"
        Me.NumBlue.Size = New System.Drawing.Size(56, 20)
        Me.NumBlue.TabIndex = 9
        Me.NumBlue.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'Preview
        '
        Me.Preview.Location = New System.Drawing.Point(384, 36)
        Me.Preview.Name = "Preview"
        Me.Preview.Size = New System.Drawing.Size(88, 88)
        Me.Preview.TabIndex = 10
        Me.Preview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'btnChoose
        '
        Me.btnChoose.Location = New System.Drawing.Point(384, 132)
        Me.btnChoose.Name = "btnChoose"
        Me.btnChoose.Size = New System.Drawing.Size(88, 24)
        Me.btnChoose.TabIndex = 11
        Me.btnChoose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChoose.Text = "Choose..."
        '
        'RGBColourPicker
        '
        Me.Controls.Add(Me.btnChoose)
        Me.Controls.Add(Me.Preview)
        Me.Controls.Add(Me.NumBlue)
        Me.Controls.Add(Me.TrackBlue)
        Me.Controls.Add(Me.lblTrackBlue)
        Me.Controls.Add(Me.NumGreen)
        Me.Controls.Add(Me.TrackGreen)
        Me.Controls.Add(Me.lblTrackGreen)
        Me.Controls.Add(Me.NumRed)
        Me.Controls.Add(Me.TrackRed)
        Me.Controls.Add(Me.lblTrackRed)
        Me.Controls.Add(Me.lblName)
        Me.ClientSize = New System.Drawing.Size(480, 205)
        Me.Text = ""
        Me.Name = "RGBColourPicker"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
