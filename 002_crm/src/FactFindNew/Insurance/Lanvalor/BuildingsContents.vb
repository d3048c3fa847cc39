Namespace FactFindNew.Insurance.Lanvalor
''' <summary>
''' Fact-find panel for buildings and contents needs; Controller must be set before validation or
''' cover-exists changes fire.
''' </summary>
Public Class BuildingsContents

    Private _ShowIntegrationButtons As Boolean = True

    ''' <summary>
    ''' Whether we want to show the integration buttons or not, defaults to true
    ''' </summary>
    Public Property ShowIntegrationButtons() As Boolean

        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal Value As Boolean)
            _ShowIntegrationButtons = Value
        End Set
    End Property

    Private _objController As IInsuranceNeedsController

    ''' <summary>
    ''' Controller associated to this
    ''' </summary>
    Public Property Controller() As IInsuranceNeedsController
        Get
            Return _objController
        End Get
        Set(ByVal Value As IInsuranceNeedsController)
            _objController = Value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub MandatoryExtender_ControlValidating() Handles MandatoryExtender.ControlValidating
        Controller.FactFindControlRaiseValidating()
    End Sub

    Private Sub optBCcoverExists_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optBCcoverExists.ValueChanged
        If optBCcoverExists.GetValue = True Then
            ' The existing-policies reminder shows only when cover exists and the client is not in
            ' client mode.
            lblBCCoverExistsMessage.Visible = Not Controller.ClientData.ClientMode
        Else
            lblBCCoverExistsMessage.Visible = False
        End If
    End Sub

    Private Sub BuildingsContents_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Without a controller or client data, the load leaves the voluntary excess sales link
        ' unset instead of failing.
        If Not Controller Is Nothing Then
            If Not Controller.ClientData Is Nothing Then
                optCexcess.SalesInfoUID = Controller.ClientData.CurrentSalesInfoUID
                optCexcess.SalesInfoUID = Controller.ClientData.CurrentSalesInfoUID
            End If
        End If
    End Sub

End Class
End Namespace
