' Moves a user's clients, products and tasks to another user and raises Progess as each one is
' handled. Start can run up to three passes in a fixed order: clients (only when Clients is
' chosen), products (Clients or Products) and tasks (always). Each pass gets its rows from Search
' and, when UIDs are given, narrows them with an OR filter. For each row it loads the owning
' client into the shared Client object, swaps matching user refs through ProccessProducts and
' ProccessTasks, and saves with the joined change notes. Load failures offer a retry; skipped ones
' are gathered and logged once at the end.
Option Strict On
Imports System.Text

Namespace Clients
Public Class ReassignWork
    Private m_LastError As String
    ''' <summary>
    ''' Raised once per row with the percentage done in the current pass, e.g. the 3rd of 4 rows
    ''' gives CInt(100 / 4 * 3) = 75. The count restarts for each pass, so a listener can see it
    ''' climb more than once in one Start call.
    ''' </summary>
    Event Progess(ByVal complete As Integer)
    Sub New()

    End Sub
    Enum ItemsToTransfer
        Clients
        Products
        Tasks
        ' No one kind: the reassign window opens with none chosen and the user picks one.
        All
    End Enum
    ''' <summary>
    ''' Counts the rows that Start would see when no UIDs are given, using the same Search query.
    ''' Tasks and All both fall through to the task list.
    ''' </summary>
    Function GetCount(ByVal client As Client, _
                      ByVal transferWhat As ItemsToTransfer, _
                      ByVal status As Search.ItemStatus, _
                      ByVal FromUserRef As String) As Integer

        Dim ds As DataSet
        If transferWhat = ItemsToTransfer.Clients Then
            ds = client.Search.GetClientList(status, FromUserRef)
        ElseIf transferWhat = ItemsToTransfer.Products Then
            ds = client.Search.GetProductList(status, FromUserRef)
        Else
            ds = client.Search.GetTaskList(status, FromUserRef)
        End If

        Return ds.Tables(0).Rows.Count
    End Function

    ''' <summary>
    ''' Passing Nothing for the UIDs means every item the from-user holds that meets the status
    ''' filter.
    ''' </summary>
    Function Start(ByVal client As Client, _
            ByVal Transfer As ItemsToTransfer, _
            ByVal status As Search.ItemStatus, _
            ByVal FromUserRef As String, _
            ByVal toUserRef As String, _
            ByVal toUserName As String) As Boolean
        Return Start(client, Transfer, status, FromUserRef, toUserRef, toUserName, Nothing)
    End Function

    ''' <summary>
    ''' Returns True in every case; load failures reach only the error log.
    ''' </summary>
    Function Start(ByVal client As Client, _
            ByVal Transfer As ItemsToTransfer, _
            ByVal status As Search.ItemStatus, _
            ByVal FromUserRef As String, _
            ByVal toUserRef As String, _
            ByVal toUserName As String, _
            ByVal itemUIDs() As String) As Boolean

        Dim icount As Integer
        Dim errList As String = String.Empty
        If Transfer = ItemsToTransfer.Clients Then
            'get all clients to tranfer
            Dim f As New ClientDataSet
            ' Lets rows from the narrower search query be merged into the typed set without its
            ' constraints being checked.
            f.EnforceConstraints = False
            If Not itemUIDs Is Nothing AndAlso itemUIDs.Length > 0 Then
                Dim itemDS As New ClientDataSet
                itemDS.EnforceConstraints = False
                Dim sbFilter As New StringBuilder
                For Each uid As String In itemUIDs
                    ' Builds one clause per UID. For "A1" and "B2" this gives "ClientRef = 'A1' OR
                    ' ClientRef = 'B2' OR ", and the next line cuts the trailing " OR ".
                    sbFilter.Append("ClientRef = '" & uid & "' OR ")
                Next
                ' Four is the length of " OR ".
                If sbFilter.Length > 0 Then sbFilter.Remove(sbFilter.Length - 4, 4)
                ' Search names its table "Client", so the merge fills the typed Client table. Only
                ' UIDs that are also in the user's list survive the Select below.
                itemDS.Merge(client.Search.GetClientList(status, FromUserRef))

                Dim itemsToAdd() As ClientDataSet.ClientRow
                itemsToAdd = CType(itemDS.Client.Select(sbFilter.ToString), ClientDataSet.ClientRow())
                f.Merge(CType(itemsToAdd, DataRow()))
            Else
                f.Merge(client.Search.GetClientList(status, FromUserRef))
            End If

            For Each cr As ClientDataSet.ClientRow In f.Client
