' A WinForms user control that presents the fact-find screen through IFactFindControl. Loading,
' saving and tab navigation are handed to a FactFindController built in the constructor, and the
' controller's type-change and completeness events are re-raised as the control's own. It also
' lets the user add and remove existing products. A modal AddRemoveExistingProduct dialog returns
' the selected UIDs, rows are created or deleted for them in the controller's ClientData, then the
' product grid reloads and the add/remove buttons are re-evaluated.
Imports crmCommon
Imports crmDBA
Imports crm
Imports crm.FactFindNew
Imports System.ComponentModel

Public Class FactFind
    Implements IFactFindControl
#Region "Controls and Variables"
    ''' <summary>
    ''' WithEvents lets the Handles clauses below subscribe to whatever controller instance is
    ''' assigned here, so assigning through Controller moves the event wiring to the new instance.
    ''' </summary>
    Private WithEvents _objController As IFactFindController
#End Region
#Region "Event Delegates"
    Public Event OnFactFindTypeChanged(ByVal FactFindType As String) Implements IFactFindControl.OnFactFindTypeChanged
    Public Event OnNewMortgageCompleteChanged(ByVal IsComplete As Boolean) Implements IFactFindControl.OnNewMortgageCompleteChanged
    Public Event OnAllCompleteChanged(ByVal IsComplete As Boolean) Implements IFactFindControl.OnAllCompleteChanged
#End Region
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Backing field for ReadOnly, which EnableDisableExistingProductButtons reads when it decides
    ''' whether the product buttons may be enabled.
    ''' </summary>
    Dim mReadOnly As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Without a user the control stops here and Controller stays Nothing, so every member
        ' below that reaches Controller needs the user to be set first. Dispose, the load handler
        ' and TabPlans_Enter check for this case.
        If GlobalApp.User Is Nothing Then Exit Sub


        'Wire up the controller to all display elements in this control.
        Controller = New FactFindController(Me)
    End Sub

