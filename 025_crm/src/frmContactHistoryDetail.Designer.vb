<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactHistoryDetail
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
        EditStrip = New ViewEditStrip
        ContactHistoryDetail = New ViewContactHistoryDetail
        SuspendLayout()
        ' 
        ' EditStrip
        ' 
        EditStrip.CancelEnabled = True
        EditStrip.EditEnabled = False
        EditStrip.EditMode = True
        EditStrip.EditText = "Edit"
        EditStrip.Location = New Point(404, 229)
        EditStrip.Name = "EditStrip"
        EditStrip.ReadOnly = False
        EditStrip.Size = New Size(275, 23)
        EditStrip.TabIndex = 1
        ' 
        ' ContactHistoryDetail
        ' 
        ContactHistoryDetail.Data = Nothing
        ContactHistoryDetail.EditMode = True
        ContactHistoryDetail.Location = New Point(12, 12)
        ContactHistoryDetail.Name = "ContactHistoryDetail"
        ContactHistoryDetail.Size = New Size(667, 205)
        ContactHistoryDetail.TabIndex = 0
        ' 
        ' frmContactHistoryDetail
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(692, 264)
        Controls.Add(EditStrip)
        Controls.Add(ContactHistoryDetail)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmContactHistoryDetail"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Contact History Detail"
        ResumeLayout(False)
    End Sub
    Friend WithEvents ContactHistoryDetail As ViewContactHistoryDetail
    Friend WithEvents EditStrip As ViewEditStrip
End Class
