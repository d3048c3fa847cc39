' Shows a two-tab fact-find page of buildings and contents insurance questions, moving each answer
' between the on-screen controls and a crmDBA.Client through named sales-related values. LoadData
' binds the client once, fills the controls and then empties the tab control, so the host must
' then set ShowBuildings and ShowContents to bring the wanted pages back. SaveData writes the same
' named values back to the client. When the user's version setting is Pink, a set of questions is
' hidden and is neither read nor written. Page enabling follows the client's read-only state, and
' two buttons save the answers and hand the client to an integration controller for a quote.
Imports crmDBA
Imports GalnoRix.Intergration

Public Class BuildingsContentsCtl
    Inherits System.Windows.Forms.UserControl

    Public Event FactFindControlValidating()
    ''' <summary>
    ''' Bound once by LoadData and never replaced afterwards; while it is Nothing,
    ''' EnableDisableControls and the Load handler do nothing.
    ''' </summary>
    Dim m_ClientData As crmDBA.Client
    ''' <summary>
    ''' Set by LoadData; SaveData writes nothing until it is True, so a control that was never
    ''' loaded cannot blank the client's stored values.
    ''' </summary>
    Dim m_Loaded As Boolean

    ''' <summary>
    ''' Read only inside LoadData, so setting it after the data is loaded does not change the quote
    ''' buttons.
    ''' </summary>
    Private _ShowIntegrationButtons As Boolean = True
    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal value As Boolean)
            _ShowIntegrationButtons = value
        End Set
    End Property

