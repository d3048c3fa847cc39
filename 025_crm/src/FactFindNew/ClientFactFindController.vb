' Connects a fact-find screen (ClientFactFind) to a pluggable IFactFindControl obtained from
' GlobalApp.FactFindControlFromSetUp. It places that control inside the screen's FactFindPanel and
' routes the screen's buttons, link and notes to it. Assigning the screen in the constructor does
' all the wiring: the screen's Load and Resize, the control's load and completion events, and the
' button and link clicks, and Dispose unsubscribes that same set. On load the control and notes
' are filled from the client data; on save they write back, and SaveScreen may add a task or a
' snapshot depending on user settings. When the hosting form is a SnapShotViewer, the
' previous-versions link and the notes panel stay hidden.
Namespace FactFindNew

''' <summary>
''' Holds references to controls of the screen; Dispose detaches every handler that the property
''' setters attached.
''' </summary>
Public Class ClientFactFindController : Implements IDisposable

#Region "instance vars"
    ' Flag to detect redundant calls
    Private _blnDisposedValue As Boolean = False
    Private _objClientFactFind As ClientFactFind
    Private _objClientData As crmDBA.Client
    ''' <summary>
    ''' Created by GlobalApp.FactFindControlFromSetUp inside the ClientFactFind setter, not passed
    ''' in by the caller.
    ''' </summary>
    Private _objFactFindControl As IFactFindControl
    Private _objPrintPreviewButton As Button
    Private _objFactFindSummaryButton As Button
    Private _objNextButton As Button
    Private _objPreviousLinkLabelControl As LinkLabel
    Private _objNotes As Notes
    ''' <summary>
    ''' Form hosting the screen; only its type is examined, to tell whether the screen sits in a
    ''' SnapShotViewer.
    ''' </summary>
    Private _objContainerForm As Form
    ''' <summary>
    ''' Handed to the fact-find control at load time and combined into the mortgage-links button
    ''' visibility; True unless the four-argument constructor says otherwise.
    ''' </summary>
    Private _ShowIntegrationButtons As Boolean = True

#End Region

