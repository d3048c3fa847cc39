' Manages a client's sales. Each sale is a SalesInfo row, and the one named by the Client row's
' CurrentSalesInfoUID is the current sale, which the date and fact-find properties read and write.
' Setters write both the current sale row and the matching column on the first Client or Client2
' row. Switching the current sale copies that sale's values back into those rows so they mirror
' it. Closing a sale first asks SeeIfCanCloseCurrentSale for a status and message, then stamps the
' row. Existing products are tied to a sale through ffExistingProducts link rows keyed by SaleID
' and ProductID, and the add and remove list builders compare ClientProducts against those links.
Imports System.Runtime.Remoting
Imports System
Imports System.Math
Imports crmDBA.DataAccess
Imports crmDBA.DB.Status
Imports Microsoft.VisualBasic
Imports crmResources
Imports GalnoRix.Intergration
Imports GalnoRix.IntergrationSDK
Imports galnoRixIntergration = GalnoRix.Intergration

Partial Public Class Client
    ''' <summary>
    ''' Typed dataset holding every table used here; the code indexes Client(0) and Client2(0), so
    ''' both tables need at least one row, and only the first row is ever used.
    ''' </summary>
    Public DB As ClientDataSet
    ''' <summary>
    ''' Stamped as ClientRef on new sale rows and used to narrow the SQL delete issued for the
    ''' current sale's link rows.
    ''' </summary>
    Dim m_ClientRef As String
    Dim m_UserRef As String
    Dim m_DBsetting As DBSetting
    Dim m_ClientReadOnly As Boolean

    Public m_lastError As String
    Public m_LastErrorUserMessage As String

    Dim m_UserData As UserData
    Dim _SystemData As SystemData
    Dim m_UseLocking As Boolean

    Dim m_LoginToken As String

    Public Event ProductStatusChange As ProductStatusChangeEventHandler
    Public Event ProductDateCompleted As ProductDateCompletedEventHandler

    Private Const AUDIT_TASK As String = "AUDIT_TASK"

