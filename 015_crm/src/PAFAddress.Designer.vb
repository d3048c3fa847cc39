<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PAFAddress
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
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.chkNonUK = New System.Windows.Forms.CheckBox
        Me.District = New System.Windows.Forms.TextBox
        Me.LbDistrict = New System.Windows.Forms.Label
        Me.Lbpostcode = New System.Windows.Forms.Label
        Me.LbCountry = New System.Windows.Forms.Label
        Me.LbTown = New System.Windows.Forms.Label
        Me.Lbstreet = New System.Windows.Forms.Label
        Me.LbHouseName = New System.Windows.Forms.Label
        Me.LbHouseNo = New System.Windows.Forms.Label
        Me.HouseName = New System.Windows.Forms.TextBox
        Me.HouseNumber = New System.Windows.Forms.TextBox
        Me.LbFlatNo = New System.Windows.Forms.Label
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.County = New System.Windows.Forms.TextBox
        Me.Town = New System.Windows.Forms.TextBox
        Me.Street = New System.Windows.Forms.TextBox
        Me.FlatNumber = New System.Windows.Forms.TextBox
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.chkNonUK)
        Me.GroupBox.Controls.Add(Me.District)
        Me.GroupBox.Controls.Add(Me.LbDistrict)
        Me.GroupBox.Controls.Add(Me.Lbpostcode)
        Me.GroupBox.Controls.Add(Me.LbCountry)
        Me.GroupBox.Controls.Add(Me.LbTown)
        Me.GroupBox.Controls.Add(Me.Lbstreet)
        Me.GroupBox.Controls.Add(Me.LbHouseName)
        Me.GroupBox.Controls.Add(Me.LbHouseNo)
        Me.GroupBox.Controls.Add(Me.HouseName)
        Me.GroupBox.Controls.Add(Me.HouseNumber)
        Me.GroupBox.Controls.Add(Me.LbFlatNo)
        Me.GroupBox.Controls.Add(Me.txtPostCode)
        Me.GroupBox.Controls.Add(Me.County)
        Me.GroupBox.Controls.Add(Me.Town)
        Me.GroupBox.Controls.Add(Me.Street)
        Me.GroupBox.Controls.Add(Me.FlatNumber)
        Me.GroupBox.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(267, 247)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Address"
        '
        'chkNonUK
        '
        Me.chkNonUK.AutoSize = True
        Me.chkNonUK.Location = New System.Drawing.Point(197, 209)
        Me.chkNonUK.Name = "chkNonUK"
        Me.chkNonUK.Size = New System.Drawing.Size(64, 17)
        Me.chkNonUK.TabIndex = 16
        Me.chkNonUK.Text = "Non UK"
        Me.chkNonUK.UseVisualStyleBackColor = True
        '
        'District
        '
        Me.District.Location = New System.Drawing.Point(92, 132)
        Me.District.MaxLength = 50
        Me.District.Name = "District"
        Me.District.Size = New System.Drawing.Size(169, 20)
        Me.District.TabIndex = 9
        '
        'LbDistrict
        '
        Me.LbDistrict.AutoSize = True
        Me.LbDistrict.Location = New System.Drawing.Point(6, 132)
        Me.LbDistrict.Name = "LbDistrict"
        Me.LbDistrict.Size = New System.Drawing.Size(39, 13)
        Me.LbDistrict.TabIndex = 8
        Me.LbDistrict.Text = "District"
        '
        'Lbpostcode
        '
        Me.Lbpostcode.AutoSize = True
        Me.Lbpostcode.Location = New System.Drawing.Point(7, 210)
        Me.Lbpostcode.Name = "Lbpostcode"
        Me.Lbpostcode.Size = New System.Drawing.Size(52, 13)
        Me.Lbpostcode.TabIndex = 14
        Me.Lbpostcode.Text = "Postcode"
        '
        'LbCountry
        '
        Me.LbCountry.AutoSize = True
        Me.LbCountry.Location = New System.Drawing.Point(7, 184)
        Me.LbCountry.Name = "LbCountry"
        Me.LbCountry.Size = New System.Drawing.Size(40, 13)
        Me.LbCountry.TabIndex = 12
        Me.LbCountry.Text = "County"
        '
        'LbTown
        '
        Me.LbTown.AutoSize = True
        Me.LbTown.Location = New System.Drawing.Point(7, 158)
        Me.LbTown.Name = "LbTown"
        Me.LbTown.Size = New System.Drawing.Size(34, 13)
        Me.LbTown.TabIndex = 10
        Me.LbTown.Text = "Town"
        '
        'Lbstreet
        '
        Me.Lbstreet.AutoSize = True
        Me.Lbstreet.Location = New System.Drawing.Point(7, 104)
        Me.Lbstreet.Name = "Lbstreet"
        Me.Lbstreet.Size = New System.Drawing.Size(35, 13)
        Me.Lbstreet.TabIndex = 6
        Me.Lbstreet.Text = "Street"
        '
        'LbHouseName
        '
        Me.LbHouseName.AutoSize = True
        Me.LbHouseName.Location = New System.Drawing.Point(7, 78)
        Me.LbHouseName.Name = "LbHouseName"
        Me.LbHouseName.Size = New System.Drawing.Size(69, 13)
        Me.LbHouseName.TabIndex = 4
        Me.LbHouseName.Text = "House Name"
        '
        'LbHouseNo
        '
        Me.LbHouseNo.AutoSize = True
        Me.LbHouseNo.Location = New System.Drawing.Point(7, 51)
        Me.LbHouseNo.Name = "LbHouseNo"
        Me.LbHouseNo.Size = New System.Drawing.Size(58, 13)
        Me.LbHouseNo.TabIndex = 2
        Me.LbHouseNo.Text = "House No."
        '
        'HouseName
        '
        Me.HouseName.Location = New System.Drawing.Point(92, 78)
        Me.HouseName.MaxLength = 50
        Me.HouseName.Name = "HouseName"
        Me.HouseName.Size = New System.Drawing.Size(169, 20)
        Me.HouseName.TabIndex = 5
        '
        'HouseNumber
        '
        Me.HouseNumber.Location = New System.Drawing.Point(92, 51)
        Me.HouseNumber.MaxLength = 6
        Me.HouseNumber.Name = "HouseNumber"
        Me.HouseNumber.Size = New System.Drawing.Size(50, 20)
        Me.HouseNumber.TabIndex = 3
        '
        'LbFlatNo
        '
        Me.LbFlatNo.AutoSize = True
        Me.LbFlatNo.Location = New System.Drawing.Point(7, 25)
        Me.LbFlatNo.Name = "LbFlatNo"
        Me.LbFlatNo.Size = New System.Drawing.Size(44, 13)
        Me.LbFlatNo.TabIndex = 0
        Me.LbFlatNo.Text = "Flat No."
        '
        'txtPostCode
        '
        Me.txtPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostCode.Location = New System.Drawing.Point(92, 210)
        Me.txtPostCode.MaxLength = 10
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(80, 20)
        Me.txtPostCode.TabIndex = 15
        '
        'County
        '
        Me.County.Location = New System.Drawing.Point(92, 184)
        Me.County.MaxLength = 50
        Me.County.Name = "County"
        Me.County.Size = New System.Drawing.Size(169, 20)
        Me.County.TabIndex = 13
        '
        'Town
        '
        Me.Town.Location = New System.Drawing.Point(92, 158)
        Me.Town.MaxLength = 50
        Me.Town.Name = "Town"
        Me.Town.Size = New System.Drawing.Size(169, 20)
        Me.Town.TabIndex = 11
        '
        'Street
        '
        Me.Street.Location = New System.Drawing.Point(92, 104)
        Me.Street.MaxLength = 50
        Me.Street.Name = "Street"
        Me.Street.Size = New System.Drawing.Size(169, 20)
        Me.Street.TabIndex = 7
        '
        'FlatNumber
        '
        Me.FlatNumber.Location = New System.Drawing.Point(92, 25)
        Me.FlatNumber.MaxLength = 6
        Me.FlatNumber.Name = "FlatNumber"
        Me.FlatNumber.Size = New System.Drawing.Size(50, 20)
        Me.FlatNumber.TabIndex = 1
        '
        'PAFAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox)
        Me.Name = "PAFAddress"
        Me.Size = New System.Drawing.Size(283, 263)
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents txtPostCode As System.Windows.Forms.TextBox
    Private WithEvents GroupBox As System.Windows.Forms.GroupBox
    Private WithEvents LbFlatNo As System.Windows.Forms.Label
    Private WithEvents Lbpostcode As System.Windows.Forms.Label
    Private WithEvents LbCountry As System.Windows.Forms.Label
    Private WithEvents LbTown As System.Windows.Forms.Label
    Private WithEvents Lbstreet As System.Windows.Forms.Label
    Private WithEvents LbHouseName As System.Windows.Forms.Label
    Private WithEvents LbHouseNo As System.Windows.Forms.Label
    Private WithEvents LbDistrict As System.Windows.Forms.Label
    Private WithEvents County As System.Windows.Forms.TextBox
    Private WithEvents Town As System.Windows.Forms.TextBox
    Private WithEvents Street As System.Windows.Forms.TextBox
    Private WithEvents FlatNumber As System.Windows.Forms.TextBox
    Private WithEvents HouseNumber As System.Windows.Forms.TextBox
    Private WithEvents HouseName As System.Windows.Forms.TextBox
    Private WithEvents District As System.Windows.Forms.TextBox
    Private WithEvents chkNonUK As System.Windows.Forms.CheckBox

End Class