TryClientReassignWork:
                ' Load replaces client.DB with this client's data, so Client(0) below is the
                ' client in hand.
                If client.Load(cr.ClientRef, "") = True Then
                    Dim t As String = ""
                    ' Each of the three roles is checked separately, so a user who holds two of
                    ' them has both moved and both noted.
                    If client.DB.Client(0).Admin1Ref = FromUserRef Then
                        client.DB.Client(0).Admin1Ref = toUserRef
                        t = t & "Client Administrator changed to " & toUserName
                    End If
                    If client.DB.Client(0).Admin2Ref = FromUserRef Then
                        client.DB.Client(0).Admin2Ref = toUserRef
                        t = t & "Client Administrator (2nd) changed to " & toUserName
                    End If
                    If client.DB.Client(0).Advisor = FromUserRef Then
                        client.DB.Client(0).Advisor = toUserRef
                        t = t & "Client Advisor changed to " & toUserName
                    End If

                    ' The same save also moves the client's eligible products and tasks, using the
                    ' same status rule.
                    t = t & ProccessProducts(client, status, FromUserRef, toUserRef, toUserName)
                    t = t & ProccessTasks(client, status, FromUserRef, toUserRef, toUserName)
                    client.Save(False, t, True)
                    icount += 1
                Else
                    ' Retry jumps back to reload the same row. Cancel records the client's
                    ' Salutation and moves on.
                    Dim sDialogResult As Microsoft.VisualBasic.MsgBoxResult = DataAccess.MsgBox(client.m_LastErrorUserMessage, MsgBoxStyle.RetryCancel, "Error loading client")
                    If sDialogResult = Microsoft.VisualBasic.MsgBoxResult.Retry Then
                        GoTo TryClientReassignWork
                    End If

                    errList = errList & "Failed to load client " & cr.Salutation & vbCrLf
                End If
                RaiseEvent Progess(CInt(100 / f.Client.Rows.Count * icount))
            Next
        End If

        icount = 0
        'transfer proucts .. but only if user clicks to clients or products
        If Transfer = ItemsToTransfer.Clients Or Transfer = ItemsToTransfer.Products Then
            Dim ds As DataSet
            If Not itemUIDs Is Nothing AndAlso itemUIDs.Length > 0 Then
                Dim itemDS As DataSet = client.Search.GetProductList(status, FromUserRef)
                Dim sbFilter As New StringBuilder
                Dim uidColumn As String
                ' In client mode the UIDs are client refs, so product rows are matched by
                ' ClientRef. In product mode they are matched by product ID.
                If Transfer = ItemsToTransfer.Clients Then
                    uidColumn = "ClientRef"
                Else
                    uidColumn = "ID"
                End If

                For Each uid As String In itemUIDs
                    sbFilter.Append(uidColumn & " = '" & uid & "' OR ")
                Next
                If sbFilter.Length > 0 Then sbFilter.Remove(sbFilter.Length - 4, 4)

                Dim itemsToAdd() As DataRow
                itemsToAdd = itemDS.Tables(0).Select(sbFilter.ToString)
                ds = New DataSet
                ' Merging a row array into an empty DataSet creates the table only if some rows
                ' exist. When nothing matches, the set has no tables and the check below skips the
                ' pass.
                ds.Merge(itemsToAdd)
            Else
                ds = client.Search.GetProductList(status, FromUserRef)
            End If

            If ds.Tables.Count <> 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
TryProductReassignWork:
                    ' Product rows carry the owning ClientRef. Loading that client moves every
                    ' eligible product and task it has for the from-user, not only the selected
                    ' one. A client with several matching products is loaded once per row.
                    If client.Load(CStr(dr("ClientRef")), "") = True Then
                        Dim t As String = ""
                        t = t & ProccessProducts(client, status, FromUserRef, toUserRef, toUserName)
                        t = t & ProccessTasks(client, status, FromUserRef, toUserRef, toUserName)
                        client.Save(False, t, True)
                        icount += 1
                    Else
                        Dim sDialogResult As Microsoft.VisualBasic.MsgBoxResult = DataAccess.MsgBox(client.m_LastErrorUserMessage, MsgBoxStyle.RetryCancel, "Error loading client")
                        If sDialogResult = Microsoft.VisualBasic.MsgBoxResult.Retry Then
                            GoTo TryProductReassignWork
                        End If

                        errList = errList & "Failed to load client " & CStr(dr("Holder")) & vbCrLf
                    End If
                    RaiseEvent Progess(CInt(100 / ds.Tables(0).Rows.Count * icount))
                Next
            End If
        End If

        'TRANSFER TASKS
        icount = 0
        Dim ds1 As DataSet
        If Not itemUIDs Is Nothing AndAlso itemUIDs.Length > 0 Then
            Dim itemDS As DataSet = client.Search.GetTaskList(status, FromUserRef)
            Dim sbFilter As New StringBuilder
            Dim uidColumn As String
            ' Tasks are matched by ClientRef in client mode, ProductID in product mode, and TaskID
            ' for Tasks or All.
            Select Case Transfer
                Case ItemsToTransfer.Clients
                    uidColumn = "ClientRef"
                Case ItemsToTransfer.Products
                    uidColumn = "ProductID"
                Case Else
                    uidColumn = "TaskID"
            End Select

            For Each uid As String In itemUIDs
                sbFilter.Append(uidColumn & " = '" & uid & "' OR ")
            Next
            If sbFilter.Length > 0 Then sbFilter.Remove(sbFilter.Length - 4, 4)

            Dim itemsToAdd() As DataRow
            itemsToAdd = itemDS.Tables(0).Select(sbFilter.ToString)
            ds1 = New DataSet
            ds1.Merge(itemsToAdd)
        Else
            ds1 = client.Search.GetTaskList(status, FromUserRef)
        End If

        If ds1.Tables.Count <> 0 Then
            For Each dr As DataRow In ds1.Tables(0).Rows