#Region "constructors/destructors"

    ''' <summary>
    ''' ClientFactFind is assigned first because its setter performs all the event wiring;
    ''' ClientData and the container form are only read later, from the Load handler, so assigning
    ''' them after it works.
    ''' </summary>
    Friend Sub New(ByVal pobjClientFactFind As ClientFactFind, ByVal pobjClientData As crmDBA.Client, ByVal pobjContainerForm As Form)
        MyBase.New()
        ClientFactFind = pobjClientFactFind
        ClientData = pobjClientData
        _objContainerForm = pobjContainerForm
    End Sub
    Friend Sub New(ByVal pobjClientFactFind As ClientFactFind, ByVal pobjClientData As crmDBA.Client, ByVal pobjContainerForm As Form, ByVal ShowIntegrationButtons As Boolean)
        ' MyClass.New runs this class's three-argument constructor, so wiring happens before the
        ' flag is stored; the flag is read only when the screen loads.
        MyClass.New(pobjClientFactFind, pobjClientData, pobjContainerForm)
        _ShowIntegrationButtons = ShowIntegrationButtons
    End Sub
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The guard makes repeated Dispose calls harmless, so handlers are removed at most once.
        If Not Me.DisposedValue Then
            If disposing Then
                ' RemoveHandler with a newly built delegate still detaches the earlier one, since
                ' delegates with the same target and method compare equal.
                RemoveHandler _objClientFactFind.Resize, New EventHandler(AddressOf ClientFactFindResizeHandler)
                RemoveHandler _objClientFactFind.Load, New EventHandler(AddressOf ClientFactFindLoadHandler)
                RemoveHandler _objFactFindControl.Load, New IFactFindControl.LoadEventHandler(AddressOf FactFindControlLoadHandler)
                RemoveHandler _objFactFindControl.OnFactFindTypeChanged, New IFactFindControl.OnFactFindTypeChangedEventHandler(AddressOf OnFactFindTypeChanged)
                RemoveHandler _objFactFindControl.OnNewMortgageCompleteChanged, New IFactFindControl.OnNewMortgageCompleteChangedEventHandler(AddressOf OnNewMortgageCompleteChanged)
                RemoveHandler _objFactFindControl.OnAllCompleteChanged, New IFactFindControl.OnAllCompleteChangedEventHandler(AddressOf OnAllCompleteChanged)
                RemoveHandler _objPrintPreviewButton.Click, New EventHandler(AddressOf PrintPreviewButtonClickHandler)
                RemoveHandler _objFactFindSummaryButton.Click, New EventHandler(AddressOf FactFindSummaryButtonClickHandler)
                RemoveHandler _objNextButton.Click, New EventHandler(AddressOf NextButtonClickHandler)
                RemoveHandler _objPreviousLinkLabelControl.LinkClicked, New LinkLabelLinkClickedEventHandler(AddressOf PreviousLinkLabelControlLinkClickedHandler)
            End If
        End If
        Me.DisposedValue = True
    End Sub
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "properties"

    Private Property DisposedValue() As Boolean
        Get
            Return _blnDisposedValue
        End Get
        Set(ByVal Value As Boolean)
            _blnDisposedValue = Value
        End Set
    End Property

    ''' <summary>
    ''' SnapShotViewer reads this through the screen's Controller to check for and save changes.
    ''' </summary>
    Friend Property ClientData() As crmDBA.Client
        Get
            Return _objClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            _objClientData = Value
        End Set
    End Property
    Private Property ClientFactFind() As ClientFactFind
        Get
            Return _objClientFactFind
        End Get
        Set(ByVal Value As ClientFactFind)
            'own events
            _objClientFactFind = Value
            ' Wiring happens in this setter, so assigning the property a second time would add
            ' another fact-find control and a duplicate set of handlers; the constructor assigns
            ' it once.
            AddHandler _objClientFactFind.Resize, New EventHandler(AddressOf ClientFactFindResizeHandler)
            AddHandler _objClientFactFind.Load, New EventHandler(AddressOf ClientFactFindLoadHandler)
            'fact find control created using reflection
            FactFindControl = GlobalApp.FactFindControlFromSetUp
            'events of FactFindControl (assume it will raise these events)
            AddHandler _objFactFindControl.Load, New IFactFindControl.LoadEventHandler(AddressOf FactFindControlLoadHandler)
            AddHandler _objFactFindControl.OnFactFindTypeChanged, New IFactFindControl.OnFactFindTypeChangedEventHandler(AddressOf OnFactFindTypeChanged)
            AddHandler _objFactFindControl.OnNewMortgageCompleteChanged, New IFactFindControl.OnNewMortgageCompleteChangedEventHandler(AddressOf OnNewMortgageCompleteChanged)
            AddHandler _objFactFindControl.OnAllCompleteChanged, New IFactFindControl.OnAllCompleteChangedEventHandler(AddressOf OnAllCompleteChanged)
            'add fact find control to the form
            Me.ClientFactFind.FactFindPanel.Controls.Add(_objFactFindControl)
            'controls to be passed to fact find control
            PrintPreviewButton = Me._objClientFactFind.btnPrintPreview
            ' Each button and link property attaches its click handler in its own setter, so these
            ' assignments are what connect the screen's controls to this controller.
            FactFindSummaryButton = Me._objClientFactFind.btnFactFindSummary
            ' The summary button is shown only when the user's FactFindSummaryTemplate setting is
            ' non-empty, the same setting whose value the click handler passes to
            ' CreateDocFromRef.
            FactFindSummaryButton.Visible = GlobalApp.User.GetValue("FactFindSummaryTemplate", "") <> String.Empty
            NextButton = Me._objClientFactFind.btnNext
            PreviousLinkLabelControl = Me._objClientFactFind.lnkPrevoius
            NotesControl = Me._objClientFactFind.Notes1
        End Set
    End Property
    Private Property FactFindControl() As IFactFindControl
        Get
            Return _objFactFindControl
        End Get
        Set(ByVal Value As IFactFindControl)
            _objFactFindControl = Value
        End Set
    End Property
    ''' <summary>
    ''' Print preview button - frequent occurrences in fact finding
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property PrintPreviewButton() As Button
        Get
            Return _objPrintPreviewButton
        End Get
        Set(ByVal Value As Button)
            _objPrintPreviewButton = Value
            AddHandler _objPrintPreviewButton.Click, New EventHandler(AddressOf PrintPreviewButtonClickHandler)
        End Set
    End Property
    ''' <summary>
    ''' Fact find summary button - frequent occurrences in fact finding
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property FactFindSummaryButton() As Button
        Get
            Return _objFactFindSummaryButton
        End Get
        Set(ByVal Value As Button)
            _objFactFindSummaryButton = Value
            AddHandler _objFactFindSummaryButton.Click, New EventHandler(AddressOf FactFindSummaryButtonClickHandler)
        End Set
    End Property
    ''' <summary>
    ''' Next button - frequent occurrences in fact finding
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property NextButton() As Button
        Get
            Return _objNextButton
        End Get
        Set(ByVal Value As Button)
            _objNextButton = Value
            AddHandler _objNextButton.Click, New EventHandler(AddressOf NextButtonClickHandler)
        End Set
    End Property
    ''' <summary>
    ''' Previous link label control - frequent occurrences in fact finding
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property PreviousLinkLabelControl() As LinkLabel
        Get
            Return _objPreviousLinkLabelControl
        End Get
        Set(ByVal Value As LinkLabel)
            _objPreviousLinkLabelControl = Value
            AddHandler _objPreviousLinkLabelControl.LinkClicked, New LinkLabelLinkClickedEventHandler(AddressOf PreviousLinkLabelControlLinkClickedHandler)
        End Set
    End Property
    Private Property NotesControl() As Notes
        Get
            Return _objNotes
        End Get
        Set(ByVal Value As Notes)
            _objNotes = Value
        End Set
    End Property

