Option Explicit On
Option Strict On

Partial Class InvestmentDetail
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TabMain As System.Windows.Forms.TabPage
    Friend WithEvents InvSum As crm.ProductSummary
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabFunds As System.Windows.Forms.TabPage
    Friend WithEvents ClientFunds As crm.ClientFunds

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Tab = New System.Windows.Forms.TabControl
        Me.TabMain = New System.Windows.Forms.TabPage
        Me.InvSum = New crm.ProductSummary
        Me.TabFunds = New System.Windows.Forms.TabPage
        Me.ClientFunds = New crm.ClientFunds
        Me.Tab.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.TabFunds.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.TabMain)
        Me.Tab.Controls.Add(Me.TabFunds)
        Me.Tab.Location = New System.Drawing.Point(8, 8)
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(680, 328)
        Me.Tab.TabIndex = 2
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.InvSum)
        Me.TabMain.Location = New System.Drawing.Point(4, 22)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.Size = New System.Drawing.Size(672, 302)
        Me.TabMain.TabIndex = 0
        Me.TabMain.Text = "Main Details"
        '
        'InvSum
        '
        Me.InvSum.CountryAdviseGivenInVisible = False
        Me.InvSum.Location = New System.Drawing.Point(0, 8)
        Me.InvSum.Name = "InvSum"
        Me.InvSum.Size = New System.Drawing.Size(672, 296)
        Me.InvSum.TabIndex = 2
        '
        'TabFunds
        '
        Me.TabFunds.Controls.Add(Me.ClientFunds)
        Me.TabFunds.Location = New System.Drawing.Point(4, 22)
        Me.TabFunds.Name = "TabFunds"
        Me.TabFunds.Size = New System.Drawing.Size(672, 302)
        Me.TabFunds.TabIndex = 1
        Me.TabFunds.Text = "Funds"
        '
        'ClientFunds
        '
        Me.ClientFunds.Location = New System.Drawing.Point(16, 8)
        Me.ClientFunds.Name = "ClientFunds"
        Me.ClientFunds.Size = New System.Drawing.Size(648, 272)
        Me.ClientFunds.TabIndex = 0
        '
        'InvestmentDetail
        '
        Me.Controls.Add(Me.Tab)
        Me.Name = "InvestmentDetail"
        Me.Size = New System.Drawing.Size(696, 352)
        Me.Tab.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.TabFunds.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
