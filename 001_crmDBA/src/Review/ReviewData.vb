Imports System.Text
Imports System.Windows.Forms

Namespace Review
''' <summary>
''' Builds and runs the product query for review or maturity dates described by a ReviewInfo,
''' logging each step so that DisplayDebugInfo can show it afterwards.
''' </summary>
Public Class Data
    Private _reviewInfo As ReviewInfo
    Private _dbSetting As crmDBA.DataAccess.DBSetting
    ''' <summary>
    ''' Created per instance in the constructor; GetProducts writes to it and DisplayDebugInfo reads
    ''' it back.
    ''' </summary>
    Dim _logger As IsoloatedStorageTextFileLogger

    ''' <summary>
    ''' The text ends in "WHERE ", so GetSQLStatment always appends conditions after it. The join to
    ''' Users supplies the advisor name and branch used by the filters.
    ''' </summary>
    Const SQL As String = "SELECT ClientProducts.ClientRef,ClientProducts.id,ClientProducts.Holder,ClientProducts.provider as Provider, users.user_name as Advisor,ClientProducts.Type,ClientProducts.Basis,ClientProducts.Status,ClientProducts.EndDate ,ClientProducts.Next_Review_Date as ReviewDate FROM Users INNER JOIN ClientProducts ON (Users.UserRef = ClientProducts.Advisor) WHERE "

    Public Sub New(ByVal dbsetting As crmDBA.DataAccess.DBSetting, ByVal reviewInfo As ReviewInfo)
        _logger = New IsoloatedStorageTextFileLogger
        _logger.Write("log started", DateTime.Now.ToString())
        _dbSetting = dbsetting
        _reviewInfo = reviewInfo
    End Sub

    ''' <summary>
    ''' Joins the base query, the optional advisor and branch clauses (each ending in AND), the date
    ''' column and BETWEEN start AND end. For example, advisor "Jo" with Maturities gives "… WHERE
    ''' (users.user_name = 'Jo') AND ClientProducts.EndDate BETWEEN … AND …".
    ''' </summary>
    Private Function GetSQLStatment(ByVal filtermode As ProductFilterMode) As String
        Dim sqlBuilder As New StringBuilder()
        sqlBuilder.Append(SQL)
        sqlBuilder.Append(helperGetAdvisorBranchstring())
        If filtermode = ProductFilterMode.Maturities Then
            sqlBuilder.Append(" ClientProducts.EndDate")
        ElseIf filtermode = ProductFilterMode.Review Then
            sqlBuilder.Append(" ClientProducts.Next_Review_Date ")
        End If
        sqlBuilder.Append(" BETWEEN ")
        ' Both dates are rendered into the SQL text by DataAccess.dbDf.
        sqlBuilder.Append(crmDBA.DataAccess.dbDf(_reviewInfo.StartDate, False))
        sqlBuilder.Append(" AND ")
        sqlBuilder.Append(crmDBA.DataAccess.dbDf(_reviewInfo.EndDate, False))
        Return sqlBuilder.ToString()
    End Function

    ''' <summary>
    ''' The value "All" disables a filter, and the comparison is case-sensitive. Single quotes are
    ''' doubled, so "O'Neil" is written as 'O''Neil' inside the literal.
    ''' </summary>
    Private Function helperGetAdvisorBranchstring() As String
        Dim str As String = String.Empty
        If _reviewInfo.Advisor <> "All" Then
            str = " (users.user_name = '" + Replace(_reviewInfo.Advisor, "'", "''") + "') AND "
        End If
        If _reviewInfo.Branch <> "All" Then
            str = str + " (users.branch = '" + Replace(_reviewInfo.Branch, "'", "''") + "') AND "
        End If
        Return str
    End Function

    ''' <summary>
    ''' Logs the mode, the parameters as XML and the SQL before querying. It then logs the row count
    ''' of the first table, or "nothing" when no DataSet comes back.
    ''' </summary>
    Public Function GetProducts(ByVal filtermode As ProductFilterMode) As System.Data.DataSet
        Dim sqlText As String = GetSQLStatment(filtermode)
        _logger.Write("filter mode", filtermode.ToString)
        _logger.WriteObjectAsXMLString(Of ReviewInfo)("query parameters", _reviewInfo)
        _logger.Write("Sql", sqlText)
        Dim ds As System.Data.DataSet = crmDBA.DataAccess.GetDataSet(sqlText, _dbSetting, "")
        If Not ds Is Nothing Then
            _logger.Write("returned records ", ds.Tables(0).Rows.Count.ToString)
        Else
            _logger.Write("returned records ", "nothing")
        End If
        Return ds
    End Function

    ''' <summary>
    ''' Opens a non-modal window, one third of the working-area width wide, showing everything read
    ''' from the logger.
    ''' </summary>
    Public Sub DisplayDebugInfo()
        Const text As String = "Review Debug Info"
        Dim debugForm As New Form()
        debugForm.Text = text
        debugForm.ShowIcon = False
        Dim screen_area_width As Double = My.Computer.Screen.WorkingArea.Width
        debugForm.Width = CInt(screen_area_width / 3)
        Dim debugTextBox As New TextBox()
        debugTextBox.Dock = DockStyle.Fill
        debugTextBox.Multiline = True
        debugTextBox.Text = _logger.ReadToEnd()
        debugTextBox.ScrollBars = ScrollBars.Vertical
        debugForm.Controls.Add(debugTextBox)
        '' Select the start of the text.
        debugTextBox.[Select](0, 0)
        debugForm.Show()
    End Sub

End Class

#Region "classes"

''' <summary>
''' Value type carrying the query filter; "All" for Advisor or Branch means no filter on that
''' column.
''' </summary>
Public Structure ReviewInfo
    Private _advisor As String
    Private _branch As String
    Private _startdate As DateTime
    Private _enddate As DateTime

    Public Sub New(ByVal advisor As String, ByVal branch As String, ByVal startdate As DateTime, ByVal enddate As DateTime)
        Me.Advisor = advisor
        Me.Branch = branch
        Me.StartDate = startdate
        Me.EndDate = enddate
    End Sub

    Public Property Advisor() As String
        Get
            Return _advisor
        End Get
        Set(ByVal value As String)
            _advisor = value
        End Set
    End Property

    Public Property Branch() As String
        Get
            Return _branch
        End Get
        Set(ByVal value As String)
            _branch = value
        End Set
    End Property


    Public Property StartDate() As DateTime
        Get
            Return _startdate
        End Get
        Set(ByVal value As DateTime)
            _startdate = value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return _enddate
        End Get
        Set(ByVal value As DateTime)
            _enddate = value
        End Set
    End Property
End Structure
#End Region
End Namespace
