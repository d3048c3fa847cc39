<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewConfigurableList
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
        Me.components = New System.ComponentModel.Container()
        Me.cbo = New System.Windows.Forms.ComboBox()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds = New crmDBA.UserData()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbo
        '
        Me.cbo.DataSource = Me.bs
        Me.cbo.DisplayMember = "ItemValue"
        Me.cbo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo.FormattingEnabled = True
        Me.cbo.Location = New System.Drawing.Point(0, 0)
        Me.cbo.Name = "cbo"
        Me.cbo.Size = New System.Drawing.Size(309, 21)
        Me.cbo.TabIndex = 0
        Me.cbo.ValueMember = "GroupName"
        '
        'bs
        '
        Me.bs.DataMember = "Lists"
        Me.bs.DataSource = Me.ds
        '
        'ds
        '
        Me.ds.DataSetName = "UserData"
        Me.ds.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ViewConfigurableList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbo)
        Me.Name = "ViewConfigurableList"
        Me.Size = New System.Drawing.Size(309, 21)
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents ds As crmDBA.UserData
    Private WithEvents cbo As System.Windows.Forms.ComboBox
End Class