#End Region

#Region " PrivateMethods"

    ''' <summary>
    ''' The fact-find control writes its fields before the notes are saved; SaveScreen, the summary
    ''' and previous-versions handlers, and print preview for editable clients all call this first.
    ''' </summary>
    Private Sub SaveData()
        FactFindControl.SaveData()
        NotesControl.SaveNotesSettings()
    End Sub

#End Region

#Region " Friend "

    ''' <summary>
    ''' Flushes the screen into the client dataset, then acts only on pending changes: GetChanges
    ''' returns Nothing when no row was added, modified or deleted, so an untouched screen skips the
    ''' reminder, the task and the snapshot.
    ''' </summary>
    Friend Sub SaveScreen()
        SaveData()
        If IsNothing(ClientData.DB.GetChanges) Then Exit Sub ' no need for saving changes on screen if the data never changed anything
        ' For Lanvalor, an incomplete fact find shows a reminder and creates a Meeting
        ' Outcome task. The task is due 24 hours from now and is assigned to the client's advisor.
        If GlobalApp.User.UserSettings().GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then
            If Not ClientData.FactFindCompleted Then
                GlobalFunctions.MsgBox("The Fact Find is not completed. Please ensure you book a follow up meeting with your client.", MsgBoxStyle.Information, "The Key", False)
                ' Automaticly create a task of type Meeting Outcome
                GlobalApp.ClientData.CreateTask("", "", "Meeting Outcome", "", 0, Now.AddHours(24).ToString, GlobalApp.ClientData.DB.Client(0).Advisor, "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)
            End If
        End If

        ' Stays False unless a check below finds a change; the checks run only when the
        ' FFsnapChanges setting is exactly "True".
        Dim SaveSnapshot As Boolean
        If GlobalApp.User.GetValue("FFsnapChanges", "") = "True" Then
            ' VB gives And higher precedence than Or, so the ClientReadOnly = False test applies
            ' only to the Client row, and changes to Client2, the mortgage fact-find row or the
            ' first ffProperty row count even for a read-only client. Or does not short-circuit,
            ' so every one of these rows is read.
            If Not ClientData.DB.Client2(0).RowState = DataRowState.Unchanged _
            Or Not ClientData.MortgageFactFindRow.RowState = DataRowState.Unchanged _
            Or Not ClientData.DB.Client(0).RowState = DataRowState.Unchanged And ClientData.ClientReadOnly = False _
            Or Not ClientData.DB.ffProperty(0).RowState = DataRowState.Unchanged Then
                SaveSnapshot = True
            End If
            ' GetChanges builds a dataset holding only changed rows, so any added, modified or
            ' deleted insurance row counts; commitments are checked the same way below.
            If ClientData.DB.GetChanges.Tables("ffInsurance").Rows.Count > 0 Then
                SaveSnapshot = True
            End If
            If ClientData.DB.GetChanges.Tables("ffCommitments").Rows.Count > 0 Then
                SaveSnapshot = True
            End If
            If SaveSnapshot Then
                ' At most one snapshot is saved per call, however many of the checks matched.
                ClientData.SaveFactFindSnaphot("FF Changed")
            End If
        End If

    End Sub
#End Region

#Region "event handlers"

    Friend Sub ClientFactFindLoadHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Print preview is offered when a custom mortgage template is configured or the standard
        ' templates are in use, matching the two branches of the print handler.
        PrintPreviewButton.Visible = GlobalApp.User.GetValue("FFMortTemplate", "") <> "" Or GlobalApp.User.GetValue("FactFindStandard", "") = "True"
        ' The previous-versions link is hidden inside a snapshot viewer; the comparison is on the
        ' exact type, not on derived forms.
        Me.ClientFactFind.lnkPrevoius.Visible = Not _objContainerForm.GetType Is GetType(SnapShotViewer)
        FactFindControl.ShowIntegrationButtons = _ShowIntegrationButtons
        FactFindControl.LoadData(_objClientData)
        ' Notes become read-only if the screen, the client or the current sale is read-only; any
        ' one of the three suffices.
        NotesControl.ReadOnly = Me.ClientFactFind.ReadOnly Or GlobalApp.ClientData.ClientReadOnly Or GlobalApp.ClientData.IsCurrentSaleReadOnly()
        NotesControl.LoadNotes(_objClientData, "")
    End Sub
    Friend Sub ClientFactFindResizeHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Depends on the primary monitor's width, not the window size: on a 1024-pixel-wide screen
        ' the notes stay hidden, on 1280 they show, unless the host is a snapshot viewer.
        NotesControl.Visible = Screen.PrimaryScreen.Bounds.Width > 1035 And Not _objContainerForm.GetType Is GetType(SnapShotViewer)
    End Sub

#Region "event handlers for FactFindControl (IFactFindControl control)"
    ''' <summary>
    ''' method to be called when the FactFindControl signals it's Load event 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FactFindControlLoadHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Permission-based hiding runs once the fact-find control has loaded, so it also covers
        ' the controls inside FactFindPanel. The field is passed (HideControls takes it ByRef): the
        ' property's setter would build and load another fact-find control on the copy-back.
        GlobalApp.User.HideControls(Me._objClientFactFind)
    End Sub
    ''' <summary>
    ''' method to be called when the FactFindControl signals it's OnFactFindTypeChanged event 
    ''' </summary>
    ''' <param name="FactFindType"></param>
    ''' <remarks></remarks>
    Private Sub OnFactFindTypeChanged(ByVal FactFindType As String)
        ' Both the integration flag and the control's mortgage check must be true; a screen built
        ' with ShowIntegrationButtons False never shows the button, whatever the type.
        Me.ClientFactFind.btnMortgageLinks.Visible = _ShowIntegrationButtons And FactFindControl.FactFindTypeIsMortgage
    End Sub
    Private Sub OnNewMortgageCompleteChanged(ByVal IsComplete As Boolean)
        ' MortgageTabComplete ties the button to the new-mortgage section being complete, and leaves it
        ' unchanged for read-only clients. Always enables it in any case. Other sourcing options do
        ' not change it here.
        If GlobalApp.User.UserSettings().FactFindMortgageSourcingAvailable = SystemInfo.UserSettings.eFFsourcingOption.MortgageTabComplete Then
            If GlobalApp.ClientData.ClientReadOnly = False Then
                Me.ClientFactFind.btnMortgageLinks.Enabled = IsComplete
            End If
        ElseIf GlobalApp.User.UserSettings().FactFindMortgageSourcingAvailable = SystemInfo.UserSettings.eFFsourcingOption.Always Then
            Me.ClientFactFind.btnMortgageLinks.Enabled = True
        End If
    End Sub
    Private Sub OnAllCompleteChanged(ByVal IsComplete As Boolean)
        ' FullFactFindComplete ties the button to every section being complete, not just the mortgage
        ' section.
        If GlobalApp.User.UserSettings().FactFindMortgageSourcingAvailable = SystemInfo.UserSettings.eFFsourcingOption.FullFactFindComplete Then
            If GlobalApp.ClientData.ClientReadOnly = False Then
                Me.ClientFactFind.btnMortgageLinks.Enabled = IsComplete
            End If
        End If
    End Sub