''' <summary>
''' Setting True inserts the buildings page at position 0, so it comes before the contents page
''' whichever setter runs first; setting False disables its controls and removes it. Setting the
''' same value twice does nothing, because each branch first checks whether the page is already
''' present.
''' </summary>
Property ShowBuildings() As Boolean
        Get

        End Get
        Set(ByVal Value As Boolean)

            If Value Then
                If TabControl1.TabPages.IndexOf(TabBuild) = -1 Then
                    TabControl1.TabPages.Insert(0, TabBuild)
                    ' This enables every control on the page, including the Pink-version ones. The
                    ' hiding and disabling below must therefore come after it, or those questions
                    ' would come back.
                    EnableDisableControls(TabBuild.Controls, True)
                    ' With no user the page is added and enabled, but the Pink-version questions
                    ' stay shown.
                    If IsNothing(GlobalApp.User) Then
                        Exit Property
                    End If
                    If GlobalApp.User.UserSettings().GetCDversion = CommercialDirectorVersion.Pink Then
                        ' Each Pink-hidden question is both hidden and disabled, undoing the
                        ' enabled state that EnableDisableControls gave it just above.
                        Label1.Visible = False
                        Label2.Visible = False
                        lblCostEvid.Visible = False
                        lblBexcess.Visible = False
                        Label11.Visible = False
                        optBflooding.Visible = False
                        optBfloodinfsigns.Visible = False
                        txtCostEvid.Visible = False
                        optBexcess.Visible = False
                        optBgoodRepair.Visible = False

                        Label1.Enabled = False
                        Label2.Enabled = False
                        lblCostEvid.Enabled = False
                        lblBexcess.Enabled = False
                        Label11.Enabled = False
                        optBflooding.Enabled = False
                        optBfloodinfsigns.Enabled = False
                        txtCostEvid.Enabled = False
                        optBexcess.Enabled = False
                        optBgoodRepair.Enabled = False
                    End If
                End If
            Else
                If TabControl1.TabPages.IndexOf(TabBuild) <> -1 Then
                    ' Controls are disabled before the page leaves the tab control, and they stay
                    ' disabled until the page is shown again and re-enabled.
                    EnableDisableControls(TabBuild.Controls, False)
                    TabControl1.TabPages.Remove(TabBuild)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Works like ShowBuildings, but it appends the contents page at the end, and the Pink version
    ''' hides a shorter set of questions.
    ''' </summary>
    Property ShowContents() As Boolean
        Get

        End Get
        Set(ByVal Value As Boolean)

            If Value Then
                If TabControl1.TabPages.IndexOf(TabContents) = -1 Then
                    TabControl1.TabPages.Add(TabContents)
                    EnableDisableControls(TabContents.Controls, True)
                    If IsNothing(GlobalApp.User) Then
                        Exit Property
                    End If
                    If GlobalApp.User.UserSettings().GetCDversion = CommercialDirectorVersion.Pink Then
                        Label21.Visible = False
                        Label22.Visible = False
                        optCcycles.Visible = False
                        optCgardenEq.Visible = False

                        Label21.Enabled = False
                        Label22.Enabled = False
                        optCcycles.Enabled = False
                        optCgardenEq.Enabled = False


                    End If
                End If
            Else

                If TabControl1.TabPages.IndexOf(TabContents) <> -1 Then
                    EnableDisableControls(TabContents.Controls, False)
                    TabControl1.TabPages.Remove(TabContents)
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Runs once per control, because either guard ignores a second call, so a different client
    ''' cannot be bound later. It must come before ShowBuildings and ShowContents, because it clears
    ''' every tab page at the end and because EnableDisableControls does nothing until the client is
    ''' bound.
    ''' </summary>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)

        If m_Loaded Then Exit Sub
        If Not IsNothing(m_ClientData) Then Exit Sub

        m_ClientData = ClientData
        m_Loaded = True
        ' In the Pink version these questions are hidden, so they are neither read nor written.
        ' SaveData uses the same test, so values stored earlier under another version are kept
        ' rather than overwritten with blanks.
        If GlobalApp.User.UserSettings().GetCDversion <> CommercialDirectorVersion.Pink Then
            optBflooding.SetValue(m_ClientData.GetSalesRelatedValue("BldFlooding"))
            optBfloodinfsigns.SetValue(m_ClientData.GetSalesRelatedValue("Bldfloodinfsigns"))
            txtCostEvid.Text = m_ClientData.GetSalesRelatedValue("BldCostEvid")
            optBexcess.SetValue(m_ClientData.GetSalesRelatedValue("BldExcess"))
            optBgoodRepair.SetValue(m_ClientData.GetSalesRelatedValue("BldGoodRepair"))
            optCcycles.SetValue(m_ClientData.GetSalesRelatedValue("ContCycles"))
            optCgardenEq.SetValue(m_ClientData.GetSalesRelatedValue("ContGardenEq"))
        End If
        ' These questions are read in every version.
        optBconvictions.SetValue(m_ClientData.GetSalesRelatedValue("BldConvictions"))
        numRebuildCost.Text = m_ClientData.GetSalesRelatedValue("BldRebuildCost")
        numBcoverRequired.Text = m_ClientData.GetSalesRelatedValue("BldCoverRequired")
        optBaccidental.SetValue(m_ClientData.GetSalesRelatedValue("BldAccidental"))
        optBbusiness.SetValue(m_ClientData.GetSalesRelatedValue("BldBusiness"))
        Me.optBclaims.SetValue(m_ClientData.GetSalesRelatedValue("BldClaims"))
        Me.optBunoccupied.SetValue(m_ClientData.GetSalesRelatedValue("BldUnoccupied"))
        Me.optBrefused.SetValue(m_ClientData.GetSalesRelatedValue("BldRefused"))

        'Contents Tab 
        numCcover.Text = m_ClientData.GetSalesRelatedValue("ContCoverRequired")
        numCexcess.Text = m_ClientData.GetSalesRelatedValue("ContExcess")
        optCaccidental.SetValue(m_ClientData.GetSalesRelatedValue("ContAccidental"))
        optChighRisk.SetValue(m_ClientData.GetSalesRelatedValue("ContHighRisk"))
        optCawayHome.SetValue(m_ClientData.GetSalesRelatedValue("ContAwayHome"))
        optClegal.SetValue(m_ClientData.GetSalesRelatedValue("ContLegal"))
        optChomeEmg.SetValue(m_ClientData.GetSalesRelatedValue("ContHomeEmg"))
        optCclaim.SetValue(m_ClientData.GetSalesRelatedValue("ContClaims"))
        optCfacts.SetValue(m_ClientData.GetSalesRelatedValue("ContFacts"))
        ' Both pages are removed here, and they come back only through ShowBuildings and
        ' ShowContents.
        TabControl1.TabPages.Clear()

        ' Both buttons test the same integration type, portvuBuildContents, with the same client,
        ' so they are always shown or hidden together.
        ButtonContentsQuote.Visible = _ShowIntegrationButtons And
                                      FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.portvuBuildContents, ClientData)

        ButtonHomeQuote.Visible = _ShowIntegrationButtons And
                                  FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.portvuBuildContents, ClientData)
    End Sub

    ''' <summary>
    ''' Writes the answers shown in every version first and the version-dependent ones last. Option
    ''' controls supply their answers through GetValueString, and numeric and text boxes through
    ''' Text. Does nothing before LoadData.
    ''' </summary>
    Public Sub SaveData()
        If m_Loaded Then
            m_ClientData.SetSalesRelatedValue("ContCoverRequired", numCcover.Text)
            m_ClientData.SetSalesRelatedValue("ContExcess", numCexcess.Text)
            m_ClientData.SetSalesRelatedValue("ContAccidental", optCaccidental.GetValueString)
            m_ClientData.SetSalesRelatedValue("ContHighRisk", optChighRisk.GetValueString)
            m_ClientData.SetSalesRelatedValue("ContAwayHome", optCawayHome.GetValueString)
            m_ClientData.SetSalesRelatedValue("ContLegal", optClegal.GetValueString)
            m_ClientData.SetSalesRelatedValue("ContHomeEmg", optChomeEmg.GetValueString)
            m_ClientData.SetSalesRelatedValue("ContClaims", optCclaim.GetValueString)
            m_ClientData.SetSalesRelatedValue("ContFacts", optCfacts.GetValueString)
            m_ClientData.SetSalesRelatedValue("BldConvictions", optBconvictions.GetValueString)
            m_ClientData.SetSalesRelatedValue("BldRebuildCost", numRebuildCost.Text)
            m_ClientData.SetSalesRelatedValue("BldCoverRequired", numBcoverRequired.Text)
            m_ClientData.SetSalesRelatedValue("BldAccidental", optBaccidental.GetValueString)
            m_ClientData.SetSalesRelatedValue("BldBusiness", optBbusiness.GetValueString)
            m_ClientData.SetSalesRelatedValue("BldClaims", optBclaims.GetValueString)
            m_ClientData.SetSalesRelatedValue("BldUnoccupied", optBunoccupied.GetValueString)
            m_ClientData.SetSalesRelatedValue("BldRefused", optBrefused.GetValueString)
            If GlobalApp.User.UserSettings().GetCDversion <> CommercialDirectorVersion.Pink Then
                m_ClientData.SetSalesRelatedValue("BldFlooding", optBflooding.GetValueString)
                m_ClientData.SetSalesRelatedValue("Bldfloodinfsigns", optBfloodinfsigns.GetValueString)
                m_ClientData.SetSalesRelatedValue("BldCostEvid", txtCostEvid.Text)
                m_ClientData.SetSalesRelatedValue("BldExcess", optBexcess.GetValueString)
                m_ClientData.SetSalesRelatedValue("BldGoodRepair", optBgoodRepair.GetValueString)
                m_ClientData.SetSalesRelatedValue("ContCycles", optCcycles.GetValueString)
                m_ClientData.SetSalesRelatedValue("ContGardenEq", optCgardenEq.GetValueString)
            End If
        End If
    End Sub


    ''' <summary>
    ''' If LoadData has not been called when the control loads, this returns at once, and this
    ''' handler sets neither the read-only state nor any SalesInfoUID.
    ''' </summary>
    Private Sub BuildingsContentsCtl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check if client is read only
        If IsNothing(m_ClientData) Then Exit Sub
        If m_ClientData.ClientReadOnly Then
            ' Goes through the ReadOnly property, which passes the state to ScreenUtils only if
            ' the tab control has pages at that moment; otherwise only the flag is stored.
            [ReadOnly] = True
        End If

        If Not m_ClientData Is Nothing Then
            ' Ties some of the option controls to the client's current sales record; the other
            ' option controls are not given a SalesInfoUID here.
            Me.optBunoccupied.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optBclaims.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optBrefused.SalesInfoUID = m_ClientData.CurrentSalesInfoUID

            Me.optCfacts.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optCawayHome.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optChighRisk.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optCclaim.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optCfacts.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
        End If
    End Sub

    ''' <summary>
    ''' Backing flag for ReadOnly; the DefaultValue attribute tells the designer that False need not
    ''' be serialised.
    ''' </summary>
    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' With no pages, ScreenUtils is not called, and pages added later by ShowBuildings or
            ' ShowContents do not have the flag re-applied here.
            If TabControl1.TabPages.Count > 0 Then
                ScreenUtils.SetReadOnly(mReadOnly, TabControl1)
            End If
        End Set
    End Property

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Raised with no data each time the selected tab changes, so the host can respond when the
        ' selection moves between the buildings and contents pages.
        RaiseEvent FactFindControlValidating()
    End Sub


    ''' <summary>
    ''' Can only lower a request to enable. With True, the controls are enabled only if neither the
    ''' client nor its current sale is read-only, while False disables them regardless. For example,
    ''' bEnabled True with ClientReadOnly False and IsCurrentSaleReadOnly True gives Enabled =
    ''' False. Only the direct children in the collection are changed.
    ''' </summary>
    Private Sub EnableDisableControls(ByRef oControls As Control.ControlCollection, ByVal bEnabled As Boolean)
        If m_ClientData Is Nothing Then Exit Sub

        Dim bClientIsReadOnly As Boolean = m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()


        If bEnabled Then
            bEnabled = Not bClientIsReadOnly
        End If

        For Each oControl As Control In oControls
            oControl.Enabled = bEnabled
        Next

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHomeQuote.Click
        ' Saving first means the integration controller receives the answers now on screen rather
        ' than the values stored at load.
        Me.SaveData()
        ' The button is disabled during the call so it cannot be pressed again; if the controller
        ' raises an exception, the line that re-enables it is not reached.
        Me.ButtonHomeQuote.Enabled = False
        FactFindStandardIntegrationController.Home(m_ClientData)
        Me.ButtonHomeQuote.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContentsQuote.Click
        ' Same save, disable, call and re-enable sequence as the home quote button, but for a
        ' contents quote.
        Me.SaveData()
        Me.ButtonContentsQuote.Enabled = False
        FactFindStandardIntegrationController.Contents(m_ClientData)
        Me.ButtonContentsQuote.Enabled = True

    End Sub
End Class
