<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MortgageCosts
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAmount35 = New NumberBox()
        Me.txtAmount30 = New NumberBox()
        Me.txtAmount25 = New NumberBox()
        Me.txtAmount5 = New NumberBox()
        Me.txtAmount20 = New NumberBox()
        Me.txtAmount10 = New NumberBox()
        Me.txtAmount15 = New NumberBox()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(76, 227)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 20)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "35"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(76, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 20)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "30"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(76, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "25"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(76, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 20)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "20"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(76, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 20)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "15"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(76, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "10"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(76, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "5"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(190, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Amount / £1000 loan"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Loan Term (Years)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(346, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Factors for use in calculation of estimated monthly cost of new mortgage"
        '
        'txtAmount35
        '
        Me.txtAmount35.DecimalPlaces = 2
        Me.txtAmount35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount35.Location = New System.Drawing.Point(219, 227)
        Me.txtAmount35.MaxLength = 5
        Me.txtAmount35.Name = "txtAmount35"
        Me.txtAmount35.Readonly = False
        Me.txtAmount35.Size = New System.Drawing.Size(48, 20)
        Me.txtAmount35.TabIndex = 16
        Me.txtAmount35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount35.Value = Nothing
        '
        'txtAmount30
        '
        Me.txtAmount30.DecimalPlaces = 2
        Me.txtAmount30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount30.Location = New System.Drawing.Point(219, 201)
        Me.txtAmount30.MaxLength = 5
        Me.txtAmount30.Name = "txtAmount30"
        Me.txtAmount30.Readonly = False
        Me.txtAmount30.Size = New System.Drawing.Size(48, 20)
        Me.txtAmount30.TabIndex = 14
        Me.txtAmount30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount30.Value = Nothing
        '
        'txtAmount25
        '
        Me.txtAmount25.DecimalPlaces = 2
        Me.txtAmount25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount25.Location = New System.Drawing.Point(219, 175)
        Me.txtAmount25.MaxLength = 5
        Me.txtAmount25.Name = "txtAmount25"
        Me.txtAmount25.Readonly = False
        Me.txtAmount25.Size = New System.Drawing.Size(48, 20)
        Me.txtAmount25.TabIndex = 12
        Me.txtAmount25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount25.Value = Nothing
        '
        'txtAmount5
        '
        Me.txtAmount5.DecimalPlaces = 2
        Me.txtAmount5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount5.Location = New System.Drawing.Point(219, 71)
        Me.txtAmount5.MaxLength = 5
        Me.txtAmount5.Name = "txtAmount5"
        Me.txtAmount5.Readonly = False
        Me.txtAmount5.Size = New System.Drawing.Size(48, 20)
        Me.txtAmount5.TabIndex = 4
        Me.txtAmount5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount5.Value = Nothing
        '
        'txtAmount20
        '
        Me.txtAmount20.DecimalPlaces = 2
        Me.txtAmount20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount20.Location = New System.Drawing.Point(219, 149)
        Me.txtAmount20.MaxLength = 5
        Me.txtAmount20.Name = "txtAmount20"
        Me.txtAmount20.Readonly = False
        Me.txtAmount20.Size = New System.Drawing.Size(48, 20)
        Me.txtAmount20.TabIndex = 10
        Me.txtAmount20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount20.Value = Nothing
        '
        'txtAmount10
        '
        Me.txtAmount10.DecimalPlaces = 2
        Me.txtAmount10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount10.Location = New System.Drawing.Point(219, 97)
        Me.txtAmount10.MaxLength = 5
        Me.txtAmount10.Name = "txtAmount10"
        Me.txtAmount10.Readonly = False
        Me.txtAmount10.Size = New System.Drawing.Size(48, 20)
        Me.txtAmount10.TabIndex = 6
        Me.txtAmount10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount10.Value = Nothing
        '
        'txtAmount15
        '
        Me.txtAmount15.DecimalPlaces = 2
        Me.txtAmount15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount15.Location = New System.Drawing.Point(219, 123)
        Me.txtAmount15.MaxLength = 5
        Me.txtAmount15.Name = "txtAmount15"
        Me.txtAmount15.Readonly = False
        Me.txtAmount15.Size = New System.Drawing.Size(48, 20)
        Me.txtAmount15.TabIndex = 8
        Me.txtAmount15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount15.UseWaitCursor = True
        Me.txtAmount15.Value = Nothing
        '
        'MortgageCosts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtAmount35)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAmount30)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAmount25)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAmount5)
        Me.Controls.Add(Me.txtAmount20)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAmount10)
        Me.Controls.Add(Me.txtAmount15)
        Me.Controls.Add(Me.Label6)
        Me.Name = "MortgageCosts"
        Me.Size = New System.Drawing.Size(369, 267)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAmount35 As NumberBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAmount30 As NumberBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAmount25 As NumberBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAmount20 As NumberBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAmount15 As NumberBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAmount10 As NumberBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAmount5 As NumberBox
End Class