#Region "CurrentSaleStuff"

    ''' <summary>
    ''' Reads only the current sale row, so an unset column gives an empty Nullable instead of an
    ''' exception. The setter pushes the value through SetDataValue and the sale row, while the
    ''' other date properties below write Client or Client2 row 0 directly.
    ''' </summary>
    Public Property CIDProduced() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsCIDProducedNull()) Then
                Return CurrentSalesInfoRow.CIDProduced
            End If
            Return New System.Nullable(Of Date)

        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                Me.SetDataValue("CIDProduced", Value.ToString())
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "CIDProduced", CStr(Value))
            Else
                Me.SetDataValue("CIDProduced", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "CIDProduced", Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Client row stores this as Initial_Contact_Made while the sale row uses
    ''' InitialContactMade; both column names must change together if either table is altered.
    ''' </summary>
    Public Property InitialContactMade() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsInitialContactMadeNull()) Then
                Return CurrentSalesInfoRow.InitialContactMade
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client.Rows(0), "Initial_Contact_Made", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "InitialContactMade", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client.Rows(0), "Initial_Contact_Made", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "InitialContactMade", Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the other stage dates below: the getter reads the sale row only, and the
    ''' setter writes Client2 row 0 and the sale row so the two stay equal until the current sale
    ''' changes.
    ''' </summary>
    Public Property IDDProduced() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsIDDProducedNull()) Then
                Return CurrentSalesInfoRow.IDDProduced
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "IDDProduced", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "IDDProduced", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "IDDProduced", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "IDDProduced", Nothing)
            End If
        End Set
    End Property

    Public Property SourceSelect() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsSourceSelectNull()) Then
                Return CurrentSalesInfoRow.SourceSelect
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "SourceSelect", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "SourceSelect", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "SourceSelect", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "SourceSelect", Nothing)
            End If
        End Set
    End Property

    Public Property KFICompleted() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsKFICompletedNull()) Then
                Return CurrentSalesInfoRow.KFICompleted
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "KFICompleted", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "KFICompleted", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "KFICompleted", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "KFICompleted", Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column is spelled RWLCompleted in the Client2 call but RWLcompleted on the sale row and
    ''' its typed accessors; each name is passed as its table defines it.
    ''' </summary>
    Public Property RWLCompleted() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsRWLcompletedNull()) Then
                Return CurrentSalesInfoRow.RWLcompleted
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "RWLCompleted", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "RWLcompleted", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "RWLCompleted", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "RWLcompleted", Nothing)
            End If
        End Set
    End Property

    Public Property AppCompleted() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsAppCompletedNull()) Then
                Return CurrentSalesInfoRow.AppCompleted
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "AppCompleted", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "AppCompleted", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "AppCompleted", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "AppCompleted", Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike its neighbours, the getter reads Client2 row 0 rather than the sale row, so it shows
    ''' what the setter or the last CurrentSalesInfoUID switch copied there.
    ''' </summary>
    Public Property FactFindType() As String
        Get
            If (Not Me.DB.Client2(0).IsFactFindTypeNull()) Then
                Return Me.DB.Client2(0).FactFindType
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal Value As String)
            DataAccess.updateString(Me.DB.Client2.Rows(0), "FactFindType", Value)
            DataAccess.updateString(Me.CurrentSalesInfoRow, "FactFindType", Value)
        End Set
    End Property

    ''' <summary>
    ''' Kept only on the sale row; no Client2 copy is written here, and the CurrentSalesInfoUID
    ''' setter does not copy it either.
    ''' </summary>
    Public Property FactFindTypeDescription() As String
        Get
            If (Not CurrentSalesInfoRow.IsFactFindTypeDescriptionNull()) Then
                Return CurrentSalesInfoRow.FactFindTypeDescription
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal Value As String)
            DataAccess.updateString(Me.CurrentSalesInfoRow, "FactFindTypeDescription", Value)
        End Set
    End Property

    Public Property FactFindComplete() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsFactFindCompleteNull()) Then
                Return CurrentSalesInfoRow.FactFindComplete
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "FactFindComplete", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "FactFindComplete", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "FactFindComplete", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "FactFindComplete", Nothing)
            End If
        End Set
    End Property

    Public Property FactFindReviewed() As System.Nullable(Of Date)
        Get
            If (Not CurrentSalesInfoRow.IsFactFindReviewedNull()) Then
                Return CurrentSalesInfoRow.FactFindReviewed
            End If
            Return New System.Nullable(Of Date)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue Then
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "FactFindReviewed", CStr(Value))
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "FactFindReviewed", CStr(Value))
            Else
                DataAccess.updateDate(Me.DB.Client2.Rows(0), "FactFindReviewed", String.Empty)
                DataAccess.updateDate(Me.CurrentSalesInfoRow, "FactFindReviewed", Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only a Closed or Abandoned verdict from SeeIfCanCloseCurrentSale lets the sale close. Open,
    ''' the verdict when new-business products are unfinished, falls to Case Else and throws with
    ''' the check's message. Example: two new-business products, one without NewBusinessComplete,
    ''' give Open and an exception naming that provider.
    ''' </summary>
    Public Sub CloseCurrentSale()
        Dim msg As String = String.Empty
        Dim newstatus As SalesInfoStatus
        SeeIfCanCloseCurrentSale(msg, newstatus)
        Select Case newstatus
            Case SalesInfoStatus.Closed, SalesInfoStatus.Abandoned
                With CurrentSalesInfoRow
                    ' The snapshot is taken before Status and WhenClosed are changed, so anything
                    ' it captures predates the close.
                    Me.SaveFactFindSnaphot("Sale Closed")
                    .Status = newstatus.ToString
                    .WhenClosed = Now
                End With
            Case Else
                Throw New Exception(String.Format("Cannot close sale: - {0}", msg))
        End Select
    End Sub

    ''' <summary>
    ''' Performs no check: any status, including Abandoned, goes back to Open, and the close time is
    ''' cleared.
    ''' </summary>
    Public Sub ReOpenCurrentSale()
        With CurrentSalesInfoRow
            .Status = SalesInfoStatus.Open.ToString
            .SetWhenClosedNull()
        End With
    End Sub

    ''' <summary>
    ''' Returns the function's default False when there is no current row, the status is null, or
    ''' the status is anything but Open.
    ''' </summary>
    Public Function CurrentSaleIsOpen() As Boolean
        Dim sirow As ClientDataSet.SalesInfoRow = CurrentSalesInfoRow
        If (sirow IsNot Nothing) AndAlso (Not (sirow.IsStatusNull) AndAlso (sirow.Status = SalesInfoStatus.Open.ToString)) Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' True only for Abandoned or Closed; a null or other status makes both this and
    ''' CurrentSaleIsOpen return False.
    ''' </summary>
    Public Function IsCurrentSaleReadOnly() As Boolean
        Dim sirow As ClientDataSet.SalesInfoRow = CurrentSalesInfoRow
        If (sirow IsNot Nothing) AndAlso (Not (sirow.IsStatusNull) AndAlso ((sirow.Status = SalesInfoStatus.Abandoned.ToString) Or (sirow.Status = SalesInfoStatus.Closed.ToString))) Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Checks every sale row, skipping rows marked Deleted because reading a deleted row's columns
    ''' throws; returns the default False when none is open.
    ''' </summary>
    Public Function AtLeastOneSaleIsOpen() As Boolean
        'returns TRUE if at leat one sale is OPEN
        Dim sirow As ClientDataSet.SalesInfoRow
        For Each sirow In DB.SalesInfo.Rows
            If (sirow.RowState <> DataRowState.Deleted) AndAlso (Not sirow.IsStatusNull) AndAlso (sirow.Status = SalesInfoStatus.Open.ToString) Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Picks the first open sale in the table's row order; if none is open, the current sale is
    ''' left unchanged. Assigning through CurrentSalesInfoUID runs that property's full switch,
    ''' including the commission update and the copy into the Client rows.
    ''' </summary>
    Public Sub MakeFirstOpenSaleCurrent()
        Dim sirow As ClientDataSet.SalesInfoRow
        For Each sirow In DB.SalesInfo.Rows
            If (sirow.RowState <> DataRowState.Deleted) AndAlso (Not sirow.IsStatusNull) AndAlso (sirow.Status = SalesInfoStatus.Open.ToString) Then
                Me.CurrentSalesInfoUID = sirow.UID
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Makes each open sale current in turn so SaveFactFindSnaphot runs against it. Afterwards the
    ''' last open sale found stays current, not the one that was current before the call.
    ''' </summary>
    Public Sub SnapShotOpenSales(ByVal reason As String)
        Dim sirow As ClientDataSet.SalesInfoRow
        For Each sirow In DB.SalesInfo.Rows
            If (sirow.RowState <> DataRowState.Deleted) AndAlso (Not sirow.IsStatusNull) AndAlso (sirow.Status = SalesInfoStatus.Open.ToString) Then
                Me.CurrentSalesInfoUID = sirow.UID
                Me.SaveFactFindSnaphot(reason)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Decides from counts over the current sale's ClientProducts. No new-business products gives
    ''' Abandoned. Any new-business product lacking NewBusinessComplete leaves Open and lists the
    ''' providers. If all are complete, the result is Closed when at least one has an Effective_Date
    ''' and Abandoned otherwise. Msg is rewritten on every path, so callers can show it directly.
    ''' </summary>
    Public Sub SeeIfCanCloseCurrentSale(ByRef Msg As String, ByRef SaleStatus As SalesInfoStatus)
        'if msg excuted properl variable SaleStatus holds informmation on how to handle the current sale

        Msg = String.Empty
        SaleStatus = SalesInfoStatus.Open

        Dim FilterExpression As String
        ' The filter ends in " and " so each Select below only appends its own condition; the UID
        ' is passed through dbS before going into the expression.
        FilterExpression = String.Format("SalesInfoUID={0} and ", DataAccess.dbS(Me.CurrentSalesInfoUID))
        Dim NBcount As Integer
        ' Any non-zero newbusiness value counts as new business.
        NBcount = DB.ClientProducts.Select(FilterExpression & "newbusiness <> 0").Length ' get number of products that are newbusiness
        If NBcount > 0 Then
            'get newbusiness products wihout NewBusinessComplete set
            Dim UncompletedNBRows As DataRow()
            UncompletedNBRows = DB.ClientProducts.Select(FilterExpression & "newbusiness <> 0 and NewBusinessComplete is null")
            If UncompletedNBRows.Length = 0 Then
                'all newbusiness products have been closed 
                'but make sure thare's at leat one product with effective_date set
                'if NOT set status to ABANDONED 
                Dim nbClosedWithEffDate As Integer
                ' Example: three new-business rows all with NewBusinessComplete set, one of them
                ' with Effective_Date, give 1 and a Closed result; with none dated the count is 0
                ' and the sale is Abandoned.
                nbClosedWithEffDate = DB.ClientProducts.Select(FilterExpression & "newbusiness <> 0 and NewBusinessComplete is not null and Effective_Date is not null").Length
                If nbClosedWithEffDate = 0 Then
                    'abandon sale
                    Msg = "Since none of the closed products have an effective start date,the current sale status will be set to ABANDONED."
                    SaleStatus = SalesInfoStatus.Abandoned
                Else
                    Msg = "Are you sure you want to close this sale"
                    SaleStatus = SalesInfoStatus.Closed
                End If
            Else
                ' SaleStatus stays at the Open value set above, which CloseCurrentSale treats as a
                ' refusal.
                Msg = "The current sale cannot be closed because the following products have not been closed..." & vbCrLf & vbCrLf
                Dim pr As ClientDataSet.ClientProductsRow
                For Each pr In UncompletedNBRows
                    Msg &= pr.Provider & vbCrLf
                Next
            End If
        Else
            Msg = "Since there are no new business products ," & vbCrLf & "the current sale status will be set to ABANDONED."
            SaleStatus = SalesInfoStatus.Abandoned
        End If
    End Sub


    ''' <summary>
    ''' The getter goes through CurrentSalesInfoRow. The setter stores the UID on Client row 0 and
    ''' then mirrors the chosen sale into the Client and Client2 rows.
    ''' </summary>
    Public Property CurrentSalesInfoUID() As String
        Get
            Return Me.CurrentSalesInfoRow.UID
        End Get
        Set(ByVal Value As String)
            With DB.Client(0)
                Dim cursirUID As String = String.Empty
                If (Not .IsCurrentSalesInfoUIDNull) Then
                    cursirUID = .CurrentSalesInfoUID
                End If
                Dim newValue As String = String.Empty
                ' Nothing is treated as an empty string, so clearing an already empty current sale
                ' returns early below.
                If Value IsNot Nothing Then newValue = Value
                ' The early return skips both the commission update and the copying when the same
                ' sale is assigned again.
                If (newValue = cursirUID) Then
                    Return
                End If

                'before we change current sale, update current commission value
                UpdateCurrentSalesInfoRowCommissionValues()

                ' Must follow the commission update, which runs while Client row 0 still names the
                ' outgoing sale.
                .CurrentSalesInfoUID = newValue
                'copy inore important info from sales info to sommon Client row
                Dim sirow As ClientDataSet.SalesInfoRow = Me.CurrentSalesInfoRow
                ' sirow is read after the new UID is stored. Each sale value is either copied or
                ' its Client counterpart set to null, so no value from the previous sale survives
                ' in the Client rows.
                If (Not sirow.IsInitialContactMadeNull) Then
                    .Initial_Contact_Made = sirow.InitialContactMade
                Else
                    .SetInitial_Contact_MadeNull()
                End If
                If Not sirow.IsCIDProducedNull Then
                    ' CIDProduced goes through SetDataValue as text, matching the CIDProduced
                    ' property setter, rather than through a typed Client column.
                    Me.SetDataValue("CIDProduced", CStr(sirow.CIDProduced))
                Else
                    Me.SetDataValue("CIDProduced", String.Empty)
                End If

                ' Client2 holds the fact-find and stage dates; FactFindTypeDescription is not
                ' copied.
                With DB.Client2(0)
                    If (Not sirow.IsFactFindTypeNull) Then
                        .FactFindType = sirow.FactFindType
                    Else
                        .SetFactFindTypeNull()
                    End If

                    If (Not sirow.IsFactFindCompleteNull) Then
                        .FactFindComplete = sirow.FactFindComplete
                    Else
                        .SetFactFindCompleteNull()
                    End If
                    If (Not sirow.IsFactFindReviewedNull) Then
                        .FactFindReviewed = sirow.FactFindReviewed
                    Else
                        .SetFactFindReviewedNull()
                    End If

                    If (Not sirow.IsIDDProducedNull) Then
                        .IDDProduced = sirow.IDDProduced
                    Else
                        .SetIDDProducedNull()
                    End If
                    If (Not sirow.IsSourceSelectNull) Then
                        .SourceSelect = sirow.SourceSelect
                    Else
                        .SetSourceSelectNull()
                    End If
                    If (Not sirow.IsKFICompletedNull) Then
                        .KFICompleted = sirow.KFICompleted
                    Else
                        .SetKFICompletedNull()
                    End If

                    If (Not sirow.IsRWLcompletedNull) Then
                        .RWLcompleted = sirow.RWLcompleted
                    Else
                        .SetRWLcompletedNull()
                    End If
                    If (Not sirow.IsAppCompletedNull) Then
                        .AppCompleted = sirow.AppCompleted
                    Else
                        .SetAppCompletedNull()
                    End If
                End With

            End With

        End Set
    End Property
    ''' <summary>
    ''' Builds and adds an Open sale dated now, with a fresh uniqueKey UID and zeroed money fields.
    ''' It does not make the new sale current, so callers must set CurrentSalesInfoUID themselves to
    ''' work on it.
    ''' </summary>
    Public Function CreateNewSale(ByVal Description As String) As ClientDataSet.SalesInfoRow
        CreateNewSale = DB.SalesInfo.NewSalesInfoRow
        With CreateNewSale
            .ClientRef = Me.m_ClientRef
            .UID = DataAccess.uniqueKey
            .Description = Description
            .Status = SalesInfoStatus.Open.ToString
            .Created_Date = Now
            'initiatlise financial info (just to avoid null values in the db)
            .Mortgage = 0
            .Home = 0
            .Term = 0
            .ASU = 0
            .ClientFee = 0
        End With
        DB.SalesInfo.AddSalesInfoRow(CreateNewSale)
    End Function

    ''' <summary>
    ''' Same as the single-argument overload but also records the fact-find type on the sale row;
    ''' Client2 is not touched until this sale becomes current.
    ''' </summary>
    Public Function CreateNewSale(ByVal Description As String, ByVal factFindType As String) As ClientDataSet.SalesInfoRow
        CreateNewSale = DB.SalesInfo.NewSalesInfoRow
        With CreateNewSale
            .ClientRef = Me.m_ClientRef
            .UID = DataAccess.uniqueKey
            .Description = Description
            .Status = SalesInfoStatus.Open.ToString
            .Created_Date = Now
            'initiatlise financial info (just to avoid null values in the db)
            .Mortgage = 0
            .Home = 0
            .Term = 0
            .ASU = 0
            .ClientFee = 0
            .FactFindType = factFindType
        End With
        DB.SalesInfo.AddSalesInfoRow(CreateNewSale)
    End Function

    ''' <summary>
    ''' Links every Current or Completed mortgage to the current sale. Products already linked are
    ''' skipped inside CreateffExistingProductsRow, so repeated calls add no duplicates.
    ''' </summary>
    Public Sub AddCurrentMortgagesToCurrentSale()
        Dim prow As DataRow
        For Each prow In DB.ClientProducts.Select("(Status='Current' OR Status='Completed') and Type='Mortgage'")
            Me.CreateffExistingProductsRow(prow("ID").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Links in-force Insurance and Investment products to the current sale the same way, again
    ''' without duplicates.
    ''' </summary>
    Public Sub AddExistingPlansToCurrentSale()
        Dim prow As DataRow
        For Each prow In DB.ClientProducts.Select("([type]='Insurance' or [type]='Investment') and ([status] ='In force')")
            Me.CreateffExistingProductsRow(prow("ID").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Returns a new DataSet, shaped by a clone of ClientProducts, holding the Current or Completed
    ''' mortgages that have no link row for the current sale yet; the list collects exactly those
    ''' unlinked rows.
    ''' </summary>
    Public Function GetProductsToAddToCurrentMortgages() As DataSet
        Dim AlreadySoldMortgageProducts As New ArrayList
        Dim prow As DataRow
        For Each prow In DB.ClientProducts.Select("(Status='Current' OR Status='Completed') and Type='Mortgage'")
            If DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID) & " and ProductID = " & dbS(prow("ID").ToString)).Length = 0 Then
                AlreadySoldMortgageProducts.Add(prow)
            End If
        Next
        'create new clientproducts dataset from existign datarows 
        GetProductsToAddToCurrentMortgages = ConvertToDataset(AlreadySoldMortgageProducts.ToArray(GetType(DataRow)), DB.ClientProducts.Clone)
    End Function

    ''' <summary>
    ''' Walks the current sale's link rows and keeps those whose product is a mortgage, whatever its
    ''' status, so a linked mortgage whose status has since changed still appears here.
    ''' </summary>
    Public Function GetProductsToRemoveFromCurrentMortgages() As DataSet
        Dim AlreadySoldMortgageProducts As New ArrayList
        Dim ffrow As DataRow
        For Each ffrow In DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID))
            If DB.ClientProducts.Select("ID = " & dbS(ffrow("ProductID").ToString) & " and Type='Mortgage'").Length > 0 Then
                ' The same Select runs a second time to fetch the row, and only its first match is
                ' taken.
                AlreadySoldMortgageProducts.Add(DB.ClientProducts.Select("ID = " & dbS(ffrow("ProductID").ToString) & " and Type='Mortgage'")(0))
            End If
        Next
        'create new clientproducts dataset from existign datarows 
        GetProductsToRemoveFromCurrentMortgages = ConvertToDataset(AlreadySoldMortgageProducts.ToArray(GetType(DataRow)), DB.ClientProducts.Clone)
    End Function

    ''' <summary>
    ''' Mirror of GetProductsToAddToCurrentMortgages for in-force Insurance and Investment products
    ''' not yet linked to the current sale.
    ''' </summary>
    Public Function GetProductsToAddToExistingPlans() As DataSet
        Dim AlreadySoldExistingPlans As New ArrayList
        Dim prow As DataRow
        For Each prow In DB.ClientProducts.Select("([type]='Insurance' or [type]='Investment') and ([status] ='In force')")
            If DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID) & " and ProductID = " & dbS(prow("ID").ToString)).Length = 0 Then
                AlreadySoldExistingPlans.Add(prow)
            End If
        Next
        GetProductsToAddToExistingPlans = ConvertToDataset(AlreadySoldExistingPlans.ToArray(GetType(DataRow)), DB.ClientProducts.Clone)
    End Function

    ''' <summary>
    ''' Like the mortgage removal list, this ignores status, so every linked Insurance or Investment
    ''' product is listed.
    ''' </summary>
    Public Function GetProductsToRemoveFromExistingPlans() As DataSet
        Dim AlreadySoldExistingPlans As New ArrayList
        Dim ffrow As DataRow
        For Each ffrow In DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID))
            If DB.ClientProducts.Select("ID = " & dbS(ffrow("ProductID").ToString) & " and ([type]='Insurance' or [type]='Investment')").Length > 0 Then
                AlreadySoldExistingPlans.Add(DB.ClientProducts.Select("ID = " & dbS(ffrow("ProductID").ToString) & " and ([type]='Insurance' or [type]='Investment')")(0))
            End If
        Next
        GetProductsToRemoveFromExistingPlans = ConvertToDataset(AlreadySoldExistingPlans.ToArray(GetType(DataRow)), DB.ClientProducts.Clone)
    End Function

    ''' <summary>
    ''' A new row is always created, but it is only filled and added to ffExistingProducts when the
    ''' current sale has no link to ProductID. Otherwise the returned row is detached and empty, so
    ''' the result does not show whether a link was added.
    ''' </summary>
    Public Function CreateffExistingProductsRow(ByVal ProductID As String) As ClientDataSet.ffExistingProductsRow
        CreateffExistingProductsRow = DB.ffExistingProducts.NewffExistingProductsRow
        If DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID) & " And ProductID = " & dbS(ProductID)).Length = 0 Then
            With CreateffExistingProductsRow
                .UID = DataAccess.uniqueKey
                .ClientRef = Me.ClientRef
                .SaleID = Me.CurrentSalesInfoUID
                .ProductID = ProductID
            End With
            DB.ffExistingProducts.AddffExistingProductsRow(CreateffExistingProductsRow)
        End If
    End Function

    ''' <summary>
    ''' True when the product is linked to any sale other than the current one; Select with only a
    ''' filter sees current rows, so links already marked deleted do not count.
    ''' </summary>
    Public Function ProductExistsInOtherSales(ByVal ProductId As String) As Boolean
        Return DB.ffExistingProducts.Select("ProductID = " & dbS(ProductId) & " and SaleID <> " & dbS(Me.CurrentSalesInfoUID)).Length > 0
    End Function

    ''' <summary>
    ''' Marks every link for the product, across all sales, as deleted. Select returns an array and
    ''' leaves out rows already deleted, so deleting inside the loop does not disturb it and
    ''' repeated calls do nothing more. Always returns True.
    ''' </summary>
    Public Function DeleteffExistingProductsRowForAllSales(ByVal ProductID As String) As Boolean
        Dim ffrow As ClientDataSet.ffExistingProductsRow
        For Each ffrow In DB.ffExistingProducts.Select("ProductID = " & dbS(ProductID))
            ffrow.Delete()
        Next
        Return True
    End Function

    ''' <summary>
    ''' Removes only the current sale's link to the product; other sales keep theirs, as
    ''' ProductExistsInOtherSales would report.
    ''' </summary>
    Public Function DeleteffExistingProductsRow(ByVal ProductID As String) As Boolean
        Dim ffrow As ClientDataSet.ffExistingProductsRow
        For Each ffrow In DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID) & " And ProductID = " & dbS(ProductID))
            ffrow.Delete()
        Next
        Return True
    End Function

    ''' <summary>
    ''' Besides marking the rows deleted in the dataset, passes ExecSQL a Delete statement for the
    ''' same sale, further limited by m_ClientRef.
    ''' </summary>
    Private Function DeleteffExistingProductsForCurrentSale() As Boolean
        Dim ffrow As ClientDataSet.ffExistingProductsRow
        For Each ffrow In DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID))
            ffrow.Delete()
        Next
        ExecSQL("Delete from ffExistingProducts where SaleID = " & dbS(Me.CurrentSalesInfoUID) & " and clientref = " & dbS(m_ClientRef))
        Return True
    End Function

    ''' <summary>
    ''' This and the helpers below each mark the current sale's rows in one table as deleted,
    ''' matched on SalesInfoUID; nothing here issues SQL.
    ''' </summary>
    Private Function DeleteffPropertyForCurrentSale() As Boolean
        Dim ffprow As ClientDataSet.ffPropertyRow
        For Each ffprow In DB.ffProperty.Select("SalesInfoUID= " & dbS(Me.CurrentSalesInfoUID))
            ffprow.Delete()
        Next
        Return True
    End Function

    Private Function DeleteffmortgageForCurrentSale() As Boolean
        Dim ffProw As ClientDataSet.ffMortgageRow
        For Each ffProw In DB.ffMortgage.Select("SalesInfoUID= " & dbS(Me.CurrentSalesInfoUID))
            ffProw.Delete()
        Next
        Return True
    End Function

    Private Function DeleteffinsuranceForCurrentSale() As Boolean
        Dim ffIrow As ClientDataSet.ffInsuranceRow
        For Each ffIrow In DB.ffInsurance.Select("SalesInfoUID= " & dbS(Me.CurrentSalesInfoUID))
            ffIrow.Delete()
        Next
        Return True
    End Function

    Private Function DeleteDocumentsForCurrentSale() As Boolean
        Dim Drow As ClientDataSet.DocumentsRow
        For Each Drow In DB.Documents.Select("SalesInfoUID= " & dbS(Me.CurrentSalesInfoUID))
            Drow.Delete()
        Next
        Return True
    End Function

    Private Function DeleteNotesForCurrentSale() As Boolean
        Dim nrow As ClientDataSet.NotesRow
        For Each nrow In DB.Notes.Select("SalesInfoUID= " & dbS(Me.CurrentSalesInfoUID))
            nrow.Delete()
        Next
        Return True
    End Function

    ''' <summary>
    ''' Matches on the SalesUID column, not SalesInfoUID as the other helpers do.
    ''' </summary>
    Private Function DeleteFactFindChangeHistoryForCurrentSale() As Boolean
        Dim hrow As ClientDataSet.FactFindChangeHistoryRow
        For Each hrow In DB.FactFindChangeHistory.Select("SalesUID= " & dbS(Me.CurrentSalesInfoUID))
            hrow.Delete()
        Next
        Return True
    End Function

#End Region

End Class
