Partial Class DateLookup

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents txtDate As System.Windows.Forms.TextBox
    Private WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Private WithEvents lnkToday As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.lnkToday = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.CausesValidation = False
        Me.txtDate.Location = New System.Drawing.Point(0, 0)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(104, 20)
        Me.txtDate.TabIndex = 0
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CausesValidation = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(104, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(24, 20)
        Me.DateTimePicker1.TabIndex = 1
        Me.DateTimePicker1.TabStop = False
        '
        'lnkToday
        '
        Me.lnkToday.CausesValidation = False
        Me.lnkToday.Location = New System.Drawing.Point(144, 0)
        Me.lnkToday.Name = "lnkToday"
        Me.lnkToday.Size = New System.Drawing.Size(48, 16)
        Me.lnkToday.TabIndex = 2
        Me.lnkToday.TabStop = True
        Me.lnkToday.Text = "<Today"
        '
        'DateLookup
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lnkToday)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.txtDate)
        Me.Name = "DateLookup"
        Me.Size = New System.Drawing.Size(200, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
