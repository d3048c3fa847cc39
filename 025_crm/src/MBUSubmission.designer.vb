<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MBUSubmission
    Inherits BaseScreen

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ClientSummary1 As ClientSummary
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FactFindCheckResult As System.Windows.Forms.Label
    Friend WithEvents ShortFactFindCheckResult As System.Windows.Forms.Label
    Friend WithEvents IDDCheckResult As System.Windows.Forms.Label
    Friend WithEvents RWLCheckResult As System.Windows.Forms.Label
    Friend WithEvents FactFindCheckErrorMsg As System.Windows.Forms.Label
    Friend WithEvents ShortFactFindCheckErrorMsg As System.Windows.Forms.Label
    Friend WithEvents IDDCheckErrorMsg As System.Windows.Forms.Label
    Friend WithEvents RWLCheckErrorMsg As System.Windows.Forms.Label
    Friend WithEvents MBUCheckResultMsg As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ContactHistoryCheckResult As System.Windows.Forms.Label
    Friend WithEvents ContactHistoryCheckErrorMsg As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SubmitCase = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.RWLCheckErrorMsg = New System.Windows.Forms.Label
        Me.RWLCheckResult = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.IDDCheckResult = New System.Windows.Forms.Label
        Me.IDDCheckErrorMsg = New System.Windows.Forms.Label
        Me.ShortFactFindCheckErrorMsg = New System.Windows.Forms.Label
        Me.ShortFactFindCheckResult = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.FactFindCheckResult = New System.Windows.Forms.Label
        Me.FactFindCheckErrorMsg = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ContactHistoryCheckResult = New System.Windows.Forms.Label
        Me.ContactHistoryCheckErrorMsg = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ClientSummary1 = New crm.ClientSummary
        Me.MBUCheckResultMsg = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SubmitCase
        '
        Me.SubmitCase.Location = New System.Drawing.Point(510, 503)
        Me.SubmitCase.Name = "SubmitCase"
        Me.SubmitCase.Size = New System.Drawing.Size(163, 23)
        Me.SubmitCase.TabIndex = 0
        Me.SubmitCase.Text = "Submit To MUMS/MBU"
        Me.SubmitCase.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.RWLCheckErrorMsg, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.RWLCheckResult, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.IDDCheckResult, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.IDDCheckErrorMsg, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ShortFactFindCheckErrorMsg, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ShortFactFindCheckResult, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FactFindCheckResult, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FactFindCheckErrorMsg, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ContactHistoryCheckResult, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ContactHistoryCheckErrorMsg, 2, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(22, 113)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(651, 358)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'RWLCheckErrorMsg
        '
        Me.RWLCheckErrorMsg.AutoSize = True
        Me.RWLCheckErrorMsg.Location = New System.Drawing.Point(297, 214)
        Me.RWLCheckErrorMsg.Name = "RWLCheckErrorMsg"
        Me.RWLCheckErrorMsg.Size = New System.Drawing.Size(340, 26)
        Me.RWLCheckErrorMsg.TabIndex = 11
        Me.RWLCheckErrorMsg.Text = "Please ensure you have provided a Reasons Why Letter to your client before you sub" & _
            "mit the case."
        Me.RWLCheckErrorMsg.Visible = False
        '
        'RWLCheckResult
        '
        Me.RWLCheckResult.AutoSize = True
        Me.RWLCheckResult.Location = New System.Drawing.Point(199, 214)
        Me.RWLCheckResult.Name = "RWLCheckResult"
        Me.RWLCheckResult.Size = New System.Drawing.Size(42, 13)
        Me.RWLCheckResult.TabIndex = 7
        Me.RWLCheckResult.Text = "Passed"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(154, 26)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Reasons Why Letter has been created."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 26)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Initial Disclosure Document (IDD) has been created."
        '
        'IDDCheckResult
        '
        Me.IDDCheckResult.AutoSize = True
        Me.IDDCheckResult.Location = New System.Drawing.Point(199, 143)
        Me.IDDCheckResult.Name = "IDDCheckResult"
        Me.IDDCheckResult.Size = New System.Drawing.Size(42, 13)
        Me.IDDCheckResult.TabIndex = 6
        Me.IDDCheckResult.Text = "Passed"
        '
        'IDDCheckErrorMsg
        '
        Me.IDDCheckErrorMsg.AutoSize = True
        Me.IDDCheckErrorMsg.Location = New System.Drawing.Point(297, 143)
        Me.IDDCheckErrorMsg.Name = "IDDCheckErrorMsg"
        Me.IDDCheckErrorMsg.Size = New System.Drawing.Size(321, 26)
        Me.IDDCheckErrorMsg.TabIndex = 10
        Me.IDDCheckErrorMsg.Text = "Please ensure you have provided an IDD to your client before you submit the case." & _
            ""
        Me.IDDCheckErrorMsg.Visible = False
        '
        'ShortFactFindCheckErrorMsg
        '
        Me.ShortFactFindCheckErrorMsg.AutoSize = True
        Me.ShortFactFindCheckErrorMsg.Location = New System.Drawing.Point(297, 72)
        Me.ShortFactFindCheckErrorMsg.Name = "ShortFactFindCheckErrorMsg"
        Me.ShortFactFindCheckErrorMsg.Size = New System.Drawing.Size(345, 39)
        Me.ShortFactFindCheckErrorMsg.TabIndex = 9
        Me.ShortFactFindCheckErrorMsg.Text = "You can only submit a case to MUMS/MBU when you have a fully completed sign up wit" & _
            "h property. You cannot submit a SUNP or PAM to the MBU."
        Me.ShortFactFindCheckErrorMsg.Visible = False
        '
        'ShortFactFindCheckResult
        '
        Me.ShortFactFindCheckResult.AutoSize = True
        Me.ShortFactFindCheckResult.Location = New System.Drawing.Point(199, 72)
        Me.ShortFactFindCheckResult.Name = "ShortFactFindCheckResult"
        Me.ShortFactFindCheckResult.Size = New System.Drawing.Size(42, 13)
        Me.ShortFactFindCheckResult.TabIndex = 5
        Me.ShortFactFindCheckResult.Text = "Passed"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 26)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Full Fact Find or Protection Only Fact Find has been completed."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Fact Find has been fully completed."
        '
        'FactFindCheckResult
        '
        Me.FactFindCheckResult.AutoSize = True
        Me.FactFindCheckResult.Location = New System.Drawing.Point(199, 1)
        Me.FactFindCheckResult.Name = "FactFindCheckResult"
        Me.FactFindCheckResult.Size = New System.Drawing.Size(42, 13)
        Me.FactFindCheckResult.TabIndex = 4
        Me.FactFindCheckResult.Text = "Passed"
        '
        'FactFindCheckErrorMsg
        '
        Me.FactFindCheckErrorMsg.AutoSize = True
        Me.FactFindCheckErrorMsg.Location = New System.Drawing.Point(297, 1)
        Me.FactFindCheckErrorMsg.Name = "FactFindCheckErrorMsg"
        Me.FactFindCheckErrorMsg.Size = New System.Drawing.Size(337, 52)
        Me.FactFindCheckErrorMsg.TabIndex = 8
        Me.FactFindCheckErrorMsg.Text = "Please complete the Fact Find before submission." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The tabs marked with a red cross cont" & _
            "ain missing information required before this case can be submitted."
        Me.FactFindCheckErrorMsg.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 285)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "A meeting outcome of Sign-Up exists."
        '
        'ContactHistoryCheckResult
        '
        Me.ContactHistoryCheckResult.AutoSize = True
        Me.ContactHistoryCheckResult.Location = New System.Drawing.Point(199, 285)
        Me.ContactHistoryCheckResult.Name = "ContactHistoryCheckResult"
        Me.ContactHistoryCheckResult.Size = New System.Drawing.Size(42, 13)
        Me.ContactHistoryCheckResult.TabIndex = 13
        Me.ContactHistoryCheckResult.Text = "Passed"
        '
        'ContactHistoryCheckErrorMsg
        '
        Me.ContactHistoryCheckErrorMsg.AutoSize = True
        Me.ContactHistoryCheckErrorMsg.Location = New System.Drawing.Point(297, 285)
        Me.ContactHistoryCheckErrorMsg.Name = "ContactHistoryCheckErrorMsg"
        Me.ContactHistoryCheckErrorMsg.Size = New System.Drawing.Size(350, 26)
        Me.ContactHistoryCheckErrorMsg.TabIndex = 14
        Me.ContactHistoryCheckErrorMsg.Text = "Please ensure you have recorded a Contact History of ""Sign Up"" for this case."
        Me.ContactHistoryCheckErrorMsg.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "MBU Submission Check List"
        '
        'ClientSummary1
        '
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(778, 64)
        Me.ClientSummary1.TabIndex = 4
        '
        'MBUCheckResultMsg
        '
        Me.MBUCheckResultMsg.AutoSize = True
        Me.MBUCheckResultMsg.Location = New System.Drawing.Point(19, 508)
        Me.MBUCheckResultMsg.Name = "MBUCheckResultMsg"
        Me.MBUCheckResultMsg.Size = New System.Drawing.Size(369, 13)
        Me.MBUCheckResultMsg.TabIndex = 5
        Me.MBUCheckResultMsg.Text = "The case is now ready to submit to the MBU, please click submit when ready"
        '
        'MBUSubmission
        '
        Me.Controls.Add(Me.SubmitCase)
        Me.Controls.Add(Me.MBUCheckResultMsg)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "MBUSubmission"
        Me.Size = New System.Drawing.Size(778, 610)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SubmitCase As System.Windows.Forms.Button

End Class
