<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewVexReportListFiltered
    Inherits System.Windows.Forms.UserControl

    'UserControl 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtlEnd = New crm.DateLookup()
        Me.dtlStart = New crm.DateLookup()
        Me.ViewVexReportList1 = New crm.ViewVexReportList()
        Me.SuspendLayout()
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(691, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "From"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "To"
        '
        'dtlEnd
        '
        Me.dtlEnd.DateString = ""
        Me.dtlEnd.DisplayTime = False
        Me.dtlEnd.DontAllowFutureDates = False
        Me.dtlEnd.FutureDate = False
        Me.dtlEnd.Location = New System.Drawing.Point(292, 11)
        Me.dtlEnd.Name = "dtlEnd"
        Me.dtlEnd.Size = New System.Drawing.Size(200, 24)
        Me.dtlEnd.TabIndex = 4
        '
        'dtlStart
        '
        Me.dtlStart.DateString = ""
        Me.dtlStart.DisplayTime = False
        Me.dtlStart.DontAllowFutureDates = False
        Me.dtlStart.FutureDate = False
        Me.dtlStart.Location = New System.Drawing.Point(39, 11)
        Me.dtlStart.Name = "dtlStart"
        Me.dtlStart.Size = New System.Drawing.Size(200, 24)
        Me.dtlStart.TabIndex = 2
        '
        'ViewVexReportList1
        '
        Me.ViewVexReportList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewVexReportList1.Data = Nothing
        Me.ViewVexReportList1.Location = New System.Drawing.Point(0, 41)
        Me.ViewVexReportList1.Name = "ViewVexReportList1"
        Me.ViewVexReportList1.SelectedRow = Nothing
        Me.ViewVexReportList1.Size = New System.Drawing.Size(911, 361)
        Me.ViewVexReportList1.TabIndex = 0
        '
        'ViewVexReportListFiltered
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dtlEnd)
        Me.Controls.Add(Me.dtlStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.ViewVexReportList1)
        Me.Name = "ViewVexReportListFiltered"
        Me.Size = New System.Drawing.Size(911, 402)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ViewVexReportList1 As ViewVexReportList
    Private WithEvents btnRefresh As System.Windows.Forms.Button
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents dtlStart As crm.DateLookup
    Private WithEvents dtlEnd As crm.DateLookup

End Class
