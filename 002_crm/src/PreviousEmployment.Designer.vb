<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviousEmployment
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
        Me.components = New System.ComponentModel.Container
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMorePreEmp1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtMorePrevOcc1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMorePreEmp2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMorePrevOcc2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtMorePreEmp3 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtMorePrevOcc3 = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.dteMorePrevEmpStart3 = New crm.DateLookup
        Me.dteMorePrevEmpLeft3 = New crm.DateLookup
        Me.dteMorePrevEmpStart2 = New crm.DateLookup
        Me.dteMorePrevEmpLeft2 = New crm.DateLookup
        Me.dteMorePrevEmpStart1 = New crm.DateLookup
        Me.dteMorePrevEmpLeft1 = New crm.DateLookup
        Me.MandatoryExtender1 = New crm.MandatoryExtender(Me.components)
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(135, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Started"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Time in employment"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Previous employer"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(7, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 16)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Previous occupation"
        '
        'txtMorePreEmp1
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtMorePreEmp1, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtMorePreEmp1, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.txtMorePreEmp1, Me)
        Me.txtMorePreEmp1.Location = New System.Drawing.Point(117, 35)
        Me.MandatoryExtender1.SetMandatory(Me.txtMorePreEmp1, True)
        Me.txtMorePreEmp1.MaxLength = 50
        Me.txtMorePreEmp1.Name = "txtMorePreEmp1"
        Me.txtMorePreEmp1.Size = New System.Drawing.Size(200, 20)
        Me.txtMorePreEmp1.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(135, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 16)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Left"
        '
        'txtMorePrevOcc1
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtMorePrevOcc1, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtMorePrevOcc1, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.txtMorePrevOcc1, Me)
        Me.txtMorePrevOcc1.Location = New System.Drawing.Point(117, 12)
        Me.MandatoryExtender1.SetMandatory(Me.txtMorePrevOcc1, True)
        Me.txtMorePrevOcc1.MaxLength = 50
        Me.txtMorePrevOcc1.Name = "txtMorePrevOcc1"
        Me.txtMorePrevOcc1.Size = New System.Drawing.Size(200, 20)
        Me.txtMorePrevOcc1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 1)
        Me.Label1.TabIndex = 138
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(320, 1)
        Me.Label2.TabIndex = 148
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(135, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 146
        Me.Label3.Text = "Started"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 145
        Me.Label4.Text = "Time in employment"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "Previous employer"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 143
        Me.Label6.Text = "Previous occupation"
        '
        'txtMorePreEmp2
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtMorePreEmp2, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtMorePreEmp2, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.txtMorePreEmp2, Me)
        Me.txtMorePreEmp2.Location = New System.Drawing.Point(117, 154)
        Me.MandatoryExtender1.SetMandatory(Me.txtMorePreEmp2, True)
        Me.txtMorePreEmp2.MaxLength = 50
        Me.txtMorePreEmp2.Name = "txtMorePreEmp2"
        Me.txtMorePreEmp2.Size = New System.Drawing.Size(200, 20)
        Me.txtMorePreEmp2.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(135, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 147
        Me.Label7.Text = "Left"
        '
        'txtMorePrevOcc2
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtMorePrevOcc2, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtMorePrevOcc2, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.txtMorePrevOcc2, Me)
        Me.txtMorePrevOcc2.Location = New System.Drawing.Point(117, 131)
        Me.MandatoryExtender1.SetMandatory(Me.txtMorePrevOcc2, True)
        Me.txtMorePrevOcc2.MaxLength = 50
        Me.txtMorePrevOcc2.Name = "txtMorePrevOcc2"
        Me.txtMorePrevOcc2.Size = New System.Drawing.Size(200, 20)
        Me.txtMorePrevOcc2.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(135, 300)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 156
        Me.Label12.Text = "Started"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 300)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 16)
        Me.Label13.TabIndex = 155
        Me.Label13.Text = "Time in employment"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(7, 277)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.Label16.TabIndex = 154
        Me.Label16.Text = "Previous employer"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(7, 253)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 16)
        Me.Label17.TabIndex = 153
        Me.Label17.Text = "Previous occupation"
        '
        'txtMorePreEmp3
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtMorePreEmp3, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtMorePreEmp3, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.txtMorePreEmp3, Me)
        Me.txtMorePreEmp3.Location = New System.Drawing.Point(117, 273)
        Me.MandatoryExtender1.SetMandatory(Me.txtMorePreEmp3, True)
        Me.txtMorePreEmp3.MaxLength = 50
        Me.txtMorePreEmp3.Name = "txtMorePreEmp3"
        Me.txtMorePreEmp3.Size = New System.Drawing.Size(200, 20)
        Me.txtMorePreEmp3.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(135, 330)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 16)
        Me.Label18.TabIndex = 157
        Me.Label18.Text = "Left"
        '
        'txtMorePrevOcc3
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtMorePrevOcc3, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtMorePrevOcc3, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.txtMorePrevOcc3, Me)
        Me.txtMorePrevOcc3.Location = New System.Drawing.Point(117, 250)
        Me.MandatoryExtender1.SetMandatory(Me.txtMorePrevOcc3, True)
        Me.txtMorePrevOcc3.MaxLength = 50
        Me.txtMorePrevOcc3.Name = "txtMorePrevOcc3"
        Me.txtMorePrevOcc3.Size = New System.Drawing.Size(200, 20)
        Me.txtMorePrevOcc3.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(256, 369)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(175, 369)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 12
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'dteMorePrevEmpStart3
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.dteMorePrevEmpStart3, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.dteMorePrevEmpStart3, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.dteMorePrevEmpStart3, Me)
        Me.dteMorePrevEmpStart3.DateString = ""
        Me.dteMorePrevEmpStart3.DisplayTime = False
        Me.dteMorePrevEmpStart3.DontAllowFutureDates = True
        Me.dteMorePrevEmpStart3.FutureDate = False
        Me.dteMorePrevEmpStart3.Location = New System.Drawing.Point(181, 299)
        Me.MandatoryExtender1.SetMandatory(Me.dteMorePrevEmpStart3, True)
        Me.dteMorePrevEmpStart3.Name = "dteMorePrevEmpStart3"
        Me.dteMorePrevEmpStart3.Size = New System.Drawing.Size(136, 24)
        Me.dteMorePrevEmpStart3.TabIndex = 10
        '
        'dteMorePrevEmpLeft3
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.dteMorePrevEmpLeft3, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.dteMorePrevEmpLeft3, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.dteMorePrevEmpLeft3, Me)
        Me.dteMorePrevEmpLeft3.DateString = ""
        Me.dteMorePrevEmpLeft3.DisplayTime = False
        Me.dteMorePrevEmpLeft3.DontAllowFutureDates = True
        Me.dteMorePrevEmpLeft3.FutureDate = False
        Me.dteMorePrevEmpLeft3.Location = New System.Drawing.Point(181, 329)
        Me.MandatoryExtender1.SetMandatory(Me.dteMorePrevEmpLeft3, True)
        Me.dteMorePrevEmpLeft3.Name = "dteMorePrevEmpLeft3"
        Me.dteMorePrevEmpLeft3.Size = New System.Drawing.Size(136, 24)
        Me.dteMorePrevEmpLeft3.TabIndex = 11
        '
        'dteMorePrevEmpStart2
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.dteMorePrevEmpStart2, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.dteMorePrevEmpStart2, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.dteMorePrevEmpStart2, Me)
        Me.dteMorePrevEmpStart2.DateString = ""
        Me.dteMorePrevEmpStart2.DisplayTime = False
        Me.dteMorePrevEmpStart2.DontAllowFutureDates = True
        Me.dteMorePrevEmpStart2.FutureDate = False
        Me.dteMorePrevEmpStart2.Location = New System.Drawing.Point(181, 180)
        Me.MandatoryExtender1.SetMandatory(Me.dteMorePrevEmpStart2, True)
        Me.dteMorePrevEmpStart2.Name = "dteMorePrevEmpStart2"
        Me.dteMorePrevEmpStart2.Size = New System.Drawing.Size(136, 24)
        Me.dteMorePrevEmpStart2.TabIndex = 6
        '
        'dteMorePrevEmpLeft2
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.dteMorePrevEmpLeft2, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.dteMorePrevEmpLeft2, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.dteMorePrevEmpLeft2, Me)
        Me.dteMorePrevEmpLeft2.DateString = ""
        Me.dteMorePrevEmpLeft2.DisplayTime = False
        Me.dteMorePrevEmpLeft2.DontAllowFutureDates = True
        Me.dteMorePrevEmpLeft2.FutureDate = False
        Me.dteMorePrevEmpLeft2.Location = New System.Drawing.Point(181, 210)
        Me.MandatoryExtender1.SetMandatory(Me.dteMorePrevEmpLeft2, True)
        Me.dteMorePrevEmpLeft2.Name = "dteMorePrevEmpLeft2"
        Me.dteMorePrevEmpLeft2.Size = New System.Drawing.Size(136, 24)
        Me.dteMorePrevEmpLeft2.TabIndex = 7
        '
        'dteMorePrevEmpStart1
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.dteMorePrevEmpStart1, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.dteMorePrevEmpStart1, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.dteMorePrevEmpStart1, Me)
        Me.dteMorePrevEmpStart1.DateString = ""
        Me.dteMorePrevEmpStart1.DisplayTime = False
        Me.dteMorePrevEmpStart1.DontAllowFutureDates = True
        Me.dteMorePrevEmpStart1.FutureDate = False
        Me.dteMorePrevEmpStart1.Location = New System.Drawing.Point(181, 61)
        Me.MandatoryExtender1.SetMandatory(Me.dteMorePrevEmpStart1, True)
        Me.dteMorePrevEmpStart1.Name = "dteMorePrevEmpStart1"
        Me.dteMorePrevEmpStart1.Size = New System.Drawing.Size(136, 24)
        Me.dteMorePrevEmpStart1.TabIndex = 2
        '
        'dteMorePrevEmpLeft1
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.dteMorePrevEmpLeft1, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.dteMorePrevEmpLeft1, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.dteMorePrevEmpLeft1, Me)
        Me.dteMorePrevEmpLeft1.DateString = ""
        Me.dteMorePrevEmpLeft1.DisplayTime = False
        Me.dteMorePrevEmpLeft1.DontAllowFutureDates = True
        Me.dteMorePrevEmpLeft1.FutureDate = False
        Me.dteMorePrevEmpLeft1.Location = New System.Drawing.Point(181, 91)
        Me.MandatoryExtender1.SetMandatory(Me.dteMorePrevEmpLeft1, True)
        Me.dteMorePrevEmpLeft1.Name = "dteMorePrevEmpLeft1"
        Me.dteMorePrevEmpLeft1.Size = New System.Drawing.Size(136, 24)
        Me.dteMorePrevEmpLeft1.TabIndex = 3
        '
        'PreviousEmployment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 404)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.dteMorePrevEmpStart3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.dteMorePrevEmpLeft3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtMorePreEmp3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtMorePrevOcc3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteMorePrevEmpStart2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dteMorePrevEmpLeft2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtMorePreEmp2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtMorePrevOcc2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dteMorePrevEmpStart1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dteMorePrevEmpLeft1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtMorePreEmp1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtMorePrevOcc1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreviousEmployment"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "More Previous Employment"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dteMorePrevEmpStart1 As crm.DateLookup
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dteMorePrevEmpLeft1 As crm.DateLookup
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMorePreEmp1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtMorePrevOcc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteMorePrevEmpStart2 As crm.DateLookup
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dteMorePrevEmpLeft2 As crm.DateLookup
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMorePreEmp2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMorePrevOcc2 As System.Windows.Forms.TextBox
    Friend WithEvents dteMorePrevEmpStart3 As crm.DateLookup
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dteMorePrevEmpLeft3 As crm.DateLookup
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtMorePreEmp3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtMorePrevOcc3 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents MandatoryExtender1 As MandatoryExtender

End Class