#End Region

#Region " Button Event Handlers"
    ''' <summary>
    ''' Saves unconditionally, unlike print preview, which skips saving for read-only clients.
    ''' </summary>
    Friend Sub FactFindSummaryButtonClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        '1 save
        SaveData()
        '2 call templates
        GlobalApp.CreateDocFromRef(GlobalApp.User.GetValue("FactFindSummaryTemplate", ""))
    End Sub
    ''' <summary>
    ''' Saves and stores locally only for editable clients, then picks a template from the fact-find
    ''' type; the usage event at the end is logged whether or not a template was found.
    ''' </summary>
    Private Sub PrintPreviewButtonClickHandler(ByVal Sender As Object, ByVal e As EventArgs)
        If ClientData.ClientReadOnly = False Then
            SaveData()
            GlobalApp.LocalSave()
        End If
        Dim n As String
        ' Standard mode matches the type exactly and uses fixed file names in the config folder:
        ' "MortgageProt" uses FFMortGITemplate.doc, "Prot" uses FFGITemplate.doc, and a type such
        ' as "Secured LoanProt" falls through to the message.
        If GlobalApp.User.GetValue("FactFindStandard", "") = "True" Then
            Select Case FactFindControl.FactFindType
                Case "Mortgage"
                    GlobalApp.CreateDoc(ClientData, "Fact Find", FileLocations.ConfigFilePath & "FFMortTemplate.doc", "", False, False)
                Case "MortgageGI", "MortgageProt"
                    GlobalApp.CreateDoc(ClientData, "Fact Find", FileLocations.ConfigFilePath & "FFMortGITemplate.doc", "", False, False)
                Case "GI", "Prot"
                    GlobalApp.CreateDoc(ClientData, "Fact Find", FileLocations.ConfigFilePath & "FFGITemplate.doc", "", False, False)
                Case "Secured Loan"
                    GlobalApp.CreateDoc(ClientData, "Fact Find", FileLocations.ConfigFilePath & "FFSLTemplate.doc", "", False, False)
                Case "Secured LoanGI"
                    GlobalApp.CreateDoc(ClientData, "Fact Find", FileLocations.ConfigFilePath & "FFSLGITemplate.doc", "", False, False)
                Case Else
                    GlobalFunctions.MsgBox("Template not available", MsgBoxStyle.Information, "The Key", False)
            End Select
        Else
            If GlobalApp.User.UserSettings().GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then
                ' This version uses a lower-cased exact match, with template paths taken from user
                ' settings; any type outside the three listed shows the message with the type
                ' name.
                Select Case FactFindControl.FactFindType.ToLower
                    Case "protectiononly"
                        GlobalApp.CreateDoc(ClientData, String.Empty, GlobalApp.User.GetValue("FFGITemplate", ""), "", False, True)
                    Case "mortgagelooking", "mortgagefound"
                        GlobalApp.CreateDoc(ClientData, String.Empty, GlobalApp.User.GetValue("FFMortTemplate", ""), "", False, True)
                    Case Else
                        GlobalFunctions.MsgBox("Template not available for factfind type : " & FactFindControl.FactFindType.ToLower, MsgBoxStyle.Information, "The Key", False)
                End Select
            ElseIf FactFindControl.FactFindType.Contains("Mortgage") Then
                If FactFindControl.FactFindType.Contains("GI") Or FactFindControl.FactFindType.Contains("Prot") Then
                    GlobalApp.CreateDoc(ClientData, String.Empty, GlobalApp.User.GetValue("FFMortGITemplate", ""), "", False, True)
                Else
                    GlobalApp.CreateDoc(ClientData, String.Empty, GlobalApp.User.GetValue("FFMortTemplate", ""), "", False, True)
                End If
            ElseIf FactFindControl.FactFindType.Contains("Secured Loan") Then
                If FactFindControl.FactFindType.Contains("GI") Or FactFindControl.FactFindType.Contains("Prot") Then
                    GlobalApp.CreateDoc(ClientData, String.Empty, GlobalApp.User.GetValue("FFSLGITemplate", ""), "", False, True)
                Else
                    GlobalApp.CreateDoc(ClientData, String.Empty, GlobalApp.User.GetValue("FFSLTemplate", ""), "", False, True)
                End If
            Else
                If FactFindControl.FactFindType.Contains("GI") Or FactFindControl.FactFindType.Contains("Prot") Then
                    GlobalApp.CreateDoc(ClientData, String.Empty, GlobalApp.User.GetValue("FFGITemplate", ""), "", False, True)
                Else
                    GlobalFunctions.MsgBox("Template not available", MsgBoxStyle.Information, "The Key", False)
                End If
            End If
        End If
        ' The usage event records the fact-find type, with an asterisk when an editable,
        ' incomplete fact find is printed outside the snapshot viewer, so "Mortgage" becomes
        ' "Mortgage*".
        n = FactFindControl.FactFindType
        If ClientData.ClientReadOnly = False AndAlso _objContainerForm.GetType Is GetType(SnapShotViewer) = False AndAlso ClientData.FactFindCompleted = False Then
            n = n & "*"
        End If
        GlobalApp.AddMI(cMI.MiEventTypes.Fact_Find_Printed, n)
    End Sub
    ''' <summary>
    ''' Saves before opening the versions dialog; the dialog is disposed afterwards because a form
    ''' shown with ShowDialog is hidden, not disposed, when it closes.
    ''' </summary>
    Private Sub PreviousLinkLabelControlLinkClickedHandler(ByVal Sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        SaveData()
        'show versions
        Dim frm As New VersionViewer
        frm.ShowDialog()

        If Not frm Is Nothing Then
            frm.Dispose()
            frm = Nothing
        End If
    End Sub
    Private Sub NextButtonClickHandler(ByVal Sender As Object, ByVal e As EventArgs)
        ' Tab navigation belongs to the fact-find control; this handler only forwards the click.
        FactFindControl.NextTabPage()
    End Sub
#End Region
#End Region

End Class
End Namespace
