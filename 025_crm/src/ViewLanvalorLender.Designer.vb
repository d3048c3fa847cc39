<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewLanvalorLender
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
        cbo = New ComboBox
        SuspendLayout()
        ' 
        ' cbo
        ' 
        cbo.Dock = DockStyle.Top
        cbo.DropDownStyle = ComboBoxStyle.DropDownList
        cbo.FormattingEnabled = True
        cbo.Location = New Point(0, 0)
        cbo.Name = "cbo"
        cbo.Size = New Size(250, 21)
        cbo.TabIndex = 1
        ' 
        ' ViewLanvalorLender
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(cbo)
        Name = "ViewLanvalorLender"
        Size = New Size(250, 33)
        ResumeLayout(False)
    End Sub

    Private WithEvents cbo As Windows.Forms.ComboBox
End Class
