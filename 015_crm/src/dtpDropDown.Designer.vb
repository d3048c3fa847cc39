<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dtpDropDown
    Inherits System.Windows.Forms.DateTimePicker

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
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

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()

        Me.Name = "dtpDropDown"
        Me.Size = New System.Drawing.Size(325, 150)

        Me.ResumeLayout(False)

    End Sub

End Class
