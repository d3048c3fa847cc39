' A user control that joins a task list with an edit strip through a nested controller. The
' control builds the controller in its Load handler and then passes in the ProductId and ReadOnly
' values it has stored. Setting either value before Load only stores it, and Load applies it
' afterwards. The controller binds the list to the current client's task table and enables Edit
' while a row is selected. Edit and New open a task detail dialog. After the dialog closes in
' writable mode, the controller raises OnTaskChanged, and the control raises its own OnTaskChanged
' in turn.
Imports crmDBA

Public Class ViewTaskListAdmin

#Region "Events"

    Public Event OnTaskChanged()

#End Region

#Region "Controller"

    Class ControllerTaskListAdmin

#Region "Events"

        Public Event OnTaskChanged()

#End Region

#Region "Properties and Variables"

        ''' <summary>
        ''' Both views are declared WithEvents so that the Handles clauses below attach to them once
        ''' they are assigned.
        ''' </summary>
        Private WithEvents m_ViewList As ViewTaskList = Nothing
        Private WithEvents m_ViewEditStrip As IViewEditStrip = Nothing
        ''' <summary>
        ''' OnRowSelected caches the selected row here, and Edit does nothing while it is Nothing.
        ''' </summary>
        Private m_SelectedClientTasksRow As ClientDataSet.ClientTasksRow = Nothing

#End Region

        ''' <summary>
        ''' The private parameterless constructor makes callers supply both views.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Sub New(ByVal ViewList As ViewTaskList, ByVal ViewEditStrip As IViewEditStrip)
            m_ViewList = ViewList
            m_ViewEditStrip = ViewEditStrip

            ' Without client data the list stays unbound and New is not enabled here.
            If GlobalApp.ClientData IsNot Nothing Then
                m_ViewList.Data = GlobalApp.ClientData.DB.ClientTasks
                m_ViewEditStrip.NewEnabled = True
            End If
        End Sub

#Region "View"

#Region "View List Events"

        Private Sub m_ViewList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_ViewList.DoubleClick
            ' A double-click reuses the edit path, so it also opens a dialog only when a row is
            ' selected.
            m_ViewEditStrip_OnEditClick()
        End Sub

        Private Sub m_ViewList_OnRowSelected() Handles m_ViewList.OnRowSelected
            m_SelectedClientTasksRow = m_ViewList.SelectedRow

            If m_SelectedClientTasksRow Is Nothing Then
                m_ViewEditStrip.EditEnabled = False
            Else
                m_ViewEditStrip.EditEnabled = True
            End If
        End Sub

#End Region

#Region "View Edit Strip Events"


        ''' <summary>
        ''' The strip's edit button and the list's own OnEdit event both run this handler.
        ''' </summary>
        Private Sub m_ViewEditStrip_OnEditClick() Handles m_ViewEditStrip.OnEditClick, m_ViewList.OnEdit
            If m_SelectedClientTasksRow IsNot Nothing Then
                Using TaskDetail As New crm.TaskDetail(mProductId, m_SelectedClientTasksRow.TaskID)
                    TaskDetail.ShowDialog()
                    ' The dialog still opens in read-only mode, but no change is reported
                    ' afterwards.
                    If Not mReadOnly Then
                        RaiseEvent OnTaskChanged()
                    End If
                End Using
            End If
        End Sub

        Private Sub m_ViewEditStrip_OnNewClick() Handles m_ViewEditStrip.OnNewClick, m_ViewList.OnNew
            If mReadOnly Then
                Exit Sub
            End If
            ' The new task's ID comes from CreateTask before the dialog opens, and the dialog then
            ' works on that ID.
            Dim TaskID As String = GlobalApp.ClientData.CreateTask(mProductId)

            Using TaskDetail As New crm.TaskDetail(mProductId, TaskID)
                TaskDetail.ShowDialog()

                If Not mReadOnly Then
                    RaiseEvent OnTaskChanged()
                End If

                ' The task is looked up by the client reference and the new ID so the list can
                ' select it. If no row is found, the selection stays as it was.
                Dim row As ClientDataSet.ClientTasksRow = GlobalApp.ClientData.DB.ClientTasks.FindByClientRefTaskID(GlobalApp.ClientData.ClientRef, TaskID)

                If row IsNot Nothing Then
                    m_ViewList.SelectedRow = row
                End If
            End Using
        End Sub

#End Region

#End Region

        Private mReadOnly As Boolean = False
        Public Property [ReadOnly]() As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                ' New needs both writable mode and loaded client data, while Delete depends only
                ' on the read-only flag.
                m_ViewEditStrip.NewEnabled = Not value AndAlso GlobalApp.ClientData IsNot Nothing
                m_ViewEditStrip.DeleteEnabled = Not value
            End Set
        End Property

        Private mProductId As String = String.Empty
        <ComponentModel.Browsable(False)> _
        Public Property ProductId() As String
            Get
                Return mProductId
            End Get
            Set(ByVal value As String)
                mProductId = value
                ' The value is kept for the dialogs and CreateTask and is also passed to the list.
                m_ViewList.ProductId = mProductId
            End Set
        End Property

    End Class

#End Region

    ''' <summary>
    ''' This stays Nothing until Load runs, so the property setters check it before forwarding.
    ''' </summary>
    Private WithEvents mController As ControllerTaskListAdmin = Nothing

    Private Sub ViewTaskListAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.mController = New ControllerTaskListAdmin(Me.ViewTaskList1, Me.ViewEditStrip1)
        ' These two lines apply any values that were set before Load.
        mController.ProductId = mProductId
        mController.ReadOnly = mReadOnly

    End Sub

    Private mProductId As String = String.Empty
    <ComponentModel.Browsable(False)> _
    Public Property ProductId() As String
        Get
            Return mProductId
        End Get
        Set(ByVal value As String)
            mProductId = value
            If mController IsNot Nothing Then
                mController.ProductId = mProductId
            End If
        End Set
    End Property

    Private mReadOnly As Boolean = False
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            If mController IsNot Nothing Then
                mController.ReadOnly = mReadOnly
            End If

        End Set
    End Property

    ''' <summary>
    ''' Passes the controller's change notification on to this control's listeners.
    ''' </summary>
    Private Sub ControllerTaskListAdmin_OnTaskChanged() Handles mController.OnTaskChanged
        RaiseEvent OnTaskChanged()
    End Sub

    Public ReadOnly Property TasksDisplayed() As Integer
        Get
            ' Reads the count straight from the list view.
            Return ViewTaskList1.TasksDisplayed
        End Get
    End Property

End Class
