' Lists complaints in a grid and lets the user open, add or delete them. Setting ClientRef chooses
' the source: an empty string loads every visible client's complaints from a database query, and
' any other value binds the grid to the loaded client's in-memory Complaint table. Open and delete
' first load the row's client into GlobalApp.ClientData if it is not the current one, then act,
' save where needed and call refreshGrid again. The filter combo reloads the grid only once
' ClientRef has been set, so Nothing means the grid has never been loaded.
Imports System.Data
Imports crmDBA.ClientDataSet
Imports crmDBA

Public Class Complaint

#Region " User Control Methods "
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' The setter passes both this control and the OpenItem button to ScreenUtils.SetReadOnly, so
    ''' that button is handled along with the rest of the screen.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ScreenUtils.SetReadOnly(mReadOnly, Me, Me.OpenItem)
        End Set
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Set ComGrid Style
        GridStyles.SetGridStyle(ComGrid1, False, True)

    End Sub

#End Region
#Region " User Control Fields "
    Private m_ClientRef As String
    ''' <summary>
    ''' Assigning Nothing stores the value without loading the grid. Any string, including "",
    ''' triggers a refresh.
    ''' </summary>
    Public Property ClientRef() As String
        Get
            Return m_ClientRef
        End Get
        Set(ByVal Value As String)
            m_ClientRef = Value
            'Refresh grid
            If Not (m_ClientRef Is Nothing) Then
                refreshGrid()
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Picks between the all-clients database query and the loaded client's table by m_ClientRef. A
    ''' combo index above 0 filters on the selected status text. Index 0 shows both 'Open' and
    ''' 'Closed' in the query branch, and the whole table in the client branch.
    ''' </summary>
    Private Sub refreshGrid()
        Try
            If m_ClientRef = "" Then

                Dim SQL As String = "SELECT Compliaint.*, Client.Salutation, Users.User_Name, Users.Branch FROM (Compliaint INNER JOIN Client ON Compliaint.ClientRef = Client.ClientRef) INNER JOIN Users ON Client.Advisor = Users.UserRef"
                Dim ExtraWhere As String = Nothing
                If FilterComplaint.SelectedIndex > 0 Then
                    ExtraWhere = " WHERE Compliaint.Status='" & FilterComplaint.Text & "'"
                Else
                    ExtraWhere = " WHERE (Compliaint.Status='Open' or Compliaint.Status='Closed')"
                End If

                ' The branch and own-work restrictions are each appended with "and", so both apply
                ' when both flags are set.
                If CurrentUser.View_BranchWorkOnly Then
                    ExtraWhere += " and users.branch = " & dbS(CurrentUser.Branch)
                End If

                If CurrentUser.View_OwnWorkOnly Then
                    ExtraWhere += " and Client.advisor = " & dbS(CurrentUser.UserRef)
                End If

                Dim ds As DataSet = GlobalApp.ClientData.GetSQLData(SQL & ExtraWhere, "")

                ' A Nothing DataSet means the query failed. The grid keeps its previous binding.
                If ds Is Nothing Then
                    MsgBox("Error loading Data, Please check your network connection (see Error log for more details)", MsgBoxStyle.Information, "The Key", False)
                    Exit Sub
                End If

                ComGrid1.DataSource = New BindingSource(ds.Tables(0), Nothing)
            Else
                ' New complaints can only be added here, because CreateComplaint works on the
                ' loaded client.
                NewItem.Visible = True
                If FilterComplaint.SelectedIndex > 0 Then
                    ' This filters the loaded client's table in memory, not the database.
                    ' A view of the rows, as the whole table is bound below: the typed rows' accessors
                    ' throw on the values a complaint leaves empty.
                    ComGrid1.DataSource = New BindingSource(New DataView(GlobalApp.ClientData.DB.Complaint, "Status='" & FilterComplaint.Text & "'", "", DataViewRowState.CurrentRows), Nothing)
                Else
                    ComGrid1.DataSource = New BindingSource(GlobalApp.ClientData.DB.Complaint, Nothing)
                End If
            End If

        Catch ex As Exception
            ShowError(ex, "Error loading complaint data")
        End Try
    End Sub


    Private Sub NewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewItem.Click
        ' Creates the row in the loaded client's data and opens it straight away, using the UID it
        ' returns.
        Dim UID As String = GlobalApp.ClientData.CreateComplaint
        openCom(GlobalApp.ClientData.ClientRef, UID)
    End Sub

    ''' <summary>
    ''' When the complaint belongs to a different client, that client is loaded first. If the load
    ''' fails, no dialog is shown.
    ''' </summary>
    Private Sub openCom(ByVal clientRef As String, ByVal UID As String)
        If clientRef <> GlobalApp.ClientData.ClientRef Then
            If Not LoadClient(clientRef) Then
                LogError("Load client failed, Please check error log for more details", False, True)
                Exit Sub
            End If
        End If
        ' ShowDialog blocks, so the save and refresh below run only after the user closes the
        ' detail form.
        Dim frm As New ComplaintDetail(clientRef, UID)
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
        ' The list of every client's complaints is read from the database, so the change is saved
        ' first, as a delete is.
        If m_ClientRef = "" AndAlso Not SaveClient(False) Then
            LogError("Save client failed, Please check error log for more details", False, True)
        End If
        refreshGrid()
    End Sub

    ''' <summary>
    ''' A missing UID column, or a UID cell holding DBNull, makes the cast throw. The user is then
    ''' asked to select an item.
    ''' </summary>
    Private Sub OpenSelection()
        If Not ComGrid1.CurrentRow Is Nothing Then
            Dim UID As String
            Try
                UID = CType(ComGrid1.Item(ComGrid1.Columns("UID").Index, ComGrid1.CurrentRow.Index).Value, String)
            Catch
                MsgBox("Please select an item", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End Try
            openCom(ComGrid1.Item(ComGrid1.Columns("ComGrid_ClientRef").Index, ComGrid1.CurrentRow.Index).Value.ToString, UID)
        End If
    End Sub

    Private Sub OpenItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenItem.Click
        OpenSelection()
    End Sub

    Private Sub ComGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        OpenSelection()
    End Sub

    Private Sub Complaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not CurrentUser Is Nothing Then
            ' Delete is offered only when working online and the user has both the View_Complance
            ' and Delete_Data rights.
            If Not WorkingOffline AndAlso CurrentUser.View_Complance AndAlso CurrentUser.Delete_Data Then
                DeleteItem.Visible = True
            Else
                DeleteItem.Visible = False
            End If
            ' Setting index 1 raises SelectedIndexChanged. This refreshes the grid only if
            ' ClientRef was already assigned.
            FilterComplaint.SelectedIndex = 1
        End If
    End Sub

    Private Sub DeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If MsgBox("Are you sure you want to delete the currently selected complaint?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            DeleteSelection()
        End If
    End Sub

    ''' <summary>
    ''' If no row matches the client and UID pair, nothing is deleted, but the client is still saved
    ''' and the grid refreshed. Delete only marks the row, and SaveClient writes the removal.
    ''' </summary>
    Private Sub DeleteCom(ByVal clientRef As String, ByVal UID As String)
        If clientRef <> GlobalApp.ClientData.ClientRef Then
            If Not LoadClient(clientRef) Then
                LogError("Load client failed, Please check error log for more details", False, True)
                Exit Sub
            End If
        End If
        Dim r As ComplaintRow = GlobalApp.ClientData.DB.Complaint.FindByClientRefUID(clientRef, UID)
        If Not r Is Nothing Then
            r.Delete()
        End If
        If Not SaveClient(False) Then
            LogError("Save client failed, Please check error log for more details", False, True)
            Exit Sub
        End If
        refreshGrid()
    End Sub

    ''' <summary>
    ''' Unlike OpenSelection, there is no CurrentRow check. With no row selected, the exception
    ''' falls into the Catch and shows the same prompt.
    ''' </summary>
    Private Sub DeleteSelection()
        Dim UID As String
        Try
            UID = CType(ComGrid1.Item(ComGrid1.Columns("UID").Index, ComGrid1.CurrentRow.Index).Value, String)
        Catch
            MsgBox("Please select an item", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End Try
        DeleteCom(CType(ComGrid1.Item(ComGrid1.Columns("ComGrid_ClientRef").Index, ComGrid1.CurrentRow.Index).Value, String), UID)
    End Sub

    Private Sub FilterComplaint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterComplaint.SelectedIndexChanged
        ' Ignores changes made before ClientRef is set, including the one Complaint_Load causes.
        If Not m_ClientRef Is Nothing Then refreshGrid()
    End Sub

    Private Sub ComGrid1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ComGrid1.CellMouseDoubleClick
        OpenSelection()
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its own error dialog for cell values it
    ''' cannot display. Cancel stops the failing operation.
    ''' </summary>
    Private Sub ComGrid1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles ComGrid1.DataError
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Forwards to the Salutation control's visibility, so a host can hide that column of the view.
    ''' </summary>
    Public Property SalutationVisible() As Boolean
        Get
            Return Salutation.Visible
        End Get
        Set(ByVal value As Boolean)
            Salutation.Visible = value
        End Set
    End Property
End Class
