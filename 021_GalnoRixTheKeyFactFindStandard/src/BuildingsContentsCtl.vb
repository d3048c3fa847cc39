' A Windows Forms user control that holds buildings and contents insurance questions on two tab
' pages, backed by the sales-related values of one client record. LoadData must run first: it
' stores the client once, fills every field from its value key, clears all tab pages and sets
' whether the quote buttons are visible. ShowBuildings and ShowContents then put the pages back
' and enable their controls, following the client's read-only state. SaveData writes each field
' back under the same key. The quote buttons save first and then pass the client to the
' integration controller.
Imports crm.Template.BaseClasses
Imports crmDBA
Imports crmDBA.DataAccess
Imports crm.GlobalApp
Imports crmCommon.ApplicationEvents.Eventing
Imports GalnoRix.Intergration
Imports crmLinks

Namespace Insurance
Partial Public Class BuildingsContentsCtl
    Inherits System.Windows.Forms.UserControl

#Region "Public Events"

    ''' <summary>
    ''' Raised on every tab change so the host can validate the fact find.
    ''' </summary>
    Public Event FactFindControlValidating()

#End Region

#Region "Private Variables"
    ''' <summary>
    ''' Client whose sales-related values back every field; LoadData sets it once and does not
    ''' replace it.
    ''' </summary>
    Private m_ClientData As crmDBA.Client
    ''' <summary>
    ''' Set by LoadData; SaveData checks it so nothing is written before values have been loaded.
    ''' </summary>
    Private m_Loaded As Boolean
#End Region


