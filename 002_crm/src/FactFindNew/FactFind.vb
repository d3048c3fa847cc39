' A Windows Forms user control that hosts a fact-find screen and hands loading, saving, tab
' movement and type queries to a controller chosen when it is built. The controller is chosen from
' the current user's CD version. Completion and type-change events from the controller are
' re-raised unchanged, so callers subscribe only to this control. The control itself runs the
' existing-products buttons: a dialog picks products, matching rows are added to or deleted from
' the controller's client data, and then the product list is reloaded and the button states are
' recomputed. The Load and plans-tab handlers skip their work while the controller or its client
' data is Nothing.
#Region "Imports"

Imports System
Imports System.Windows.Forms

#End Region

Namespace FactFindNew
Public Class FactFind
	Inherits System.Windows.Forms.UserControl
	Implements IFactFindControl

	#Region "Private Member Variables"
	''' <summary>
	''' WithEvents lets the Handles clauses below bind to whichever controller is assigned, and
	''' assigning a new one rewires those handlers to it.
	''' </summary>
	Private WithEvents _objController As IFactFindController
	''' <summary>
	''' Defaults to True and reaches the controller only inside LoadData, so changing it after
	''' loading has no effect until the next LoadData.
	''' </summary>
	Private _ShowIntegrationButtons As Boolean = True

	#End Region

	#Region "Properties"

	Private Property Controller() As IFactFindController
		Get
			Return _objController
		End Get
		Set(ByVal Value As IFactFindController)
			_objController = Value
		End Set
	End Property

	''' <summary>
	''' Needs a controller; if none was assigned in the constructor, this access throws a
	''' NullReferenceException.
	''' </summary>
	Public ReadOnly Property FactFindType() As String Implements IFactFindControl.FactFindType
		Get
			Return Controller.FactFindType
		End Get
	End Property

	Public ReadOnly Property FactFindTypeIsMortgage() As Boolean Implements IFactFindControl.FactFindTypeIsMortgage
		Get
			Return Controller.FactFindTypeIsMortgage
		End Get
	End Property

	Private mReadOnly As Boolean = False
	Public Property [ReadOnly]() As Boolean Implements IFactFindControl.ReadOnly
		Get
			Return mReadOnly
		End Get
		Set(ByVal Value As Boolean)
			' The value is stored and passed to crm.ScreenUtils.SetReadOnly on every set, even
			' when it has not changed.
			mReadOnly = Value
			crm.ScreenUtils.SetReadOnly(mReadOnly, Me)
		End Set
	End Property

	Public Property ShowIntegrationButtons() As Boolean Implements IFactFindControl.ShowIntegrationButtons
		Get
			Return _ShowIntegrationButtons
		End Get
		Set(ByVal value As Boolean)
			_ShowIntegrationButtons = value
		End Set
	End Property

	#End Region

	#Region "Public Methods"

	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' With no user logged on, no controller is created, and every member that delegates to
		' Controller will then fail on Nothing.
		If Not crm.GlobalApp.User Is Nothing Then
			Select Case crm.GlobalApp.User.UserSettings.GetCDversion
				' The user's CD version picks which controller drives the screen. Only eLanvalor
				' gets the Lanvalor controller; every other value gets the standard one.
				Case crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor
					Controller = New crm.FactFindNew.Lanvalor.FactFindController(Me)
                Case Else
                    Controller = New crm.FactFindNew.FactFindController(Me)
            End Select

        End If
    End Sub

	Public Sub LoadData(ByVal pobjClientData As crmDBA.Client) Implements IFactFindControl.LoadData
		' The flag is pushed before LoadData so the controller already has it while it loads the
		' client.
		Controller.ShowIntegrationButtons = _ShowIntegrationButtons
		Controller.LoadData(pobjClientData)
	End Sub

	Public Sub SaveData() Implements IFactFindControl.SaveData
		Controller.SaveData()
	End Sub

	Public Sub NextTabPage() Implements IFactFindControl.NextTabPage
		Controller.NextTabPage()
	End Sub

	#End Region

    #Region "Controller Events"

	Public Event OnAllCompleteChanged(ByVal IsComplete As Boolean) Implements IFactFindControl.OnAllCompleteChanged
	Public Event OnNewMortgageCompleteChanged(ByVal IsComplete As Boolean) Implements IFactFindControl.OnNewMortgageCompleteChanged
	Public Event OnFactFindTypeChanged(ByVal FactFindType As String) Implements IFactFindControl.OnFactFindTypeChanged
	Private Event FactFindControlLoad As IFactFindControl.LoadEventHandler Implements IFactFindControl.Load

	''' <summary>
	''' Forwards the controller's event as this control's own, so the controller can be swapped
	''' without callers re-subscribing.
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

    #End Region

	#Region "cntrolEvents"
	''' <summary>
	''' The notes control gets the current sales info UID, and the buttons are set, only once client
	''' data is present.
	''' </summary>
	Private Sub FactFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		If Not _objController Is Nothing AndAlso Not _objController.ClientData Is Nothing Then
			Notes1.SalesInfoUID = _objController.ClientData.CurrentSalesInfoUID
			EnableDisableExistingProductButtons()
		End If

	End Sub

	Private Sub AddExistingProductButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExistingProductButton.Click
		Dim screen As New crm.AddRemoveExistingProduct(crm.AddRemoveExistingProduct.DisplayMode.Add, crm.AddRemoveExistingProduct.ExistingProductMode.ExistingProducts, _objController.ClientData)
		Dim result As DialogResult

		' The dialog is modal. Cancel, or OK with nothing selected, leaves the client data
		' untouched, and the dialog is disposed either way.
		result = screen.ShowDialog()

		If result = DialogResult.OK Then
			If screen.SelectedProducts.Count > 0 Then
				RefreshExistingPlans(AddRemoveExistingProduct.DisplayMode.Add, screen.SelectedProducts.ToArray())
			End If
		End If
		screen.Dispose()
	End Sub

	Private Sub RemoveExistingProductButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveExistingProductButton.Click
		Dim screen As New crm.AddRemoveExistingProduct(crm.AddRemoveExistingProduct.DisplayMode.Remove, crm.AddRemoveExistingProduct.ExistingProductMode.ExistingProducts, _objController.ClientData)
		Dim result As DialogResult

		result = screen.ShowDialog()

		If result = DialogResult.OK Then
			If screen.SelectedProducts.Count > 0 Then
				RefreshExistingPlans(AddRemoveExistingProduct.DisplayMode.Remove, screen.SelectedProducts.ToArray())
			End If
		End If
		screen.Dispose()
	End Sub

	''' <summary>
	''' Each Object entry is converted to String by the loop variable. Every entry adds or deletes
	''' one existing-product row, and then the list reloads from the same client data.
	''' </summary>
	Private Sub RefreshExistingPlans(ByVal Mode As crm.AddRemoveExistingProduct.DisplayMode, ByVal ProductList As Object())
		Dim strSelectedProduct As String

		For Each strSelectedProduct In ProductList
			Select Case Mode
				Case AddRemoveExistingProduct.DisplayMode.Add
					_objController.ClientData.CreateffExistingProductsRow(strSelectedProduct)
				Case AddRemoveExistingProduct.DisplayMode.Remove
					_objController.ClientData.DeleteffExistingProductsRow(strSelectedProduct)
			End Select
		Next
		ProductList1.LoadData(_objController.ClientData)

		' Recomputed after the change: for example, removing the last removable product leaves the
		' Remove query with zero rows, which disables Remove.
		EnableDisableExistingProductButtons()
	End Sub


	''' <summary>
	''' The rules apply in order: ClientMode hides both buttons; otherwise ReadOnly disables both;
	''' otherwise each button is enabled only if its query's first table has rows. Offline then
	''' always disables Remove. For example, 2 addable rows and 0 removable rows give Add enabled
	''' and Remove disabled.
	''' </summary>
	Protected Sub EnableDisableExistingProductButtons()
		If _objController.ClientData.ClientMode Then
			AddExistingProductButton.Visible = False
			RemoveExistingProductButton.Visible = False
		Else
			If [ReadOnly] Then
				AddExistingProductButton.Enabled = False
				RemoveExistingProductButton.Enabled = False
			Else
				AddExistingProductButton.Enabled = (_objController.ClientData.GetProductsToAddToExistingPlans.Tables(0).Rows.Count > 0)
				RemoveExistingProductButton.Enabled = (_objController.ClientData.GetProductsToRemoveFromExistingPlans.Tables(0).Rows.Count > 0)
				If crm.GlobalApp.WorkingOffline = True Then
					RemoveExistingProductButton.Enabled = False
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Re-checked on every entry to the plans tab, so ReadOnly or offline changes made since the
	''' last check take effect.
	''' </summary>
	Private Sub TabPlans_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPlans.Enter
		If Not Controller Is Nothing AndAlso Not Controller.ClientData Is Nothing Then
			EnableDisableExistingProductButtons()
		End If
	End Sub

	#End Region


End Class
End Namespace
