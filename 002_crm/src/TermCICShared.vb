''' <summary>
''' A user control that shows or hides the PanelGuar and PanelIncreasing panels to match the current
''' selections and the combined read-only state. ClientData must be set before the optGura and
''' cboBasis handlers act; until then they return without changes. Each handler works out the
''' read-only state, updates its panel's visibility and enablement, then raises
''' FactFindControlValidating so the host can revalidate. The calculate button only raises
''' CalcClick, so the host does the calculation.
''' </summary>
Public Class TermCICShared
    Inherits System.Windows.Forms.UserControl

    Public Event CalcClick()
    Public Event FactFindControlValidating()

    Private m_ClientData As crmDBA.Client

    Public Property ClientData() As crmDBA.Client
        Get
            Return m_ClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            m_ClientData = Value
        End Set
    End Property

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private mReadOnly As Boolean = False

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ' Passes the new flag and this control to ScreenUtils.SetReadOnly; the handlers below
            ' also read mReadOnly whenever they re-enable a panel.
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

    Private _ShowIntegrationButtons As Boolean = True

    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal value As Boolean)
            _ShowIntegrationButtons = value
        End Set
    End Property


    Private Sub optGura_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optGura.ValueChanged
        ' Without a client there is no read-only state to check, so the panel keeps its state and
        ' no validation event is raised.
        If m_ClientData Is Nothing Then
            Exit Sub
        End If

        ' True if any one of the three read-only sources is set.
        Dim ReadOnlyData As Boolean = mReadOnly Or (m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly())

        ' The panel shows only while optGura is False; if optGura is True, the panel is hidden and
        ' disabled whatever the read-only state.
        PanelGuar.Visible = Not optGura.GetValue
        PanelGuar.Enabled = Not optGura.GetValue

        ' Only a panel that was just enabled can be narrowed to read-only, so a hidden panel
        ' always stays disabled.
        If PanelGuar.Enabled Then
            PanelGuar.Enabled = Not ReadOnlyData
        End If

        RaiseEvent FactFindControlValidating()
    End Sub

    Private Sub cboBasis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBasis.SelectedIndexChanged
        If m_ClientData Is Nothing Then
            Exit Sub
        End If

        Dim ReadOnlyData As Boolean = mReadOnly Or (m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly())

        ' Matches the exact text; any other basis, including no selection, hides and disables
        ' PanelIncreasing.
        If cboBasis.Text = "Increasing" Then
            PanelIncreasing.Visible = True
            PanelIncreasing.Enabled = Not ReadOnlyData
        Else
            PanelIncreasing.Visible = False
            PanelIncreasing.Enabled = False
        End If

        RaiseEvent FactFindControlValidating()

    End Sub

    Private Sub btnTermCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTermCalc.Click
        RaiseEvent CalcClick()
    End Sub

    Private Sub TermCICShared_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
