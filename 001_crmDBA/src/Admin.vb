''' <summary>
''' Loads two figures for one advisor on a background thread that the constructor starts: the number
''' of unfinished new-business products, and the outstanding tasks due by the end of today. It then
''' signals Complete. The custom Complete event remembers that it has fired, so a handler attached
''' after loading has finished runs at once instead of being missed. Callers should read tasks_due,
''' newbus_due and myToDoList only after Complete, because the worker thread writes them.
''' </summary>
Public Class Admin
    Private m_DBsetting As DataAccess.DBSetting
    Private m_CurrentUserRef As String
    Public tasks_due As Long
    Public newbus_due As Long
    Public myToDoList() As String
    Public Delegate Sub CompleteEventHandler()
    Private m_CompleteHandlers As CompleteEventHandler
    ''' <summary>
    ''' Set once by RaiseEvent and never cleared; this flag is what lets late subscribers still be
    ''' called.
    ''' </summary>
    Private m_CompleteDone As Boolean
    Private ReadOnly m_CompleteLock As New Object

    Public Custom Event Complete As CompleteEventHandler
        AddHandler(ByVal value As CompleteEventHandler)
            Dim runNow As Boolean
            SyncLock m_CompleteLock
                m_CompleteHandlers = CType([Delegate].Combine(m_CompleteHandlers, value), CompleteEventHandler)
                runNow = m_CompleteDone
            End SyncLock
            ' Invoked outside the lock, so a handler that adds or removes handlers cannot
            ' deadlock; it runs on the subscribing thread, not the worker.
            If runNow AndAlso value IsNot Nothing Then value.Invoke()
        End AddHandler
        RemoveHandler(ByVal value As CompleteEventHandler)
            SyncLock m_CompleteLock
                m_CompleteHandlers = CType([Delegate].Remove(m_CompleteHandlers, value), CompleteEventHandler)
            End SyncLock
        End RemoveHandler
        RaiseEvent()
            Dim handlers As CompleteEventHandler
            SyncLock m_CompleteLock
                m_CompleteDone = True
                handlers = m_CompleteHandlers
            End SyncLock
            ' Handlers run on the worker thread, so UI handlers must marshal back themselves.
            If handlers IsNot Nothing Then handlers.Invoke()
        End RaiseEvent
    End Event

    ''' <summary>
    ''' Created by the field initializer, which runs before the constructor body, so thr exists when
    ''' New calls Start.
    ''' </summary>
    Private thr As New Threading.Thread(AddressOf GetDataNew)

    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal CurrentUserRef As String, Optional ByVal token As String = "")
        m_DBsetting = DBvalue
        m_CurrentUserRef = CurrentUserRef
        Publics.LoginToken.m_DBvalue = DBvalue
        If token <> "" Then
            Publics.LoginToken.SetToken(token)
        End If
        thr.Start()
    End Sub
    Public Sub GetDataNew()

        Try
            Dim RS3 As New DataSet
            RS3 = DataAccess.GetDataSet("Select UID from [ClientProducts] where [NewBusiness] <> 0 and [NewBusinessComplete] is null and Advisor = " & DataAccess.dbS(m_CurrentUserRef), m_DBsetting)
            newbus_due = RS3.Tables(0).Rows.Count
            RS3 = DataAccess.GetDataSet("Select * from [ClientTasks] where [Status] = 'Outstanding' and [userRef] =" & DataAccess.dbS(m_CurrentUserRef) & " and [dateDue] < " & DataAccess.dbDf(Now.Date & " 23:59", False) & " order by datedue", m_DBsetting)
            tasks_due = RS3.Tables(0).Rows.Count
            Dim count As Integer = 0
            For Each RW As DataRow In RS3.Tables(0).Rows
                ' myToDoList stays Nothing when no task rows match; each row grows the array by
                ' one slot.
                ReDim Preserve myToDoList(count)
                myToDoList(count) = Format(RW.Item("DateDue"), "ddd dd/MM/yy HH:mm") & ", " & RW.Item("Description")
                count += 1
            Next
            RS3 = Nothing
            RaiseEvent Complete()
        Catch ex As Exception
            ' On failure Complete is never raised, so handlers waiting for it are not called.
            DataAccess.ShowError(ex, "Error getting Admin status values")
        End Try
    End Sub
End Class
