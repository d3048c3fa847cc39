<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIEPopup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIEPopup))
        Me.wbPopup = New AxSHDocVw.AxWebBrowser
        CType(Me.wbPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wbPopup
        '
        Me.wbPopup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbPopup.Enabled = True
        Me.wbPopup.Location = New System.Drawing.Point(0, 0)
        Me.wbPopup.OcxState = CType(resources.GetObject("wbPopup.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wbPopup.Size = New System.Drawing.Size(791, 536)
        Me.wbPopup.TabIndex = 0
        '
        'frmIEPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 536)
        Me.Controls.Add(Me.wbPopup)
        Me.Name = "frmIEPopup"
        Me.Text = "Popup"
        CType(Me.wbPopup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wbPopup As AxSHDocVw.AxWebBrowser
End Class
