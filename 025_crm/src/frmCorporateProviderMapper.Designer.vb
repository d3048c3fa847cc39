<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorporateProviderMapper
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCorporateProviderMapper))
        Me.EditStrip = New crm.ViewEditStrip
        Me.SSProviderDetail = New crm.ViewSourcingSystemProviderDetailEdit
        Me.CorporateProviderList = New crm.ViewCorporateProviderDetailList
        Me.lblLine = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'EditStrip
        '
        Me.EditStrip.CancelEnabled = True
        Me.EditStrip.DeleteEnabled = False
        Me.EditStrip.DeleteVisible = False
        Me.EditStrip.EditEnabled = False
        Me.EditStrip.EditMode = True
        Me.EditStrip.EditVisible = False
        Me.EditStrip.Location = New System.Drawing.Point(-153, 324)
        Me.EditStrip.Name = "EditStrip"
        Me.EditStrip.NewEnabled = False
        Me.EditStrip.NewVisible = False
        Me.EditStrip.SaveCancelVisible = True
        Me.EditStrip.SaveEnabled = False
        Me.EditStrip.Size = New System.Drawing.Size(275, 23)
        Me.EditStrip.TabIndex = 2
        '
        'SSProviderDetail
        '
        Me.SSProviderDetail.EditMode = True
        Me.SSProviderDetail.Location = New System.Drawing.Point(12, 228)
        Me.SSProviderDetail.Name = "SSProviderDetail"
        Me.SSProviderDetail.Size = New System.Drawing.Size(340, 109)
        Me.SSProviderDetail.TabIndex = 1
        '
        'CorporateProviderList
        '
        Me.CorporateProviderList.Filter = ""
        Me.CorporateProviderList.Location = New System.Drawing.Point(12, 12)
        Me.CorporateProviderList.Name = "CorporateProviderList"
        Me.CorporateProviderList.SelectedRow = Nothing
        Me.CorporateProviderList.Size = New System.Drawing.Size(340, 180)
        Me.CorporateProviderList.TabIndex = 0
        '
        'lblLine
        '
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine.Location = New System.Drawing.Point(12, 212)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(329, 1)
        Me.lblLine.TabIndex = 3
        '
        'frmCorporateProviderMapper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(353, 358)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.EditStrip)
        Me.Controls.Add(Me.SSProviderDetail)
        Me.Controls.Add(Me.CorporateProviderList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorporateProviderMapper"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mapping"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CorporateProviderList As crm.ViewCorporateProviderDetailList
    Friend WithEvents SSProviderDetail As crm.ViewSourcingSystemProviderDetailEdit
    Friend WithEvents EditStrip As crm.ViewEditStrip
    Friend WithEvents lblLine As System.Windows.Forms.Label
End Class
