Partial Class BisSource
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PanelBis As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents cboSource As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodeRef As System.Windows.Forms.Label
    Private WithEvents cboBisCode As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lstCodeRef As System.Windows.Forms.CheckedListBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PanelBis = New System.Windows.Forms.Panel
        Me.lstCodeRef = New System.Windows.Forms.CheckedListBox
        Me.cboBisCode = New System.Windows.Forms.ComboBox
        Me.lblCodeRef = New System.Windows.Forms.Label
        Me.cboSource = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.PanelBis.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBis
        '
        Me.PanelBis.Controls.Add(Me.lstCodeRef)
        Me.PanelBis.Controls.Add(Me.cboBisCode)
        Me.PanelBis.Controls.Add(Me.lblCodeRef)
        Me.PanelBis.Location = New System.Drawing.Point(328, 0)
        Me.PanelBis.Name = "PanelBis"
        Me.PanelBis.Size = New System.Drawing.Size(432, 104)
        Me.PanelBis.TabIndex = 38
        Me.PanelBis.Visible = False
        '
        'lstCodeRef
        '
        Me.lstCodeRef.CheckOnClick = True
        Me.lstCodeRef.Location = New System.Drawing.Point(0, 32)
        Me.lstCodeRef.MultiColumn = True
        Me.lstCodeRef.Name = "lstCodeRef"
        Me.lstCodeRef.Size = New System.Drawing.Size(424, 64)
        Me.lstCodeRef.TabIndex = 36
        '
        'cboBisCode
        '
        Me.cboBisCode.Location = New System.Drawing.Point(94, 0)
        Me.cboBisCode.MaxDropDownItems = 10
        Me.cboBisCode.MaxLength = 30
        Me.cboBisCode.Name = "cboBisCode"
        Me.cboBisCode.Size = New System.Drawing.Size(152, 21)
        Me.cboBisCode.TabIndex = 34
        '
        'lblCodeRef
        '
        Me.lblCodeRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeRef.Location = New System.Drawing.Point(0, 2)
        Me.lblCodeRef.Name = "lblCodeRef"
        Me.lblCodeRef.Size = New System.Drawing.Size(88, 27)
        Me.lblCodeRef.TabIndex = 35
        Me.lblCodeRef.Text = "Code/Ref"
        Me.lblCodeRef.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.Items.AddRange(New Object() {"Advertising", "Branch referral", "Client referral", "CRM", "Existing client", "Internal referral", "Introducer", "Mailshot", "Privilege Club", "Prospected by Adviser", "Purchased Lead", "Telemarketing", "Web Site"})
        Me.cboSource.Location = New System.Drawing.Point(128, 0)
        Me.cboSource.MaxDropDownItems = 15
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(176, 21)
        Me.cboSource.TabIndex = 36
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 16)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Business source"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'BisSource
        '
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PanelBis)
        Me.Name = "BisSource"
        Me.Size = New System.Drawing.Size(768, 112)
        Me.PanelBis.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
