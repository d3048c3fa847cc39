Partial Class ReassignWork
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblItemCount As System.Windows.Forms.Label
    Friend WithEvents ItemsToReassign As System.Windows.Forms.ListBox
    Friend WithEvents chkAllItems As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboItemType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboFromUser = New System.Windows.Forms.ComboBox
        Me.cboToUser = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblItemCount = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.ItemsToReassign = New System.Windows.Forms.ListBox
        Me.chkAllItems = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "What is to be reassigned"
        '
        'cboItemType
        '
        Me.cboItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemType.Items.AddRange(New Object() {"Clients", "Products", "Tasks"})
        Me.cboItemType.Location = New System.Drawing.Point(134, 9)
        Me.cboItemType.Name = "cboItemType"
        Me.cboItemType.Size = New System.Drawing.Size(158, 21)
        Me.cboItemType.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Assign from user"
        '
        'cboFromUser
        '
        Me.cboFromUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromUser.Location = New System.Drawing.Point(134, 33)
        Me.cboFromUser.Name = "cboFromUser"
        Me.cboFromUser.Size = New System.Drawing.Size(158, 21)
        Me.cboFromUser.TabIndex = 1
        '
        'cboToUser
        '
        Me.cboToUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToUser.Location = New System.Drawing.Point(134, 57)
        Me.cboToUser.Name = "cboToUser"
        Me.cboToUser.Size = New System.Drawing.Size(158, 21)
        Me.cboToUser.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Assign to user"
        '
        'lblItemCount
        '
        Me.lblItemCount.Location = New System.Drawing.Point(285, 270)
        Me.lblItemCount.Name = "lblItemCount"
        Me.lblItemCount.Size = New System.Drawing.Size(197, 14)
        Me.lblItemCount.TabIndex = 8
        Me.lblItemCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(244, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(134, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 24)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(7, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Items.AddRange(New Object() {"Open Only", "All"})
        Me.cboStatus.Location = New System.Drawing.Point(134, 81)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(158, 21)
        Me.cboStatus.TabIndex = 3
        '
        'ItemsToReassign
        '
        Me.ItemsToReassign.FormattingEnabled = True
        Me.ItemsToReassign.HorizontalScrollbar = True
        Me.ItemsToReassign.Location = New System.Drawing.Point(134, 107)
        Me.ItemsToReassign.Name = "ItemsToReassign"
        Me.ItemsToReassign.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ItemsToReassign.Size = New System.Drawing.Size(348, 160)
        Me.ItemsToReassign.TabIndex = 4
        '
        'chkAllItems
        '
        Me.chkAllItems.AutoSize = True
        Me.chkAllItems.Location = New System.Drawing.Point(134, 273)
        Me.chkAllItems.Name = "chkAllItems"
        Me.chkAllItems.Size = New System.Drawing.Size(65, 17)
        Me.chkAllItems.TabIndex = 5
        Me.chkAllItems.Text = "All Items"
        Me.chkAllItems.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Items"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(302, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(180, 91)
        Me.Panel1.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Selecting Products will also reassign any linked Tasks"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(1, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 42)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Note: Selecting Clients will also reassign any linked Products and Tasks"
        '
        'ReassignWork
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(490, 327)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkAllItems)
        Me.Controls.Add(Me.ItemsToReassign)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblItemCount)
        Me.Controls.Add(Me.cboToUser)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboFromUser)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboItemType)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReassignWork"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reassign Work"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboFromUser As System.Windows.Forms.ComboBox
    Friend WithEvents cboToUser As System.Windows.Forms.ComboBox

End Class
