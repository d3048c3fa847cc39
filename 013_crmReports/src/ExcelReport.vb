''' <summary>
''' Builds Excel workbooks through late-bound COM automation from report definitions, with
''' RunReportExcel as the entry point. A report without sheet definitions has its single SQL run
''' through SysData and written to one filtered sheet by OpenExcel. Otherwise Create walks each
''' sheet definition row by row, running SELECT rows as queries, applying FORMAT keywords, setting
''' formulas or writing text. Both paths write query results with InsertDataSet, which blanks
''' identifier columns and formats cells by column type. Each path then leaves Excel visible for the
''' user when no save path is given, or saves to that path and quits.
''' </summary>
Public Class ExcelReport
Const TOP5 = "SELECT TOP 5 ClientProducts.Provider, Sum(Commissions.Due_Amount) AS SumOfDue_Amount " + _
        "FROM ClientProducts INNER JOIN Commissions ON (ClientProducts.ID = Commissions.ProductID) AND (ClientProducts.ClientRef = Commissions.ClientRef)"
Const TOPWHERE = "WHERE (((ClientProducts.Type)='Insurance') AND ((ClientProducts.Basis) In ('Level Term Assurance','Decreasing Term Assurance','Standalone Critical Illness')) AND ((ClientProducts.Effective_Date) Is Null) AND ((ClientProducts.NewBusiness)<>0) AND ((ClientProducts.NewBusinessComplete) Is Null) AND ((ClientProducts.Status) In ('Enquiry','Proposed')))"
Const TOPEND = " GROUP BY ClientProducts.Provider ORDER BY Sum(Commissions.Due_Amount) DESC"

    ''' <summary>
    ''' Set only on failure paths and never cleared by these methods, so read it only after a False
    ''' return.
    ''' </summary>
    Public LastError As String
    ''' <summary>
    ''' Must be assigned before Create or RunReportExcel run a query; RunReportExcel copies it onto
    ''' each helper ExcelReport it creates.
    ''' </summary>
    Public SysData As crmDBA.SystemData
    ''' <summary>
    ''' Returns False with LastError set when Excel cannot start, a query returns Nothing, or a
    ''' formula is rejected; other exceptions inside the sheet loop are rethrown after Excel is shut
    ''' down.
    ''' </summary>
    Public Function Create(ByVal dat As excelData, ByVal parm As ReportParameters, Optional ByVal SaveFile As String = "") As Boolean
        Dim oXLApp, oWkbk, oRng, oWkSheet, oSheet As Object
        Try
            oXLApp = CreateObject("Excel.Application")
        Catch ex As Exception
            LastError = "Unable to start Excel, " & ex.Message
            Return False
        End Try
        oWkSheet = Nothing 'most current WorkSheet
        oRng = Nothing
        ' Alerts stay off while building so closing without saving on a failure path raises no
        ' prompt; they are restored only on the interactive path.
        oXLApp.DisplayAlerts = False
        oXLApp.ScreenUpdating = False
        oXLApp.Visible = False
        oWkbk = oXLApp.Workbooks.Add 'create a new workbook
        Try
            For Each oSheet In dat.excelSheets
                ' With no arguments Excel inserts the new sheet before the active one and
                ' activates it, so sheets appear in reverse order of dat.excelSheets.
                oWkSheet = oWkbk.Worksheets.Add
                oWkSheet.Name = oSheet.name
                ' Default integer format with thousands separators for A1:O50, set before any
                ' writes; InsertDataSet later sets its own format on each cell it fills.
                oWkSheet.Range("a1", "o50").NumberFormat = "###,###,###"
                For Each oRow In oSheet.values()
                    Dim sheetValue As String
                    ' cell2 is an optional range end; when empty the range is the single start
                    ' cell, e.g. cell "B3" with cell2 "" gives Range("B3","B3").
                    sheetValue = oRow.cell2 : If oRow.cell2 = "" Then sheetValue = oRow.cell
                    oRng = oWkSheet.Range(oRow.cell, sheetValue)
                    ' Matching is case-insensitive on the row's value: SELECT runs a query, FORMAT
                    ' applies keywords, CHART is skipped, a leading "=" sets a formula, and
                    ' anything else is written as text.
                    If oRow.value.ToUpper.StartsWith("SELECT") Then
                        ' The query text is passed through GetSql with the report parameters
                        ' first; results are written from the range's top-left cell.
                        Dim ds As DataSet = GetSelect(GetSql(oRow.value, parm))
                        If ds Is Nothing Then
                            LastError = "Error loading data, Please check your network connection (see Error log for more details)"
                            ' Releases the range and sheet, closes the workbook unsaved, then
                            ' quits Excel so no hidden instance is left behind.
                            NAR(oRng) : oRng = Nothing : NAR(oWkSheet) : oWkSheet = Nothing
                            oWkbk.Close(False) : NAR(oWkbk) : oWkbk = Nothing
                            oXLApp.Quit() : NAR(oXLApp) : oXLApp = Nothing
                            Return False
                        End If
                        If ds.Tables.Count = 0 Then
                            'somehow this worksheet is empty--should the options be all nil anyway??
                        Else
                            ' No header row on this path, so column titles must come from other
                            ' rows of the sheet definition.
                            InsertDataSet(oRng, ds, False)
                        End If
                    ElseIf oRow.value.ToUpper.StartsWith("FORMAT") Then
                        ' Keywords are substring matches on the upper-cased value, so one row can
                        ' combine them, e.g. "FORMAT BOLD RED CENTER"; if both RED and BLUE
                        ' appear, BLUE is applied last and wins.
                        If oRow.value.ToUpper.IndexOf("BOLD") <> -1 Then oRng.Font.Bold = True
                        If oRow.value.ToUpper.IndexOf("BORDER") <> -1 Then oRng.Borders.Weight = 2
                        ' AutoFit works on the column given by oRow.cell alone, not on the span up
                        ' to cell2.
                        If oRow.value.ToUpper.IndexOf("AUTOFIT") <> -1 Then oWkSheet.Columns(oRow.cell).AutoFit()
                        If oRow.value.ToUpper.IndexOf("RED") <> -1 Then oRng.Font.Color = RGB(255, 0, 0)
                        If oRow.value.ToUpper.IndexOf("BLUE") <> -1 Then oRng.Font.Color = RGB(0, 0, 255)

                        If oRow.value.ToUpper.IndexOf("HEIGHT") <> -1 Then oRng.RowHeight = 52
                        If oRow.value.ToUpper.IndexOf("WIDTH14") <> -1 Then oRng.ColumnWidth = 14.4
                        ' -4108 is Excel's xlCenter constant, written as a number because late
                        ' binding has no Excel enums.
                        If oRow.value.ToUpper.IndexOf("CENTER") <> -1 Then oRng.HorizontalAlignment = -4108
                        If oRow.value.ToUpper.IndexOf("WRAP") <> -1 Then oRng.WrapText = True
                        If oRow.value.ToUpper.IndexOf("FONT12") <> -1 Then oRng.Font.Size = 12
                    ElseIf Not (oRow.value.ToUpper.StartsWith("CHART")) Then
                        ' If chart then skip
                        If oRow.value.ToUpper.StartsWith("=") Then
                            Try
                                oRng.Formula = oRow.value
                            Catch ex As Exception
                                LastError = "Invalid formula " & oRow.value & "  " & ex.Message
                                NAR(oRng) : oRng = Nothing : NAR(oWkSheet) : oWkSheet = Nothing
                                oWkbk.Close(False) : NAR(oWkbk) : oWkbk = Nothing
                                oXLApp.Quit() : NAR(oXLApp) : oXLApp = Nothing
                                Return False
                            End Try
                        Else
                            ' Text goes only into the range's top-left cell, after passing through
                            ' GetSql with the report parameters.
                            oRng.Cells(1, 1) = GetSql(oRow.value, parm)
                        End If
                    End If
                    ' A new range is fetched for each row, so each one is released here.
                    NAR(oRng)
                Next
                NAR(oWkSheet)
            Next

        Catch ex As Exception
            'destroy ALL


            If Not oWkSheet Is Nothing Then oWkSheet = Nothing
            If Not oRng Is Nothing Then oRng = Nothing
            ' Closes the workbook unsaved and quits Excel before rethrowing, so the caller sees
            ' the exception instead of a False return.
            If Not oWkbk Is Nothing Then oWkbk.Close(False) : NAR(oWkbk) : oWkbk = Nothing
            If Not oXLApp Is Nothing Then oXLApp.Quit() : NAR(oXLApp) : oXLApp = Nothing
            ' Forces collection of leftover COM wrappers so the Excel process can exit.
            GC.Collect()
            Throw ex
        End Try
        If Not oWkSheet Is Nothing Then oWkSheet = Nothing
        If Not oRng Is Nothing Then oRng = Nothing

        ' UserControl True keeps Excel open for the user once these references are dropped; alerts
        ' and screen updating are switched back on for normal use.
        If SaveFile = "" Then
            ' No need to close and dispose
            oXLApp.Visible = True
            oXLApp.UserControl = True
            oXLApp.DisplayAlerts = True
            oXLApp.ScreenUpdating = True
            oWkbk = Nothing
            oXLApp = Nothing
        Else
            ' Saves to SaveFile, closes without prompting and quits Excel, releasing each COM
            ' object.
            oWkbk.SaveAs(SaveFile)
            oWkbk.Close(False)
            NAR(oWkbk)
            oXLApp.Quit()
            NAR(oXLApp)
        End If
        GC.Collect()
        Create = True
    End Function
    ''' <summary>
    ''' Writes only the first table, relative to oRng's top-left cell. Identifier columns
    ''' (CLIENTREF, UID, ID, TASKID, PRODUCTID, any case) still advance the column counter, leaving
    ''' an empty column that keeps header and data aligned; e.g. columns ID, Name, Amount put Name
    ''' in column 2 and Amount in column 3.
    ''' </summary>
    Private Function InsertDataSet(ByVal oRng As Object, ByVal ds As DataSet, ByVal IncludeHeader As Boolean) As Boolean

        If ds.Tables.Count > 0 Then
            ' Data starts in row 1, or row 2 when a header row is written.
            Dim iRow As Object = 1
            Dim iColCount As Integer = 0
            If IncludeHeader = True Then
                For i As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    Select Case ds.Tables(0).Columns(i).ColumnName.ToUpper
                        Case "CLIENTREF", "UID", "ID", "TASKID", "PRODUCTID"
                            iColCount += 1
                        Case Else
                        Try
                            oRng.Cells(1, iColCount + 1) = ds.Tables(0).Columns(i).ColumnName
                            iColCount += 1
                        Catch ex As Exception
                            Throw New Exception("Error inserting header value " & ds.Tables(0).Columns(i).ColumnName & "," & ex.Message)
                        End Try

                    End Select
                Next
                iRow += 1
            End If
            ' now go through each populating the cells
            For Each row As DataRow In ds.Tables(0).Rows
                iColCount = 0
                For Each col As DataColumn In ds.Tables(0).Columns()
                    Select Case col.ColumnName.ToUpper
                        Case "CLIENTREF", "UID", "ID", "TASKID", "PRODUCTID"
                        Case "DATEDUE"
                            ' Null fields arrive as DBNull rather than Nothing, so this check
                            ' passes for them; string nulls become "" through dbnonull below.
                            If Not row(col) Is Nothing Then
                                oRng.Cells(iRow, iColCount + 1) = row(col)
                                ' DATEDUE columns show date and time; other date columns show the
                                ' date only.
                                oRng.Cells(iRow, iColCount + 1).NumberFormat = "dd/mm/yyyy hh:mm"
                            End If
                        Case Else
                            If Not row(col) Is Nothing Then
                                oRng.Cells(iRow, iColCount + 1) = row(col)
                                If col.DataType Is GetType(Date) Then
                                    oRng.Cells(iRow, iColCount + 1).NumberFormat = "dd/mm/yyyy"
                                Else
                                    Select Case col.DataType
                                        Case GetType(DateTime)
                                            oRng.Cells(iRow, iColCount + 1).NumberFormat = "dd/mm/yyyy"
                                        Case GetType(String)
                                            ' Rewrites string values with trailing spaces removed,
                                            ' e.g. "Smith   " becomes "Smith".
                                            oRng.Cells(iRow, iColCount + 1) = dbnonull(row(col)).TrimEnd(" "c)
                                        Case GetType(Double), GetType(Single)
                                            ' Floating types show two decimals; other non-string,
                                            ' non-date types use whole numbers, e.g. a Decimal
                                            ' 1234.5 displays as 1,235.
                                            oRng.Cells(iRow, iColCount + 1).NumberFormat = "###,###,##0.00"
                                        Case Else
                                            oRng.Cells(iRow, iColCount + 1).NumberFormat = "###,###,##0"
                                    End Select
                                End If
                            End If
                    End Select
                    iColCount += 1
                Next
                iRow += 1
            Next
        End If
        oRng = Nothing
        ds = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Maps DBNull to an empty string and any other value to its ToString result.
    ''' </summary>
    Private Function dbnonull(ByVal obj As Object) As String
        If IsDBNull(obj) Then Return "" Else Return obj.ToString
    End Function
    ''' <summary>
    ''' Releases one COM reference and ignores release failures; clearing o affects only this ByVal
    ''' copy, so callers also set their own variable to Nothing.
    ''' </summary>
    Private Sub NAR(ByVal o As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(o)
        Catch
        Finally
            o = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns SysData.Search's result unchanged; Create treats Nothing as a data load failure.
    ''' </summary>
    Private Function GetSelect(ByVal sql As String) As DataSet
        Return SysData.Search(sql)
    End Function
    ''' <summary>
    ''' Writes the first table with a header row from A1 on a new sheet named sheetName, autofits
    ''' columns A to F and adds an AutoFilter; any failure sets LastError, quits Excel and returns
    ''' False.
    ''' </summary>
    Public Function OpenExcel(ByVal ds As System.Data.DataSet, ByVal sheetName As String, Optional ByVal SaveFile As String = "") As Boolean
        Dim oRng, oWkShet, oXLApp As Object
        Dim Cnt As Integer
        Try
            oXLApp = CreateObject("Excel.Application")
        Catch ex As Exception
            LastError = "Unable to Start Microsoft Excel, " & ex.Message
            Return False
        End Try
     
        Try
            Dim sb As New System.Text.StringBuilder
            Dim sTopic As String
            Dim oWkbk As Object

            oWkbk = oXLApp.Workbooks.Add
            ' Excel adds the sheet to the active workbook, which is the one just created.
            oWkShet = oXLApp.Worksheets.Add() ' look at me now, no initialisation req'd!
            oWkShet.Name = sheetName ' no need for all this palaver of errors etc.

            Cnt = ds.Tables(0).Rows.Count - 1
            sTopic = String.Empty

            oRng = oWkShet.Range("A1")
            oRng.ClearContents()

            ' Setting the orientation can fail in some Excel versions, so it is wrapped in a try block
            Try
                ' 2 is Excel's xlLandscape constant.
                oWkShet.PageSetup.Orientation = 2
            Catch ex As Exception
                ' Don't do anything
            End Try


            InsertDataSet(oRng, ds, True)

            ' Only columns A to F are autofitted; later columns keep their default width.
            oWkShet.Columns("A:F").AutoFit()

            'apply autofilter to the columns
            oRng = oWkShet.UsedRange
            ' Filtering on field 1 with no criteria just puts dropdowns on the header row of the
            ' used range.
            oRng.AutoFilter(Field:=1, VisibleDropDown:=True)

            If SaveFile = "" Then
                oXLApp.Visible = True
                ' -4137 is Excel's xlMaximized constant.
                oXLApp.WindowState = -4137
                oXLApp.UserControl = True
            Else
                oWkbk.SaveAs(SaveFile)
                oWkbk.Close()
                oXLApp.Quit()
            End If
            oWkbk = Nothing
            oRng = Nothing
            oXLApp = Nothing
        Catch ex As Exception
            LastError = "Error occured - " & ex.Message
            ' Alerts are turned off so quitting does not prompt to save the half-built workbook.
            If Not oXLApp Is Nothing Then oXLApp.DisplayAlerts = False : oXLApp.Quit() : NAR(oXLApp) : oXLApp = Nothing
            Return False
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Reports without excelData go through OpenExcel with rpt.sql; reports with it go through
    ''' Create; helper failures are reported with the report description before the helper's
    ''' LastError.
    ''' </summary>
    Public Function RunReportExcel(ByVal rpt As Report, ByVal parm As ReportParameters, Optional ByVal saveFile As String = "") As Boolean
        If rpt.excelData Is Nothing Then  'OLD WAY
            Dim sql As String
            sql = rpt.sql
            If sql = "" Then
                LastError = "Report not available for Excel - " & rpt.Description
                Return False
            End If
            ' Parameters are applied through GetSql before the search, and Nothing from the search
            ' counts as a load failure.
            sql = GetSql(sql, parm)
            Dim ds As System.Data.DataSet = SysData.Search(sql)
            If ds Is Nothing Then
                LastError = rpt.Description & vbCrLf & "Error loading data, Please check your network connection (see Error log for more details)"
                Return False
            End If
            ' rpt.tablename names the table and also becomes the sheet name in OpenExcel.
            ds.Tables(0).TableName = rpt.tablename

            Dim excel As New ExcelReport
            excel.SysData = SysData
            If Not excel.OpenExcel(ds, rpt.tablename, saveFile) Then
                LastError = "Error on report " & rpt.Description & vbCrLf & excel.LastError
                Return False
            End If
            GC.Collect()
            ds = Nothing : excel = Nothing

        Else    'HAS EXCEL DATA
            Dim excel As New ExcelReport
            excel.SysData = SysData
            If Not excel.Create(rpt.excelData, parm, saveFile) Then
                LastError = "Error on report " & rpt.Description & vbCrLf & excel.LastError
                Return False
            End If
            excel = Nothing
        End If

        Return True
    End Function
End Class