#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

    Public Property ShowBuildings() As Boolean
        Get
        End Get
        Set(ByVal Value As Boolean)
            ' Insert at index 0 keeps buildings ahead of contents whatever order the two
            ' properties are set in; if the page is already present nothing happens, so repeated
            ' sets are harmless.
            If Value Then
                If TabControl1.TabPages.IndexOf(TabBuild) = -1 Then
                    TabControl1.TabPages.Insert(0, TabBuild)
                    EnableDisableControls(TabBuild.Controls, True)
                    If IsNothing(crm.GlobalApp.User) Then
                        Exit Property
                    End If
                Else
                    Exit Property
                End If
            Else
                If TabControl1.TabPages.IndexOf(TabBuild) <> -1 Then
                    ' Controls are disabled before the page is taken off the tab control.
                    EnableDisableControls(TabBuild.Controls, False)
                    TabControl1.TabPages.Remove(TabBuild)
                Else
                    Exit Property
                End If
            End If
        End Set
    End Property

    Public Property ShowContents() As Boolean
        Get
        End Get
        Set(ByVal Value As Boolean)

            ' Contents is appended at the end, so it always follows the buildings page when both
            ' are shown.
            If Value Then
                If TabControl1.TabPages.IndexOf(TabContents) = -1 Then
                    TabControl1.TabPages.Add(TabContents)
                    ' Controls can still end up disabled here for a read-only client or sale, or
                    ' for an excess amount whose option is No.
                    EnableDisableControls(TabContents.Controls, True)
                Else
                    Exit Property
                End If
            Else
                If TabControl1.TabPages.IndexOf(TabContents) <> -1 Then
                    EnableDisableControls(TabContents.Controls, False)

                    TabControl1.TabPages.Remove(TabContents)
                Else
                    Exit Property
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs once: if it has already loaded, or a client is already stored, the call returns and the
    ''' first client stays in use.
    ''' </summary>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)
        If m_Loaded Then
            Exit Sub
        End If

        If Not IsNothing(m_ClientData) Then
            Exit Sub
        End If
        m_ClientData = ClientData

        m_Loaded = True
        ' Each control reads the value stored under its key; SaveData writes the same key strings,
        ' so a key renamed on only one side breaks the round trip.
        ExcessViewComboBox.Text = m_ClientData.GetSalesRelatedValue("BldExcessView")
        optBflooding.SetValue(m_ClientData.GetSalesRelatedValue("BldFlooding"))
        optBfloodinfsigns.SetValue(m_ClientData.GetSalesRelatedValue("Bldfloodinfsigns"))
        txtCostEvid.Text = m_ClientData.GetSalesRelatedValue("BldCostEvid")

        ' The amount box beside this option is shown or hidden by optBexcess_ValueChanged.
        optBexcess.SetValue(m_ClientData.GetSalesRelatedValue("BldExcess"))
        BldVoluntaryExcessNumberBox.Text = m_ClientData.GetSalesRelatedValue("BldExcessAmount")

        optBgoodRepair.SetValue(m_ClientData.GetSalesRelatedValue("BldGoodRepair"))
        optBconvictions.SetValue(m_ClientData.GetSalesRelatedValue("BldConvictions"))
        numRebuildCost.Text = m_ClientData.GetSalesRelatedValue("BldRebuildCost")

        numBcoverRequired.Text = m_ClientData.GetSalesRelatedValue("BldCoverRequired")
        optBaccidental.SetValue(m_ClientData.GetSalesRelatedValue("BldAccidental"))

        optBbusiness.SetValue(m_ClientData.GetSalesRelatedValue("BldBusiness"))
        optBclaims.SetValue(m_ClientData.GetSalesRelatedValue("BldClaims"))
        optBunoccupied.SetValue(m_ClientData.GetSalesRelatedValue("BldUnoccupied"))
        optBrefused.SetValue(m_ClientData.GetSalesRelatedValue("BldRefused"))

        BldContExistingOption.SetValue(m_ClientData.GetSalesRelatedValue("BldContExistingCover"))

        'Contents.............
        numCcover.Text = m_ClientData.GetSalesRelatedValue("ContCoverRequired")
        optCaccidental.SetValue(m_ClientData.GetSalesRelatedValue("ContAccidental"))
        ContentsExcessOption.SetValue(m_ClientData.GetSalesRelatedValue("ContExcessRequired"))
        numCexcess.Text = m_ClientData.GetSalesRelatedValue("ContExcess")

        optChighRisk.SetValue(m_ClientData.GetSalesRelatedValue("ContHighRisk"))
        optCawayHome.SetValue(m_ClientData.GetSalesRelatedValue("ContAwayHome"))
        optClegal.SetValue(m_ClientData.GetSalesRelatedValue("ContLegal"))
        optChomeEmg.SetValue(m_ClientData.GetSalesRelatedValue("ContHomeEmg"))
        optCclaim.SetValue(m_ClientData.GetSalesRelatedValue("ContClaims"))
        optCfacts.SetValue(m_ClientData.GetSalesRelatedValue("ContFacts"))
        optCcycles.SetValue(m_ClientData.GetSalesRelatedValue("ContCycles"))
        optCgardenEq.SetValue(m_ClientData.GetSalesRelatedValue("ContGardenEq"))


        ' Leaves no pages showing, so the host must set ShowBuildings or ShowContents afterwards
        ' to display anything.
        TabControl1.TabPages.Clear()

        ' Both buttons use the same NetQuote visibility check for this client.
        ButtonContentsQuote.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.NetQuote, m_ClientData)
        ButtonHomeQuote.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.NetQuote, m_ClientData)
    End Sub

    ''' <summary>
    ''' Option controls are saved through GetValueString and number or text boxes as raw text;
    ''' fields on a removed tab page are still saved because the controls keep their values.
    ''' </summary>
    Public Sub SaveData()
        If Not m_Loaded Then
            Exit Sub
        End If

        ' Keys here match the ones read in LoadData.
        m_ClientData.SetSalesRelatedValue("BldExcessView", ExcessViewComboBox.Text)
        m_ClientData.SetSalesRelatedValue("BldConvictions", optBconvictions.GetValueString())
        m_ClientData.SetSalesRelatedValue("BldRebuildCost", numRebuildCost.Text)

        m_ClientData.SetSalesRelatedValue("BldCoverRequired", numBcoverRequired.Text)
        m_ClientData.SetSalesRelatedValue("BldAccidental", optBaccidental.GetValueString())

        m_ClientData.SetSalesRelatedValue("BldBusiness", optBbusiness.GetValueString())
        m_ClientData.SetSalesRelatedValue("BldClaims", optBclaims.GetValueString())
        m_ClientData.SetSalesRelatedValue("BldUnoccupied", optBunoccupied.GetValueString())
        m_ClientData.SetSalesRelatedValue("BldRefused", optBrefused.GetValueString())

        'new fields 

        m_ClientData.SetSalesRelatedValue("BldFlooding", optBflooding.GetValueString())

        m_ClientData.SetSalesRelatedValue("Bldfloodinfsigns", optBfloodinfsigns.GetValueString())
        m_ClientData.SetSalesRelatedValue("BldCostEvid", txtCostEvid.Text)

        m_ClientData.SetSalesRelatedValue("BldExcess", optBexcess.GetValueString())
        m_ClientData.SetSalesRelatedValue("BldExcessAmount", BldVoluntaryExcessNumberBox.Text)

        m_ClientData.SetSalesRelatedValue("BldGoodRepair", optBgoodRepair.GetValueString())

        m_ClientData.SetSalesRelatedValue("BldContExistingCover", BldContExistingOption.GetValueString())

        'Contents
        m_ClientData.SetSalesRelatedValue("ContCoverRequired", numCcover.Text)
        m_ClientData.SetSalesRelatedValue("ContAccidental", optCaccidental.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContExcessRequired", ContentsExcessOption.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContExcess", numCexcess.Text)

        m_ClientData.SetSalesRelatedValue("ContHighRisk", optChighRisk.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContAwayHome", optCawayHome.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContLegal", optClegal.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContHomeEmg", optChomeEmg.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContClaims", optCclaim.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContFacts", optCfacts.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContCycles", optCcycles.GetValueString())
        m_ClientData.SetSalesRelatedValue("ContGardenEq", optCgardenEq.GetValueString())

    End Sub

    ''' <summary>
    ''' Does nothing until a client is stored; a read-only client sets the ReadOnly property.
    ''' </summary>
    Private Sub BuildingsContentsCtl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Load Values

        If IsNothing(m_ClientData) Then
            Exit Sub
        End If

        If m_ClientData.ClientReadOnly Then
            [ReadOnly] = True
        End If

        If Not m_ClientData Is Nothing Then
            ' Passes the current sale's id to these option controls.
            optBunoccupied.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            optBclaims.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            optBrefused.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            optCfacts.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            optCawayHome.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            optChighRisk.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            optCclaim.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            optCfacts.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
        End If
    End Sub

    ''' <summary>
    ''' Backing field for ReadOnly.
    ''' </summary>
    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ' The value is only applied to the child controls when at least one tab page exists;
            ' with no pages it is just stored.
            If TabControl1.TabPages.Count > 0 Then
                crm.ScreenUtils.SetReadOnly(mReadOnly, TabControl1)
            End If
        End Set
    End Property

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Enables or disables each control directly in the collection; nested controls are not
    ''' visited. Returns at once if no client is stored.
    ''' </summary>
    Private Sub EnableDisableControls(ByRef oControls As Control.ControlCollection, ByVal bEnabled As Boolean)
        Dim ctl As Control
        If m_ClientData Is Nothing Then
            Exit Sub
        End If

        'If we are in read only client, don't allow anything to be enabled
        If (m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly) Then
            bEnabled = False
        End If
        For Each ctl In oControls
            ctl.Enabled = bEnabled
            ' Each excess amount box stays disabled while its own Yes/No option is not set,
            ' matching the ValueChanged handlers below.
            If ctl.Name = "BldVoluntaryExcessNumberBox" Then
                If bEnabled AndAlso optBexcess.GetValue = False Then
                    ctl.Enabled = False
                End If
            ElseIf ctl.Name = "numCexcess" Then
                If bEnabled AndAlso ContentsExcessOption.GetValue = False Then
                    ctl.Enabled = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves first so the integration sees the current answers; the button is disabled during the
    ''' call so it cannot be clicked again meanwhile.
    ''' </summary>
    Private Sub ButtonHomeQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHomeQuote.Click
        SaveData()
        ButtonHomeQuote.Enabled = False
        FactFindStandardIntegrationController.Home(m_ClientData)
        ButtonHomeQuote.Enabled = True
    End Sub

    ''' <summary>
    ''' Same order as the home quote: save, disable, call the integration, enable again.
    ''' </summary>
    Private Sub ButtonContentsQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonContentsQuote.Click
        SaveData()
        ButtonContentsQuote.Enabled = False
        FactFindStandardIntegrationController.Contents(m_ClientData)
        ButtonContentsQuote.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows and enables the voluntary excess amount and its label only while the option is set to
    ''' Yes.
    ''' </summary>
    Private Sub optBexcess_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optBexcess.ValueChanged
        BldVoluntaryExcessNumberBox.Visible = optBexcess.GetValue
        BldVoluntaryExcessNumberBox.Enabled = optBexcess.GetValue
        BldExcessHowMuchLabel.Visible = optBexcess.GetValue
    End Sub

    Private Sub BldContExistingOption_ValueChanged(ByVal sender As Object, ByVal bChangedValue As Boolean) Handles BldContExistingOption.ValueChanged
        ' A reminder is shown only when the option is visible, set to Yes and the client is not in
        ' client mode.
        If BldContExistingOption.Visible And BldContExistingOption.GetValue = True Then
            If m_ClientData.ClientMode = False Then
                DataAccess.MsgBox("Remember to enter details of all existing policies in the Existing Plans tab of the Fact Find.", MsgBoxStyle.Information, "The Key")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows and enables the contents excess amount and its label only while the option is set to
    ''' Yes.
    ''' </summary>
    Private Sub ContentsExcessOption_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles ContentsExcessOption.ValueChanged
        numCexcess.Visible = ContentsExcessOption.GetValue
        numCexcess.Enabled = ContentsExcessOption.GetValue
        ContExcessHowMuchLabel.Visible = ContentsExcessOption.GetValue
    End Sub

End Class
End Namespace
