Imports crmLinks.crmCommon

''' <summary>
''' Gives the program's grids one look, in the interface colours of colour.xml (UIColours):
''' header, alternate rows, lines and background.
''' </summary>
Public Module GridStyles

    Private Function ToColor(ByVal value As UIColours.RGB) As Color
        Return Color.FromArgb(value.R, value.G, value.B)
    End Function

    ''' <summary>
    ''' Styles an old-style DataGrid and the table style it shows.
    ''' </summary>
    Public Sub SetGridStyle(ByVal grid As DataGrid, ByVal tableStyle As DataGridTableStyle)
        grid.CaptionBackColor = ToColor(UIColours.GridCaptionBackColour)
        grid.BackgroundColor = ToColor(UIColours.GridBackgroundColour)
        grid.AlternatingBackColor = ToColor(UIColours.GridAltBackColour)
        grid.GridLineColor = ToColor(UIColours.GridLineColour)
        grid.HeaderBackColor = ToColor(UIColours.GridHeaderBackColour)
        tableStyle.AlternatingBackColor = ToColor(UIColours.GridAltBackColour)
        tableStyle.GridLineColor = ToColor(UIColours.GridLineColour)
        tableStyle.HeaderBackColor = ToColor(UIColours.GridHeaderBackColour)
    End Sub

    ''' <summary>
    ''' Styles a DataGridView (passed as Object by the customisable grids), keeping its sizing and
    ''' editing settings.
    ''' </summary>
    Public Sub SetGridStyle(ByVal grid As Object)
        Dim dgv As DataGridView = TryCast(grid, DataGridView)
        If dgv Is Nothing Then Exit Sub
        dgv.BackgroundColor = ToColor(UIColours.GridBackgroundColour)
        dgv.GridColor = ToColor(UIColours.GridLineColour)
        dgv.AlternatingRowsDefaultCellStyle.BackColor = ToColor(UIColours.GridAltBackColour)
        dgv.EnableHeadersVisualStyles = False
        dgv.ColumnHeadersDefaultCellStyle.BackColor = ToColor(UIColours.GridHeaderBackColour)
        dgv.ColumnHeadersDefaultCellStyle.ForeColor = ToColor(UIColours.HeaderForeColor)
    End Sub

    ''' <summary>
    ''' Styles a DataGridView; autoSizeColumns fits the columns to their contents, [readOnly]
    ''' stops editing (rows are then selected whole).
    ''' </summary>
    Public Sub SetGridStyle(ByVal grid As DataGridView, ByVal autoSizeColumns As Boolean, ByVal [readOnly] As Boolean)
        SetGridStyle(CObj(grid))
        If autoSizeColumns Then grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        grid.ReadOnly = [readOnly]
        If [readOnly] Then
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = False
        End If
    End Sub

End Module
