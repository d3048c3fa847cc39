Partial Class AddressDetail
    Inherits System.Windows.Forms.UserControl

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelMovedIn As System.Windows.Forms.Label
    Friend WithEvents Addresses As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Address As PAFAddress
    Friend WithEvents DateMovedIn As crm.DateLookup

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LabelMovedIn = New System.Windows.Forms.Label()
        Me.Addresses = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateMovedIn = New crm.DateLookup()
        Me.Address = New crm.PAFAddress()
        Me.SuspendLayout()
        '
        'LabelMovedIn
        '
        Me.LabelMovedIn.Location = New System.Drawing.Point(10, 318)
        Me.LabelMovedIn.Name = "LabelMovedIn"
        Me.LabelMovedIn.Size = New System.Drawing.Size(80, 16)
        Me.LabelMovedIn.TabIndex = 3
        Me.LabelMovedIn.Text = "Date moved in:"
        '
        'Addresses
        '
        Me.Addresses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Addresses.FormattingEnabled = True
        Me.Addresses.Location = New System.Drawing.Point(14, 34)
        Me.Addresses.Name = "Addresses"
        Me.Addresses.Size = New System.Drawing.Size(260, 21)
        Me.Addresses.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Addresses:"
        '
        'DateMovedIn
        '
        Me.DateMovedIn.DateString = ""
        Me.DateMovedIn.DisplayTime = False
        Me.DateMovedIn.DontAllowFutureDates = False
        Me.DateMovedIn.FutureDate = False
        Me.DateMovedIn.Location = New System.Drawing.Point(96, 318)
        Me.DateMovedIn.Name = "DateMovedIn"
        Me.DateMovedIn.Size = New System.Drawing.Size(133, 20)
        Me.DateMovedIn.TabIndex = 4
        '
        'Address
        '
        Me.Address.Location = New System.Drawing.Point(0, 56)
        Me.Address.Name = "Address"
        Me.Address.PostCode = ""
        Me.Address.Size = New System.Drawing.Size(283, 259)
        Me.Address.TabIndex = 2
        '
        'AddressDetail
        '
        Me.Controls.Add(Me.DateMovedIn)
        Me.Controls.Add(Me.Address)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Addresses)
        Me.Controls.Add(Me.LabelMovedIn)
        Me.Name = "AddressDetail"
        Me.Size = New System.Drawing.Size(288, 348)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
