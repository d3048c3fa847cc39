<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvisorTCDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ETypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EventDate As crm.DateLookup
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCPDhours As System.Windows.Forms.TextBox


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ETypeList = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.EventDate = New crm.DateLookup
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCPDhours = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Event Type"
        '
        'ETypeList
        '
        Me.ETypeList.Items.AddRange(New Object() {"(Free text) Any other training/development events ", "1:1 meetings with supervisor", "Any development/project work handled by the adviser", "Compliance audit", "Compliance audit follow up", "Details of discussions regarding any complaints", "E-learning courses", "Formal internal or external courses/seminars/conferences attended", "Post sale review with client", "Qualifications studied for/earned", "Regular company/team sales meeting", "Sales appointments accompanied by supervisor"})
        Me.ETypeList.Location = New System.Drawing.Point(80, 16)
        Me.ETypeList.MaxDropDownItems = 16
        Me.ETypeList.MaxLength = 50
        Me.ETypeList.Name = "ETypeList"
        Me.ETypeList.Size = New System.Drawing.Size(368, 21)
        Me.ETypeList.Sorted = True
        Me.ETypeList.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date"
        '
        'EventDate
        '
        Me.EventDate.DateString = ""
        Me.EventDate.DontAllowFutureDates = False
        Me.EventDate.FutureDate = False
        Me.EventDate.Location = New System.Drawing.Point(80, 56)
        Me.EventDate.Name = "EventDate"
        Me.EventDate.Size = New System.Drawing.Size(144, 24)
        Me.EventDate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(80, 96)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(368, 64)
        Me.txtNotes.TabIndex = 5
        Me.txtNotes.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.Location = New System.Drawing.Point(352, 184)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 24)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "Save"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "CPD Hours"
        '
        'txtCPDhours
        '
        Me.txtCPDhours.Location = New System.Drawing.Point(80, 166)
        Me.txtCPDhours.MaxLength = 4
        Me.txtCPDhours.Name = "txtCPDhours"
        Me.txtCPDhours.Size = New System.Drawing.Size(123, 20)
        Me.txtCPDhours.TabIndex = 6
        Me.txtCPDhours.Text = ""
        '
        'AdvisorTCDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 215)
        Me.Controls.Add(Me.txtCPDhours)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.EventDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ETypeList)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdvisorTCDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Training &  Competence Record"
        Me.ResumeLayout(False)

    End Sub

End Class
