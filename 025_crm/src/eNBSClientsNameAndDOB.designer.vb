<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eNBSClientsNameAndDOB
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
        Me.components = New System.ComponentModel.Container
        Me.GroupBoxApp1 = New System.Windows.Forms.GroupBox
        Me.LabelDob1 = New System.Windows.Forms.Label
        Me.DateLookup1 = New crm.DateLookup
        Me.TextBoxSurname1 = New System.Windows.Forms.TextBox
        Me.TextBoxName1 = New System.Windows.Forms.TextBox
        Me.ComboBoxTitle1 = New System.Windows.Forms.ComboBox
        Me.LabelSurname = New System.Windows.Forms.Label
        Me.LabelName = New System.Windows.Forms.Label
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.GroupBox1App2 = New System.Windows.Forms.GroupBox
        Me.LabelDOB2 = New System.Windows.Forms.Label
        Me.DateLookup2 = New crm.DateLookup
        Me.TextBoxSurname2 = New System.Windows.Forms.TextBox
        Me.TextBoxName2 = New System.Windows.Forms.TextBox
        Me.ComboBoxTitle2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ComboBoxApplicant = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBoxApplicationDate = New System.Windows.Forms.GroupBox
        Me.DateLookupApplicationDate = New crm.DateLookup
        Me.GroupBoxApp1.SuspendLayout()
        Me.GroupBox1App2.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxApplicationDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxApp1
        '
        Me.GroupBoxApp1.Controls.Add(Me.LabelDob1)
        Me.GroupBoxApp1.Controls.Add(Me.DateLookup1)
        Me.GroupBoxApp1.Controls.Add(Me.TextBoxSurname1)
        Me.GroupBoxApp1.Controls.Add(Me.TextBoxName1)
        Me.GroupBoxApp1.Controls.Add(Me.ComboBoxTitle1)
        Me.GroupBoxApp1.Controls.Add(Me.LabelSurname)
        Me.GroupBoxApp1.Controls.Add(Me.LabelName)
        Me.GroupBoxApp1.Controls.Add(Me.LabelTitle)
        Me.GroupBoxApp1.Location = New System.Drawing.Point(5, -1)
        Me.GroupBoxApp1.Name = "GroupBoxApp1"
        Me.GroupBoxApp1.Size = New System.Drawing.Size(552, 72)
        Me.GroupBoxApp1.TabIndex = 0
        Me.GroupBoxApp1.TabStop = False
        Me.GroupBoxApp1.Text = "App1"
        '
        'LabelDob1
        '
        Me.LabelDob1.AutoSize = True
        Me.LabelDob1.Location = New System.Drawing.Point(7, 45)
        Me.LabelDob1.Name = "LabelDob1"
        Me.LabelDob1.Size = New System.Drawing.Size(27, 13)
        Me.LabelDob1.TabIndex = 6
        Me.LabelDob1.Text = "Dob"
        '
        'DateLookup1
        '
        Me.DateLookup1.BackColor = System.Drawing.Color.Transparent
        Me.DateLookup1.DateString = ""
        Me.DateLookup1.DisplayTime = False
        Me.DateLookup1.DontAllowFutureDates = True
        Me.DateLookup1.FutureDate = False
        Me.DateLookup1.Location = New System.Drawing.Point(40, 43)
        Me.DateLookup1.Name = "DateLookup1"
        Me.DateLookup1.NotMoreThan12MonthsAgo = False
        Me.DateLookup1.Size = New System.Drawing.Size(131, 24)
        Me.DateLookup1.TabIndex = 0
        '
        'TextBoxSurname1
        '
        Me.TextBoxSurname1.Location = New System.Drawing.Point(319, 17)
        Me.TextBoxSurname1.MaxLength = 50
        Me.TextBoxSurname1.Name = "TextBoxSurname1"
        Me.TextBoxSurname1.ReadOnly = True
        Me.TextBoxSurname1.Size = New System.Drawing.Size(227, 20)
        Me.TextBoxSurname1.TabIndex = 2
        Me.TextBoxSurname1.TabStop = False
        '
        'TextBoxName1
        '
        Me.TextBoxName1.Location = New System.Drawing.Point(134, 17)
        Me.TextBoxName1.MaxLength = 50
        Me.TextBoxName1.Name = "TextBoxName1"
        Me.TextBoxName1.ReadOnly = True
        Me.TextBoxName1.Size = New System.Drawing.Size(124, 20)
        Me.TextBoxName1.TabIndex = 1
        Me.TextBoxName1.TabStop = False
        '
        'ComboBoxTitle1
        '
        Me.ComboBoxTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxTitle1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTitle1.Enabled = False
        Me.ComboBoxTitle1.FormattingEnabled = True
        Me.ComboBoxTitle1.Items.AddRange(New Object() {"Mr", "Mrs", "Miss", "Ms"})
        Me.ComboBoxTitle1.Location = New System.Drawing.Point(40, 16)
        Me.ComboBoxTitle1.Name = "ComboBoxTitle1"
        Me.ComboBoxTitle1.Size = New System.Drawing.Size(46, 21)
        Me.ComboBoxTitle1.TabIndex = 0
        Me.ComboBoxTitle1.TabStop = False
        '
        'LabelSurname
        '
        Me.LabelSurname.AutoSize = True
        Me.LabelSurname.Location = New System.Drawing.Point(264, 19)
        Me.LabelSurname.Name = "LabelSurname"
        Me.LabelSurname.Size = New System.Drawing.Size(49, 13)
        Me.LabelSurname.TabIndex = 2
        Me.LabelSurname.Text = "Surname"
        '
        'LabelName
        '
        Me.LabelName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelName.AutoSize = True
        Me.LabelName.Location = New System.Drawing.Point(93, 20)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(35, 13)
        Me.LabelName.TabIndex = 1
        Me.LabelName.Text = "Name"
        '
        'LabelTitle
        '
        Me.LabelTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.Location = New System.Drawing.Point(7, 20)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(27, 13)
        Me.LabelTitle.TabIndex = 0
        Me.LabelTitle.Text = "Title"
        '
        'GroupBox1App2
        '
        Me.GroupBox1App2.Controls.Add(Me.LabelDOB2)
        Me.GroupBox1App2.Controls.Add(Me.DateLookup2)
        Me.GroupBox1App2.Controls.Add(Me.TextBoxSurname2)
        Me.GroupBox1App2.Controls.Add(Me.TextBoxName2)
        Me.GroupBox1App2.Controls.Add(Me.ComboBoxTitle2)
        Me.GroupBox1App2.Controls.Add(Me.Label1)
        Me.GroupBox1App2.Controls.Add(Me.Label2)
        Me.GroupBox1App2.Controls.Add(Me.Label3)
        Me.GroupBox1App2.Location = New System.Drawing.Point(5, 77)
        Me.GroupBox1App2.Name = "GroupBox1App2"
        Me.GroupBox1App2.Size = New System.Drawing.Size(552, 71)
        Me.GroupBox1App2.TabIndex = 1
        Me.GroupBox1App2.TabStop = False
        Me.GroupBox1App2.Text = "App2"
        '
        'LabelDOB2
        '
        Me.LabelDOB2.AutoSize = True
        Me.LabelDOB2.Location = New System.Drawing.Point(6, 50)
        Me.LabelDOB2.Name = "LabelDOB2"
        Me.LabelDOB2.Size = New System.Drawing.Size(27, 13)
        Me.LabelDOB2.TabIndex = 7
        Me.LabelDOB2.Text = "Dob"
        '
        'DateLookup2
        '
        Me.DateLookup2.BackColor = System.Drawing.Color.Transparent
        Me.DateLookup2.DateString = ""
        Me.DateLookup2.DisplayTime = False
        Me.DateLookup2.DontAllowFutureDates = True
        Me.DateLookup2.FutureDate = False
        Me.DateLookup2.Location = New System.Drawing.Point(40, 43)
        Me.DateLookup2.Name = "DateLookup2"
        Me.DateLookup2.NotMoreThan12MonthsAgo = False
        Me.DateLookup2.Size = New System.Drawing.Size(131, 24)
        Me.DateLookup2.TabIndex = 1
        '
        'TextBoxSurname2
        '
        Me.TextBoxSurname2.Location = New System.Drawing.Point(324, 16)
        Me.TextBoxSurname2.MaxLength = 50
        Me.TextBoxSurname2.Name = "TextBoxSurname2"
        Me.TextBoxSurname2.ReadOnly = True
        Me.TextBoxSurname2.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSurname2.TabIndex = 6
        Me.TextBoxSurname2.TabStop = False
        '
        'TextBoxName2
        '
        Me.TextBoxName2.Location = New System.Drawing.Point(134, 17)
        Me.TextBoxName2.MaxLength = 50
        Me.TextBoxName2.Name = "TextBoxName2"
        Me.TextBoxName2.ReadOnly = True
        Me.TextBoxName2.Size = New System.Drawing.Size(124, 20)
        Me.TextBoxName2.TabIndex = 5
        Me.TextBoxName2.TabStop = False
        '
        'ComboBoxTitle2
        '
        Me.ComboBoxTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxTitle2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTitle2.Enabled = False
        Me.ComboBoxTitle2.FormattingEnabled = True
        Me.ComboBoxTitle2.Items.AddRange(New Object() {"Mr", "Mrs", "Miss", "Ms"})
        Me.ComboBoxTitle2.Location = New System.Drawing.Point(40, 16)
        Me.ComboBoxTitle2.Name = "ComboBoxTitle2"
        Me.ComboBoxTitle2.Size = New System.Drawing.Size(46, 21)
        Me.ComboBoxTitle2.TabIndex = 4
        Me.ComboBoxTitle2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(264, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Surname"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(93, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Title"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider.ContainerControl = Me
        '
        'ComboBoxApplicant
        '
        Me.ComboBoxApplicant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxApplicant.FormattingEnabled = True
        Me.ComboBoxApplicant.Items.AddRange(New Object() {"App1", "App2", "Both"})
        Me.ComboBoxApplicant.Location = New System.Drawing.Point(9, 19)
        Me.ComboBoxApplicant.Name = "ComboBoxApplicant"
        Me.ComboBoxApplicant.Size = New System.Drawing.Size(68, 21)
        Me.ComboBoxApplicant.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBoxApplicant)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 154)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(86, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Applicant"
        '
        'GroupBoxApplicationDate
        '
        Me.GroupBoxApplicationDate.Controls.Add(Me.DateLookupApplicationDate)
        Me.GroupBoxApplicationDate.Location = New System.Drawing.Point(101, 154)
        Me.GroupBoxApplicationDate.Name = "GroupBoxApplicationDate"
        Me.GroupBoxApplicationDate.Size = New System.Drawing.Size(233, 48)
        Me.GroupBoxApplicationDate.TabIndex = 11
        Me.GroupBoxApplicationDate.TabStop = False
        Me.GroupBoxApplicationDate.Text = "Date Business Written"
        '
        'DateLookupApplicationDate
        '
        Me.DateLookupApplicationDate.BackColor = System.Drawing.Color.Transparent
        Me.DateLookupApplicationDate.DateString = ""
        Me.DateLookupApplicationDate.DisplayTime = False
        Me.DateLookupApplicationDate.DontAllowFutureDates = False
        Me.DateLookupApplicationDate.FutureDate = False
        Me.DateLookupApplicationDate.Location = New System.Drawing.Point(6, 19)
        Me.DateLookupApplicationDate.Name = "DateLookupApplicationDate"
        Me.DateLookupApplicationDate.NotMoreThan12MonthsAgo = False
        Me.DateLookupApplicationDate.Size = New System.Drawing.Size(190, 24)
        Me.DateLookupApplicationDate.TabIndex = 3
        '
        'eNBSClientsNameAndDOB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxApplicationDate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1App2)
        Me.Controls.Add(Me.GroupBoxApp1)
        Me.Name = "eNBSClientsNameAndDOB"
        Me.Size = New System.Drawing.Size(560, 207)
        Me.GroupBoxApp1.ResumeLayout(False)
        Me.GroupBoxApp1.PerformLayout()
        Me.GroupBox1App2.ResumeLayout(False)
        Me.GroupBox1App2.PerformLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBoxApplicationDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents GroupBoxApp1 As System.Windows.Forms.GroupBox
    Private WithEvents LabelSurname As System.Windows.Forms.Label
    Private WithEvents LabelName As System.Windows.Forms.Label
    Private WithEvents LabelTitle As System.Windows.Forms.Label
    Private WithEvents GroupBox1App2 As System.Windows.Forms.GroupBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents LabelDob1 As System.Windows.Forms.Label
    Private WithEvents LabelDOB2 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents ComboBoxApplicant As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxTitle1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxSurname1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxName1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSurname2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxName2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxTitle2 As System.Windows.Forms.ComboBox
    Friend WithEvents DateLookup1 As crm.DateLookup
    Friend WithEvents DateLookup2 As crm.DateLookup
    Friend WithEvents GroupBoxApplicationDate As System.Windows.Forms.GroupBox
    Public WithEvents DateLookupApplicationDate As crm.DateLookup

End Class
