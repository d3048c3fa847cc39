''' <summary>
''' Form that passes list data, optionally with a filter, to a controller wired to its three child
''' views, and shows the instruction text the controller raises when a list is selected.
''' </summary>
Public Class ViewConfigurableListSelectValuesList
  Private WithEvents mController As ControllerConfigurableListSelectValuesList
  Public Sub LoadData(ByVal data As crmDBA.UserData.ListsDataTable)
    Me.mController.LoadData(data)
  End Sub
  Public Sub LoadData(ByVal data As crmDBA.UserData.ListsDataTable, ByVal filter As String)
    Me.mController.LoadData(data, filter)
  End Sub
  Private Sub ViewConfigurableListSelectValuesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub
  Private Sub mController_OnSelectedListInstructions(ByVal Instructions As String) Handles mController.OnSelectedListInstructions
    lblInstructions.Text = Instructions
  End Sub
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Me.mController = New ControllerConfigurableListSelectValuesList(Me.ViewConfigurableList1, Me.ViewConfigurableListValuesList1, Me.ViewEditStrip1)

  End Sub

End Class
