''' <summary>
''' A Windows Forms user control that edits one client's PHI fields. LoadData copies the stored
''' sales-related values into its checkbox, combo, text and option controls, and SaveData writes the
''' same keys back to that client. LoadData must run first: it keeps the client and sets the loaded
''' flag, and until then SaveData does nothing. Event handlers show, hide, enable or disable panels
''' as choices change, and the ReadOnly setting of this control, the client or the current sale
''' always turns enabling off.
''' </summary>
Public Class PHI
    Inherits System.Windows.Forms.UserControl

    Private m_ClientData As crmDBA.Client
    ''' <summary>
    ''' Set by the first LoadData call; it blocks later reloads and stops SaveData from writing
    ''' before a client is held.
    ''' </summary>
    Private m_Loaded As Boolean
    ''' <summary>
    ''' Raised with the checkbox state each time it changes, including when LoadData ticks it.
    ''' </summary>
    Public Event PHIRequired(ByVal bRequired As Boolean)

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Applies the flag to the whole control tree at once; later enabling by the handlers
            ' goes through EnableDisableControls, which checks it again.
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property
    Private mReadOnly As Boolean = False


    Private _ShowIntegrationButtons As Boolean = True
    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(Value As Boolean)
            _ShowIntegrationButtons = Value
        End Set
    End Property

    Public Sub LoadData(ByRef ClientData As crmDBA.Client)

        ' A second call is ignored, so a different client passed later is never picked up.
        If m_Loaded Then Exit Sub
        m_ClientData = ClientData
        m_Loaded = True
        ' Only the exact string "Yes" ticks the box; any other stored value leaves it unchanged.
        ' Ticking it fires CheckedChanged.
        If m_ClientData.GetSalesRelatedValue("PHIselected") = "Yes" Then
            chkPHIRequired.Checked = True
        End If

        numCover.Text = m_ClientData.GetSalesRelatedValue("PHIcover")
        cboBasis.Text = m_ClientData.GetSalesRelatedValue("PHIBasis")
        cboIncrease.Text = m_ClientData.GetSalesRelatedValue("PHIIncrease")
        optGura.SetValue(m_ClientData.GetSalesRelatedValue("PHIGura"))
        optPremiumIncrease.SetValue(m_ClientData.GetSalesRelatedValue("PHIPremiumInc"))
        cboDeferred.Text = m_ClientData.GetSalesRelatedValue("PHIDeferred")
        optWaiver.SetValue(m_ClientData.GetSalesRelatedValue("PHIWaiver"))
        txtHobbies.Text = m_ClientData.GetSalesRelatedValue("PHIHobbies")
        matMaterialFacts.SetValue(m_ClientData.GetSalesRelatedValue("PHIMaterialFact"))
    End Sub

    Public Sub SaveData()

        If Not m_Loaded Then Exit Sub
        ' An unchecked box is stored as an empty string, matching the "Yes"-only test in LoadData.
        If chkPHIRequired.Checked Then m_ClientData.SetSalesRelatedValue("PHIselected", "Yes") Else m_ClientData.SetSalesRelatedValue("PHIselected", "")
        m_ClientData.SetSalesRelatedValue("PHIcover", numCover.Text)
        m_ClientData.SetSalesRelatedValue("PHIBasis", cboBasis.Text)
        m_ClientData.SetSalesRelatedValue("PHIIncrease", cboIncrease.Text)
        m_ClientData.SetSalesRelatedValue("PHIGura", optGura.GetValueString())
        m_ClientData.SetSalesRelatedValue("PHIPremiumInc", optPremiumIncrease.GetValueString())
        m_ClientData.SetSalesRelatedValue("PHIDeferred", cboDeferred.Text)
        m_ClientData.SetSalesRelatedValue("PHIWaiver", optWaiver.GetValueString())
        m_ClientData.SetSalesRelatedValue("PHIHobbies", txtHobbies.Text)
        m_ClientData.SetSalesRelatedValue("PHIMaterialFact", matMaterialFacts.GetValueString())
    End Sub

    Private Sub cboBasis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBasis.SelectedIndexChanged

        ' Only the exact text "Increasing" shows the increasing panel; every other basis hides and
        ' disables it.
        If cboBasis.Text = "Increasing" Then
            EnableDisableControls(PanelIncreasing, True)
            PanelIncreasing.Visible = True
        Else
            EnableDisableControls(PanelIncreasing, False)
            PanelIncreasing.Visible = False
        End If
    End Sub

    Private Sub optGura_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optGura.ValueChanged

        ' The panel is shown when the option is false, the reverse of its value.
        PanelGuar.Visible = Not optGura.GetValue
        EnableDisableControls(PanelGuar, Not optGura.GetValue)
    End Sub

    Private Sub chkPHIRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPHIRequired.CheckedChanged


        EnableDisableControls(GroupBox1, chkPHIRequired.Checked)
        RaiseEvent PHIRequired(chkPHIRequired.Checked)
    End Sub

    Private Sub EnableDisableControls(ByRef oContainer As System.Windows.Forms.Control, ByVal bEnabled As Boolean)
        Dim bReadOnly As Boolean = mReadOnly Or (m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly())
        ' Read-only can only switch enabling off; for example, a request to enable on a read-only
        ' sale becomes False, while a request to disable always applies.
        If bEnabled Then bEnabled = Not bReadOnly
        Dim oControl As System.Windows.Forms.Control
        ' Only direct children are set; deeper controls follow their container's Enabled state.
        For Each oControl In oContainer.Controls
            oControl.Enabled = bEnabled
        Next
        oContainer.Enabled = bEnabled
    End Sub
End Class
