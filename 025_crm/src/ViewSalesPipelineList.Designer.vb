<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSalesPipelineList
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
        Me.components = New System.ComponentModel.Container
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds = New crmDBA.ClientDataSet
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PipelineSalesResultsPanel = New System.Windows.Forms.Panel
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bs
        '
        Me.bs.DataMember = "SalesInfo"
        Me.bs.DataSource = Me.ds
        '
        'ds
        '
        Me.ds.DataSetName = "ClientData"
        Me.ds.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PipelineSalesResultsPanel
        '
        Me.PipelineSalesResultsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PipelineSalesResultsPanel.Location = New System.Drawing.Point(0, 0)
        Me.PipelineSalesResultsPanel.Name = "PipelineSalesResultsPanel"
        Me.PipelineSalesResultsPanel.Size = New System.Drawing.Size(816, 130)
        Me.PipelineSalesResultsPanel.TabIndex = 1
        '
        'ViewSalesPipelineList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PipelineSalesResultsPanel)
        Me.Name = "ViewSalesPipelineList"
        Me.Size = New System.Drawing.Size(816, 130)
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents ds As crmDBA.ClientDataSet
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PipelineSalesResultsPanel As System.Windows.Forms.Panel
    Private WithEvents CustomAdminPipelineSalesGridView As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.ICustomisableGrid = New GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomisableDataGridView

End Class
