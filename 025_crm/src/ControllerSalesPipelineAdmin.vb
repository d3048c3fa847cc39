''' <summary>
''' Ties a sales pipeline list view, its filter view and an open-sale button together, once both the
''' user object and the current user exist. The constructor loads the filter's advisor and branch
''' choices from the current user's settings, then fills the list from a database search. Each
''' filter change queries again and is passed on through OnFilterChanged. Selecting a row enables
''' opening, and opening a sale loads its client if needed, records the chosen sales record and
''' moves to a client screen.
''' </summary>
Public Class ControllerSalesPipelineAdmin


    Public Event OnFilterChanged()

#Region " Properties "

    Dim WithEvents m_ViewList As ViewSalesPipelineList = Nothing
    Dim WithEvents m_ViewFilter As ViewSalesPipelineFilter = Nothing
    Dim WithEvents m_OpenSaleButton As Button = Nothing

    ''' <summary>
    ''' Set only after both filter lists are loaded, so selection events raised while they load do
    ''' not query; if there is no current user it stays False and filter changes never refresh the
    ''' list.
    ''' </summary>
    Dim m_Initialized As Boolean = False

#End Region

#Region " Constructor "

    Sub New(ByVal ViewList As ViewSalesPipelineList, ByVal ViewFilter As ViewSalesPipelineFilter, ByVal OpenSaleButton As Button)
        ' When either user object is Nothing, no view is stored and no data is loaded.
        If Not GlobalApp.User Is Nothing Then
            If Not GlobalApp.CurrentUser Is Nothing Then
                m_ViewList = ViewList
                m_ViewFilter = ViewFilter
                m_OpenSaleButton = OpenSaleButton

                ' The advisor list is seeded with the user's own reference; whether it is editable
                ' and whether "All" is offered follow the user's advisor and own-work-only flags.
                ViewFilter.LoadAdvisorData(GlobalApp.CurrentUser.UserRef, GlobalApp.CurrentUser.Advisor, GlobalApp.CurrentUser.View_OwnWorkOnly)
                ' Branch-restricted users get only their own branch, while everyone else gets
                ' "all", which the branch list treats as every branch.
                ViewFilter.LoadBranchData(CStr(IIf(GlobalApp.CurrentUser.View_BranchWorkOnly, GlobalApp.CurrentUser.Branch, "all")))
                m_Initialized = True

                PopulateSalesList()
            End If
        End If

    End Sub

#End Region

#Region " Populate Sales "

    Private Sub FilterChanged() Handles m_ViewFilter.OnAdvisorSelected, m_ViewFilter.OnBranchSelected, m_ViewFilter.OnMonthsSelected
        If m_Initialized Then PopulateSalesList()
        ' Raised even before initialisation, so listeners can refresh on every filter event.
        RaiseEvent OnFilterChanged()
    End Sub

    Public ReadOnly Property SalesDisplayed() As Integer
        Get
            ' Returns 0 when no list view was stored, as happens when the constructor found no
            ' current user.
            If Not m_ViewList Is Nothing Then Return m_ViewList.SalesDisplayed
            Return 0
        End Get
    End Property

    Private Sub PopulateSalesList()
        If Not GlobalApp.CurrentUser Is Nothing Then
            Dim dba As New crmDBA.Clients.Search(GlobalApp.ClientData.DBsetting)

            Dim month As String = String.Empty
            ' The month text is sent only while the months check box is ticked; otherwise an empty
            ' string is passed.
            If m_ViewFilter.MonthsCheckBox.Checked Then
                month = m_ViewFilter.MonthsComboBox.Text
            End If

            ' Only the first table of the returned result set is bound to the list.
            m_ViewList.Data = dba.GetPipelineSales(m_ViewFilter.SelectedAdvisor, m_ViewFilter.SelectedBranch, GlobalApp.CurrentUser.Advisor, month).Tables(0)

        End If
    End Sub

#End Region

#Region " ReadOnly / No Mortgage Housing "
    ''' <summary>
    ''' Always reads False and ignores assignments.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

#End Region

#Region " Select Sale "

    Private Sub SaleSelected() Handles m_ViewList.OnRowSelected
        ' The button, and the list's own open action, are enabled only while a row is selected.
        m_OpenSaleButton.Enabled = Not m_ViewList.SelectedRow Is Nothing
        m_ViewList.OpenEnabled = m_OpenSaleButton.Enabled
    End Sub

    Private Sub m_OpenSaleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_OpenSaleButton.Click
        OpenSelectedSale()
    End Sub

    Private Sub m_ViewList_OnOpen() Handles m_ViewList.OnOpen
        OpenSelectedSale()
    End Sub

    Private Sub OpenSelectedSale()
        Dim OK As Boolean = True
        ' Expects the selected row to carry ClientRef and UID columns.
        Dim clientRef As String = CStr(m_ViewList.SelectedRow("ClientRef"))

        Dim alreadyLoaded As Boolean = False
        ' Only the first loaded client record is compared, and an empty client table counts as not
        ' loaded.
        If GlobalApp.ClientData.DB.Client.Count > 0 Then
            alreadyLoaded = (GlobalApp.ClientData.DB.Client(0).ClientRef = clientRef)
        End If

        If alreadyLoaded = False Then
            ' The loaded client's data is saved before a different client replaces it.
            GlobalApp.ClientData.Save(False, "", True)
            OK = GlobalApp.LoadClient(clientRef)
            If OK = False Then
                ' On a failed load the last error is shown and no screen change follows.
                GlobalFunctions.MsgBox(GlobalApp.LastError, MsgBoxStyle.Information, "The Key", False)
            End If
        End If

        If OK = True Then
            Dim salesInfoUid As String = CStr(m_ViewList.SelectedRow("UID"))
            GlobalApp.ClientData.CurrentSalesInfoUID = salesInfoUid

            ' A completed fact-find goes to the products screen; otherwise the fact-find screen
            ' opens with "unconditional".
            If GlobalApp.ClientData.FactFindCompleted Then
                Main.MoveToScreen("ClientProducts", "")
            Else
                Main.MoveToScreen("ClientFactfind", "unconditional")
            End If

        End If
    End Sub

#End Region

End Class
