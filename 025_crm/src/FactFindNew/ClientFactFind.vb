' Shows one client's fact find, passing saving, resizing and summary printing to a controller that
' the constructor creates. Each constructor stores the client and container form, then builds the
' controller and the string builder that the tab-list button keeps between clicks. The mortgage
' sourcing button saves the screen and takes a snapshot before it runs the sourcing integration,
' and it logs the result. On load the screen may switch itself to read-only, and the ReadOnly
' setter applies that state to the listed child controls.
Option Strict On
Option Explicit On

Imports crm.GlobalApp
Namespace FactFindNew
Public Class ClientFactFind
    Inherits crm.BaseScreen

#Region "General Variables"
    Dim MyClientData As crmDBA.Client
    Dim MyContainerForm As Form
    ''' <summary>
    ''' Only the three-argument constructor changes this, and that constructor also passes the same
    ''' value to the controller.
    ''' </summary>
    Dim _ShowIntegrationButtons As Boolean = True
    Private mReadOnly As Boolean = False
    Public Sub New(ByRef pobjClientData As crmDBA.Client, ByVal pobjContainerForm As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MyClientData = pobjClientData
        MyContainerForm = pobjContainerForm
        ' This constructor does not pass the integration-button flag, so the controller is built
        ' without it.
        Me.Controller = New crm.FactFindNew.ClientFactFindController(Me, pobjClientData, pobjContainerForm)
        sb = New System.Text.StringBuilder()

    End Sub
    Public Sub New(ByRef pobjClientData As crmDBA.Client, ByVal pobjContainerForm As Form, ByVal ShowIntegrationButtons As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MyClientData = pobjClientData
        MyContainerForm = pobjContainerForm
        _ShowIntegrationButtons = ShowIntegrationButtons

        Me.Controller = New crm.FactFindNew.ClientFactFindController(Me, pobjClientData, pobjContainerForm, ShowIntegrationButtons)
        sb = New System.Text.StringBuilder()

    End Sub
#End Region

#Region "Declares"
    Dim _objController As crm.FactFindNew.ClientFactFindController
    ''' <summary>
    ''' Created once per screen and never cleared, so each click of the tab-list button adds to the
    ''' text from earlier clicks.
    ''' </summary>
    Dim sb As System.Text.StringBuilder

    Friend Property Controller() As crm.FactFindNew.ClientFactFindController
        Get
            Return _objController
        End Get
        Set(ByVal value As crm.FactFindNew.ClientFactFindController)
            _objController = value
        End Set
    End Property

    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ScreenUtils.SetReadOnly(mReadOnly, Me, ClientSummary1, Notes1, lnkPrevoius, btnPrintPreview, btnFactFindSummary, btnNext)
        End Set
    End Property

#End Region

    Public Overrides Function SaveScreen() As Boolean
        Controller.SaveScreen()
    End Function

    Public Sub MakeNotesVisible()
        ' Runs the controller's resize handler with no sender or event arguments, so its layout
        ' pass is what shows the notes.
        Controller.ClientFactFindResizeHandler(Nothing, Nothing)
    End Sub

    Private Sub btnMortgageLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMortgageLinks.Click
        ' A read-only screen stops here, before anything is printed, saved or sourced.
        If [ReadOnly] Then
            GlobalFunctions.MsgBox("Data is ready only, Sourcing not available", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        If User.UserSettings.GetCDversion = CDversionEnum.JalbevikFullFF Then
            If MessageBox.Show("Do you want to print the Fact Find Summary document prior to sourcing a mortgage?", "Reminder to print Fact Find Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                _objController.FactFindSummaryButtonClickHandler(sender, e)
            End If
        End If

        ' The steps run in a fixed order: optional summary print, save, snapshot, then the
        ' sourcing integration.
        _objController.SaveScreen()
        GlobalFunctions.TakeFFsnapOnLaunchMortgageSourcing()

        If User.UserSettings.GetCDversion = CDversionEnum.CyviNexJALBEVIK Then
            GlobalFunctions.MsgBox("Please ensure that your product research is sorted in initial payment order", MsgBoxStyle.Information, "The Key", False)
        End If

        ' Starts as False and can only become True if Execute assigns it.
        Dim isQuoteOnly As Boolean
        Dim applicantOption As crmLinks.SourcingApplicantOption

        ' Joint clients are sourced as a joint application, and all others as the primary client
        ' only.
        If ClientData.isJoint Then
            applicantOption = crmLinks.SourcingApplicantOption.JointApplication
        Else
            applicantOption = crmLinks.SourcingApplicantOption.PrimaryClientApplication
        End If

        Dim sourcingResult As crmLinks.SourcingIntegration
        sourcingResult = crmLinks.MortgageSourcingIntegration.Execute(ClientData, Links, isQuoteOnly, applicantOption)

        ' A Scenario result logs an MB event with the broker site reference, and a Broker result
        ' logs an event with empty text. Any other result logs nothing.
        Select Case sourcingResult
            Case crmLinks.SourcingIntegration.Scenario
                AddMI(cMI.MiEventTypes.MB, crmLinks.MBLapplication.MTE.GetBrokerSiteRef())
            Case crmLinks.SourcingIntegration.Broker
                AddMI(cMI.MiEventTypes.BrokerSourcing, "")
        End Select

        ' The screen moves to ClientProducts only when sourcing returned a result and it was
        ' quote-only.
        If sourcingResult <> crmLinks.SourcingIntegration.None Then
            If isQuoteOnly Then
                Main.MoveToScreen("ClientProducts", "")
            End If
        End If

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
    End Sub

    Private Sub btnGenerateTabsAvailable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateTabsAvailable.Click
        ' On the first click the screen writes the header and the opening ClientTabs tag. Later
        ' clicks remove the closing pair, so new tabs go inside the list. For example, text ending
        ' "</ClientTabs></OnlineFactFindTabs>" loses those tags, gets any new tab elements, and
        ' then gets both tags back.
        If sb.Length = 0 Then
            sb.Append("<?xml version='1.0' encoding='utf-8'?>")
            sb.Append("<OnlineFactFindTabs>")
            sb.Append("<ClientTabs name='" & User.UserSettings.GetCDversion.ToString() & "' id='" & CInt(User.UserSettings.GetCDversion) & "'>" & vbNewLine)
        Else
            sb.Replace("</ClientTabs></OnlineFactFindTabs>", "")
        End If

        ' Only the first TabControl inside the panel's first child is read. Exit For stops the
        ' loop once that control is handled.
        For Each Control As Control In FactFindPanel.Controls(0).Controls
            If Control.[GetType]() Is GetType(TabControl) Then
                For Each Page As TabPage In DirectCast(Control, TabControl).TabPages
                    ' Tabs whose tab element is already in the text are skipped, so clicking again
                    ' does not duplicate them.
                    If Not sb.ToString().Contains("' id='" & Page.Name & "'/>") Then
                        sb.Append("<tab name='" & Page.Text & "' id='" & Page.Name & "'/>" & vbNewLine)
                    End If
                Next
                Exit For
            End If

        Next

        If Not sb.ToString().Contains("</ClientTabs>") Then
            sb.Append("</ClientTabs>")
        End If
        If Not sb.ToString().Contains("</OnlineFactFindTabs>") Then
            sb.Append("</OnlineFactFindTabs>")
        End If

        ' The finished XML replaces whatever was on the clipboard.
        Clipboard.Clear()
        Clipboard.SetText(sb.ToString())
    End Sub

    Private Sub ClientFactFind_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnGenerateTabsAvailable.Visible = User.IsSupport
        ' With no client, none of the read-only checks run.
        If ClientData Is Nothing Then Return

        Notes1.SalesInfoUID = ClientData.CurrentSalesInfoUID

        ' Sesame users become read-only through their access flag, and other users when the
        ' current sale is closed. Neither branch ever turns read-only off.
        If User.UserSettings.isSesame Then
            If Not [ReadOnly] And CurrentUser.ReadOnly_Access_To_Client_Data Then
                [ReadOnly] = True
            End If
        Else
            If Not [ReadOnly] And Not ClientData.CurrentSaleIsOpen Then
                [ReadOnly] = True
            End If
        End If

        ' The summary button follows the final read-only state.
        btnFactFindSummary.Enabled = Not [ReadOnly]
    End Sub
End Class
End Namespace
