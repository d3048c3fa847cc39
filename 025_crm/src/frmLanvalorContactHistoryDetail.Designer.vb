<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanvalorContactHistoryDetail
    Inherits System.Windows.Forms.Form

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
        MeetingOutcomeDetail = New ViewLanvalorMeetingOutcomeDetail
        ContactHistoryDetail = New ViewLanvalorContactHistoryDetail
        EditStrip = New ViewEditStrip
        SuspendLayout()
        ' 
        ' MeetingOutcomeDetail
        ' 
        MeetingOutcomeDetail.Data = Nothing
        MeetingOutcomeDetail.EditMode = True
        MeetingOutcomeDetail.Location = New Point(5, 124)
        MeetingOutcomeDetail.MeetingOutcome = ContactHistoryMeetingOutcome.None
        MeetingOutcomeDetail.Name = "MeetingOutcomeDetail"
        MeetingOutcomeDetail.NextMeetingDateString = ""
        MeetingOutcomeDetail.NextMeetingTimeString = ""
        MeetingOutcomeDetail.Size = New Size(595, 284)
        MeetingOutcomeDetail.TabIndex = 1
        ' 
        ' ContactHistoryDetail
        ' 
        ContactHistoryDetail.Data = Nothing
        ContactHistoryDetail.EditMode = True
        ContactHistoryDetail.Location = New Point(5, 3)
        ContactHistoryDetail.MeetingOutome = ContactHistoryMeetingOutcome.None
        ContactHistoryDetail.Name = "ContactHistoryDetail"
        ContactHistoryDetail.NextMeetingDateString = ""
        ContactHistoryDetail.NextMeetingTimeString = ""
        ContactHistoryDetail.Size = New Size(724, 113)
        ContactHistoryDetail.TabIndex = 0
        ' 
        ' EditStrip
        ' 
        EditStrip.CancelEnabled = True
        EditStrip.DeleteEnabled = False
        EditStrip.EditEnabled = False
        EditStrip.EditMode = True
        EditStrip.Location = New Point(454, 385)
        EditStrip.Name = "EditStrip"
        EditStrip.NewEnabled = False
        EditStrip.SaveEnabled = False
        EditStrip.Size = New Size(275, 23)
        EditStrip.TabIndex = 2
        ' 
        ' frmLanvalorContactHistoryDetail
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(741, 420)
        Controls.Add(MeetingOutcomeDetail)
        Controls.Add(ContactHistoryDetail)
        Controls.Add(EditStrip)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmLanvalorContactHistoryDetail"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Contact History Detail"
        ResumeLayout(False)
    End Sub
    Friend WithEvents EditStrip As ViewEditStrip
    Friend WithEvents MeetingOutcomeDetail As ViewLanvalorMeetingOutcomeDetail
    Friend WithEvents ContactHistoryDetail As ViewLanvalorContactHistoryDetail
End Class