TryTasksReassignWork:
                ' As with products, this moves every outstanding or eligible task the loaded
                ' client has for the from-user.
                If client.Load(CStr(dr("ClientRef")), "") = True Then
                    Dim t As String = ""
                    t = t & ProccessTasks(client, status, FromUserRef, toUserRef, toUserName)
                    client.Save(False, t, True)
                    icount += 1
                Else
                    Dim sDialogResult As Microsoft.VisualBasic.MsgBoxResult = DataAccess.MsgBox(client.m_LastErrorUserMessage, MsgBoxStyle.RetryCancel, "Error loading client")
                    If sDialogResult = Microsoft.VisualBasic.MsgBoxResult.Retry Then
                        GoTo TryTasksReassignWork
                    End If

                    ' Unlike the earlier passes, this records the load error message instead of a
                    ' client name.
                    errList = errList & client.m_LastErrorUserMessage & vbCrLf
                End If
                RaiseEvent Progess(CInt(100 / ds1.Tables(0).Rows.Count * icount))
            Next
        End If

        ' Every skipped load from all three passes is logged in a single call.
        If errList <> "" Then DataAccess.LogError(errList)
        Return True
    End Function

    ''' <summary>
    ''' Walks every product row of the already loaded client and returns notes that each start with
    ''' a comma, so they can be appended straight onto the client note.
    ''' </summary>
    Private Function ProccessProducts(ByVal client As Client, _
                              ByVal status As Search.ItemStatus, _
                              ByVal FromUserRef As String, _
                              ByVal toUserRef As String, _
                              ByVal toUserName As String) As String

        Dim t As String = String.Empty
        For Each p As ClientDataSet.ClientProductsRow In client.DB.ClientProducts
            ' And binds tighter than Or, so this is status = All Or (NewBusiness And no completion
            ' date). That matches the Openonly filter in Search.GetProductList.
            If status = Search.ItemStatus.All Or (p.NewBusiness) And (p.IsNewBusinessCompleteNull) Then 'only transfer o/s products
                If p.Advisor = FromUserRef Then
                    p.Advisor = toUserRef
                    t = t & ",Product Advisor changed to " & toUserName
                End If
                ' Checked apart from Advisor, so a product with the user in both fields has both
                ' changed.
                If p.Advisor2 = FromUserRef Then
                    p.Advisor2 = toUserRef
                    t = t & ",Product Advisor (2nd) changed to " & toUserName
                End If
            End If
        Next

        Return t
    End Function

    ''' <summary>
    ''' Moves the loaded client's tasks held by the from-user and returns comma-led notes, one per
    ''' task.
    ''' </summary>
    Private Function ProccessTasks(ByVal client As Client, _
                             ByVal status As Search.ItemStatus, _
                             ByVal FromUserRef As String, _
                             ByVal toUserRef As String, _
                             ByVal toUserName As String) As String
        Dim t As String = String.Empty
        For Each p1 As ClientDataSet.ClientTasksRow In client.DB.ClientTasks
            ' "Outstanding" is the same value that Search.GetTaskList uses for Openonly.
            If status = Search.ItemStatus.All Or p1.Status = "Outstanding" Then 'only transfer o/s tasks
                If p1.UserRef = FromUserRef Then
                    p1.UserRef = toUserRef
                    t = t & ",Task changed to " & toUserName
                End If
            End If
        Next
        Return t
    End Function


End Class
End Namespace