#End Region

    Public ReadOnly Property FactFindType() As String Implements IFactFindControl.FactFindType
        Get
            Return Controller.FactFindType
        End Get
    End Property


    Private Property Controller() As IFactFindController
        Get
            Return _objController
        End Get
        Set(ByVal Value As IFactFindController)
            _objController = Value
        End Set

    End Property

    Public ReadOnly Property FactFindTypeIsMortgage() As Boolean Implements IFactFindControl.FactFindTypeIsMortgage
        Get
            Return Controller.FactFindTypeIsMortgage
        End Get
    End Property
    Public Property [ReadOnly]() As Boolean Implements IFactFindControl.[ReadOnly]
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Setting the flag applies it through ScreenUtils at once, but the product buttons
            ' only follow the change the next time EnableDisableExistingProductButtons runs, on
            ' load, on tab entry or after a product refresh.
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

    Public Property ShowIntegrationButtons() As Boolean Implements IFactFindControl.ShowIntegrationButtons
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Sub LoadData(ByVal pobjClientData As crmDBA.Client) Implements IFactFindControl.LoadData
        Controller.LoadData(pobjClientData)
    End Sub

    Public Sub SaveData() Implements IFactFindControl.SaveData
        Controller.SaveData()
    End Sub

    Public Sub NextTabPage() Implements IFactFindControl.NextTabPage
        Controller.NextTabPage()
    End Sub

    ''' <summary>
    ''' The three handlers relay the controller's events unchanged, so a host holding only
    ''' IFactFindControl still receives them.
    ''' </summary>
    Private Sub _objController_OnFactFindTypeChanged(ByVal FactFindType As String) Handles _objController.OnFactFindTypeChanged
        RaiseEvent OnFactFindTypeChanged(FactFindType)
    End Sub

    Private Sub _objController_OnNewMortgageCompleteChanged(ByVal IsComplete As Boolean) Handles _objController.OnNewMortgageCompleteChanged
        RaiseEvent OnNewMortgageCompleteChanged(IsComplete)
    End Sub

    Private Sub _objController_OnAllCompleteChanged(ByVal IsComplete As Boolean) Handles _objController.OnAllCompleteChanged
        RaiseEvent OnAllCompleteChanged(IsComplete)
    End Sub
    Private Sub FactFind_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both blocks need the controller and its loaded client data, so neither runs when
        ' construction stopped early or LoadData has not been called yet.
        If Not Controller Is Nothing AndAlso Not Controller.ClientData Is Nothing Then
            Notes1.SalesInfoUID = Controller.ClientData.CurrentSalesInfoUID
        End If
        If Not Controller Is Nothing AndAlso Not Controller.ClientData Is Nothing Then
            EnableDisableExistingProductButtons()
        End If
        ' Load is re-raised through a private event that implements IFactFindControl.Load, so
        ' interface callers are notified only after the notes and buttons are set up.
        RaiseEvent FactFindControlLoad(sender, e)
    End Sub
    Private Event FactFindControlLoad(ByVal sender As Object, ByVal e As System.EventArgs) Implements IFactFindControl.Load

    '_______________________________________________________________________________________________
    '___________ Add and Remove existing product functionality ___________________________________
    Private Sub AddExistingProductButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExistingProductButton.Click
        ' Arrangements mode with the current client data lets the dialog list the candidate
        ' products.
        Dim objDisplay As AddRemoveExistingProduct = New AddRemoveExistingProduct(AddRemoveExistingProduct.DisplayMode.Add, AddRemoveExistingProduct.ExistingProductMode.Arrangements, _objController.ClientData)
        Dim objResult As DialogResult = objDisplay.ShowDialog()
        If objResult = Windows.Forms.DialogResult.OK Then
            ' Only OK with at least one selection changes data. Cancel or an empty selection leave
            ' ClientData and the grid untouched. The dialog is disposed explicitly because closing
            ' a form shown with ShowDialog does not dispose it.
            If objDisplay.SelectedProducts.Count > 0 Then
                Me.RefreshExistingPlans(AddRemoveExistingProduct.DisplayMode.Add, objDisplay.SelectedProducts.ToArray)
            End If
        End If
        objDisplay.Dispose()
    End Sub

    Private Sub RemoveExistingProductButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveExistingProductButton.Click
        ' Same flow in Remove mode.
        Dim objDisplay As AddRemoveExistingProduct = New AddRemoveExistingProduct(AddRemoveExistingProduct.DisplayMode.Remove, AddRemoveExistingProduct.ExistingProductMode.Arrangements, _objController.ClientData)
        Dim objResult As DialogResult = objDisplay.ShowDialog()
        If objResult = Windows.Forms.DialogResult.OK Then
            If objDisplay.SelectedProducts.Count > 0 Then
                Me.RefreshExistingPlans(AddRemoveExistingProduct.DisplayMode.Remove, objDisplay.SelectedProducts.ToArray)
            End If
        End If
        objDisplay.Dispose()
    End Sub
    Private Sub RefreshExistingPlans(ByVal Mode As AddRemoveExistingProduct.DisplayMode, ByVal ProductList As Object())
        ' For Each casts each element to String. For example, two UIDs in Add mode create two
        ' ffExistingProducts rows, one per UID, before a single grid reload.
        For Each strUID As String In ProductList
            Select Case Mode
                Case AddRemoveExistingProduct.DisplayMode.Add
                    Controller.ClientData.CreateffExistingProductsRow(strUID)
                Case AddRemoveExistingProduct.DisplayMode.Remove
                    Controller.ClientData.DeleteffExistingProductsRow(strUID)
            End Select
        Next

        '' Reload grids.
        ProductList1.LoadData(Controller.ClientData)
        Me.EnableDisableExistingProductButtons()
    End Sub

    Protected Sub EnableDisableExistingProductButtons()

        ' In client mode both buttons are hidden rather than disabled. Otherwise ReadOnly disables
        ' both, whatever products are available.
        If Controller.ClientData.ClientMode = True Then
            Me.AddExistingProductButton.Visible = False
            Me.RemoveExistingProductButton.Visible = False
        Else
            If Me.ReadOnly Then
                Me.AddExistingProductButton.Enabled = False
                Me.RemoveExistingProductButton.Enabled = False
            Else
                '' Disable/enable as necessary.
                Me.AddExistingProductButton.Enabled = (Controller.ClientData.GetProductsToAddToExistingPlans.Tables(0).Rows.Count > 0)
                Me.RemoveExistingProductButton.Enabled = (Controller.ClientData.GetProductsToRemoveFromExistingPlans.Tables(0).Rows.Count > 0)
                ' Working offline turns Remove off even when removable products exist, while Add
                ' keeps its computed state.
                If GlobalApp.WorkingOffline Then
                    Me.RemoveExistingProductButton.Enabled = False
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Entering the plans tab re-evaluates the buttons, so they reflect changes made elsewhere
    ''' since load.
    ''' </summary>
    Private Sub TabPlans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPlans.Enter
        If Not Controller Is Nothing Then
            If Not Controller.ClientData Is Nothing Then Me.EnableDisableExistingProductButtons()
        End If
    End Sub
End Class
