<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminReview
    Inherits BaseScreen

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

    Friend WithEvents lblcboAdvisor As System.Windows.Forms.Label
    Friend WithEvents cboAdvisor As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboBranch As System.Windows.Forms.Label
    Friend WithEvents cboBranch As System.Windows.Forms.ComboBox
    Friend WithEvents lbldteStart As System.Windows.Forms.Label
    Friend WithEvents dteStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldteEnd As System.Windows.Forms.Label
    Friend WithEvents dteEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents optReviews As System.Windows.Forms.RadioButton
    Friend WithEvents optMaturities As System.Windows.Forms.RadioButton
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents ReviewGrid As System.Windows.Forms.DataGridView
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Header1 As crm.Header
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblcboAdvisor = New System.Windows.Forms.Label
        Me.cboAdvisor = New System.Windows.Forms.ComboBox
        Me.lblcboBranch = New System.Windows.Forms.Label
        Me.cboBranch = New System.Windows.Forms.ComboBox
        Me.lbldteStart = New System.Windows.Forms.Label
        Me.dteStart = New System.Windows.Forms.DateTimePicker
        Me.lbldteEnd = New System.Windows.Forms.Label
        Me.dteEnd = New System.Windows.Forms.DateTimePicker
        Me.optReviews = New System.Windows.Forms.RadioButton
        Me.optMaturities = New System.Windows.Forms.RadioButton
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.ReviewGrid = New System.Windows.Forms.DataGridView
        Me.lblCount = New System.Windows.Forms.Label
        Me.Header1 = New crm.Header
        Me.SuspendLayout()
        '
        'lblcboAdvisor
        '
        Me.lblcboAdvisor.Location = New System.Drawing.Point(8, 63)
        Me.lblcboAdvisor.Name = "lblcboAdvisor"
        Me.lblcboAdvisor.Size = New System.Drawing.Size(80, 16)
        Me.lblcboAdvisor.TabIndex = 0
        Me.lblcboAdvisor.Text = "Advisor"
        '
        'cboAdvisor
        '
        Me.cboAdvisor.Location = New System.Drawing.Point(96, 60)
        Me.cboAdvisor.Name = "cboAdvisor"
        Me.cboAdvisor.Size = New System.Drawing.Size(180, 21)
        Me.cboAdvisor.TabIndex = 1
        Me.cboAdvisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboBranch
        '
        Me.lblcboBranch.Location = New System.Drawing.Point(312, 63)
        Me.lblcboBranch.Name = "lblcboBranch"
        Me.lblcboBranch.Size = New System.Drawing.Size(80, 16)
        Me.lblcboBranch.TabIndex = 2
        Me.lblcboBranch.Text = "Branch/Team"
        '
        'cboBranch
        '
        Me.cboBranch.Location = New System.Drawing.Point(400, 60)
        Me.cboBranch.Name = "cboBranch"
        Me.cboBranch.Size = New System.Drawing.Size(180, 21)
        Me.cboBranch.TabIndex = 3
        Me.cboBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lbldteStart
        '
        Me.lbldteStart.Location = New System.Drawing.Point(8, 91)
        Me.lbldteStart.Name = "lbldteStart"
        Me.lbldteStart.Size = New System.Drawing.Size(80, 16)
        Me.lbldteStart.TabIndex = 4
        Me.lbldteStart.Text = "From"
        '
        'dteStart
        '
        Me.dteStart.Location = New System.Drawing.Point(96, 88)
        Me.dteStart.Name = "dteStart"
        Me.dteStart.Size = New System.Drawing.Size(120, 20)
        Me.dteStart.TabIndex = 5
        Me.dteStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lbldteEnd
        '
        Me.lbldteEnd.Location = New System.Drawing.Point(312, 91)
        Me.lbldteEnd.Name = "lbldteEnd"
        Me.lbldteEnd.Size = New System.Drawing.Size(80, 16)
        Me.lbldteEnd.TabIndex = 6
        Me.lbldteEnd.Text = "To"
        '
        'dteEnd
        '
        Me.dteEnd.Location = New System.Drawing.Point(400, 88)
        Me.dteEnd.Name = "dteEnd"
        Me.dteEnd.Size = New System.Drawing.Size(120, 20)
        Me.dteEnd.TabIndex = 7
        Me.dteEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'optReviews
        '
        Me.optReviews.Location = New System.Drawing.Point(96, 116)
        Me.optReviews.Name = "optReviews"
        Me.optReviews.Size = New System.Drawing.Size(120, 20)
        Me.optReviews.TabIndex = 8
        Me.optReviews.Checked = True
        Me.optReviews.Text = "Reviews due"
        '
        'optMaturities
        '
        Me.optMaturities.Location = New System.Drawing.Point(224, 116)
        Me.optMaturities.Name = "optMaturities"
        Me.optMaturities.Size = New System.Drawing.Size(120, 20)
        Me.optMaturities.TabIndex = 9
        Me.optMaturities.Text = "Maturities"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(600, 86)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(96, 24)
        Me.btnSearch.TabIndex = 10
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Text = "Search"
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(704, 86)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(96, 24)
        Me.btnOpen.TabIndex = 11
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpen.Text = "Open Case"
        '
        'ReviewGrid
        '
        Me.ReviewGrid.Location = New System.Drawing.Point(16, 148)
        Me.ReviewGrid.Name = "ReviewGrid"
        Me.ReviewGrid.Size = New System.Drawing.Size(818, 440)
        Me.ReviewGrid.TabIndex = 12
        Me.ReviewGrid.AllowUserToAddRows = False
        Me.ReviewGrid.AllowUserToDeleteRows = False
        Me.ReviewGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReviewGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ReviewGrid.MultiSelect = False
        Me.ReviewGrid.ReadOnly = True
        Me.ReviewGrid.RowHeadersVisible = False
        Me.ReviewGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(600, 120)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(234, 16)
        Me.lblCount.TabIndex = 13
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.TabIndex = 30
        Me.Header1.Title = "Administration - Reviews and Maturities"
        '
        'AdminReview
        '
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.ReviewGrid)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.optMaturities)
        Me.Controls.Add(Me.optReviews)
        Me.Controls.Add(Me.dteEnd)
        Me.Controls.Add(Me.lbldteEnd)
        Me.Controls.Add(Me.dteStart)
        Me.Controls.Add(Me.lbldteStart)
        Me.Controls.Add(Me.cboBranch)
        Me.Controls.Add(Me.lblcboBranch)
        Me.Controls.Add(Me.cboAdvisor)
        Me.Controls.Add(Me.lblcboAdvisor)
        Me.Size = New System.Drawing.Size(850, 600)
        Me.Name = "AdminReview"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
