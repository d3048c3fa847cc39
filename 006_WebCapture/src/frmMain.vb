' Hosts an embedded browser that opens a configured address with pre-population XML posted as the
' request body, then in integrated mode reads configured page variables out of each loaded page
' into an insurance quote. The constructor loads settings and the XML template from files beside
' the executable, creating either file with sample defaults when it is missing. It then picks the
' configured integration matching the client's integration type, or in stand-alone mode asks the
' user for link types. Load fires the first navigation, which processes the template only once.
' DocumentCompleted scans each page, first its HTML and then its text, and writes extracted values
' into the quote through reflection. FormClosing drops the quote and raises an error flag when
' nothing was collected. With Option Compare Text, string comparisons made with = and <> in this
' file ignore case.
Option Compare Text

Imports System.Reflection
Imports System.ComponentModel
Imports System.Xml.Schema
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO

Imports System.Windows.Forms.Application

Imports GalnoRix.Intergration

Public Class frmMain
    ''' <summary>
    ''' Indicates whether an error has occurred.
    ''' </summary>
    Public bError As Boolean = False
    ''' <summary>
    ''' Set only in FormClosing, together with bError, when no data was collected; the caller reads
    ''' both after the form closes.
    ''' </summary>
    Public sError As String = False
    ''' <summary>
    ''' Exists only in integrated mode, holding the single quote at index 0; FormClosing removes it
    ''' and the test postback button replaces the whole object.
    ''' </summary>
    Public oIReturnedData As IntergrationReturnedData
    Public Settings As claSettings
    ''' <summary>
    ''' Stays False until SetQuoteValue runs, unless the integration defines no page variables;
    ''' FormClosing keeps the quote only when this is True.
    ''' </summary>
    Dim bAnyDataRetrieved As Boolean
    Dim oRemainingVars As List(Of String)
    Dim bIntegrated As Boolean

    ''' <summary>
    ''' Created only after the settings are loaded, because its directory comes from
    ''' Settings.LogDirectory.
    ''' </summary>
    Dim oLog As claLogger

    ''' <summary>
    ''' Holds the template loaded by VarsFromDisk in PreProcessedXML; btnNavigate_Click turns it
    ''' into ProcessedXML, which becomes the POST body.
    ''' </summary>
    Dim PostVars As claHTTPPostData

    ''' <summary>
    ''' Reused for every page: its URL, title and source fields are overwritten before each FindAll,
    ''' so Match filters against the page just loaded.
    ''' </summary>
    Dim oVMPredicate As VarMatchPredicate
    Dim oIQuote As InsuranceQuote
    Dim oClientInfo As ClientInformation
    ''' <summary>
    ''' The SupportedIntegrations entry whose IntegrationType equals the client's; it stays Nothing
    ''' in stand-alone mode.
    ''' </summary>
    Dim oCurrentIntegration As claSupportedIntegration
    ''' <summary>
    ''' Filled in Load from the quote's runtime type and searched by name in SetQuoteValue.
    ''' </summary>
    Dim Props() As PropertyInfo

    ''' <summary>
    ''' Keeps a second click on Navigate from processing the template again and changing
    ''' ProcessedXML.
    ''' </summary>
    Dim bProcessedPostVars As Boolean

    ''' <summary>
    ''' Written by the popup thread and polled by the NewWindow2 handler on the UI thread.
    ''' </summary>
    Dim IEPopup As frmIEPopup

    ''' <summary>
    ''' The COM browser behind WebBrowser, captured after the first navigation so that its
    ''' NewWindow2 event can be handled here.
    ''' </summary>
    Public WithEvents ActiveXBrowser As SHDocVw.WebBrowser

#Region "Setup/startup"
#Region "initialisation"
    ''' <summary>
    ''' oCInfo may be Nothing only in stand-alone mode, because integrated mode reads its
    ''' IntegrationType. The constructor throws when the client's integration is not configured or
    ''' when no insurance is selected, so the form is never shown in those cases.
    ''' </summary>
    Public Sub New(ByRef oCInfo As ClientInformation, ByVal bIsIntegrated As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Both objects must exist before VarsFromDisk, since SetDefaults writes into Settings and
        ' the template is loaded into PostVars.PreProcessedXML.
        Settings = New claSettings
        PostVars = New claHTTPPostData

        ' Any missing file is first created with defaults, and then both are read back from disk.
        VarsFromDisk( _
            Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\WebCapture.Settings.xml", _
            Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\WebCapture.Template.xml")

        'instantiate the claLogger class.
        oLog = New claLogger(Settings.LogDirectory)
        oLog.logLine("*** Loaded Application Settings from: " & Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\WebCapture.Settings.xml", 0)
        oLog.logLine("*** Loaded Pre Population Template XML from: " & Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\WebCapture.Template.xml", 0)

        If Settings.Debug = True Then
            MessageBox.Show( _
            "The program is set to write a debug log to " & Settings.LogDirectory & " - Please take care to make sure this does not grow too large.", _
            "Debug Mode", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Exclamation)
        End If

        ' The quote is placed in the returned data now, so values later set on oIQuote by
        ' reflection reach the caller through oIReturnedData.
        If bIsIntegrated Then
            oIQuote = New InsuranceQuote
            oIReturnedData = New IntergrationReturnedData
            oIReturnedData.InsuranceQuotes.Add(oIQuote)
        End If

        ' In debug mode the incoming client data is written to the log directory.
        If oCInfo IsNot Nothing Then
            oClientInfo = oCInfo
            If Settings.Debug Then
                'save the integration data to disk for test/debug purposes
                oClientInfo.SaveToXMLfile(Settings.LogDirectory & "\GalnoRix.Integration.ClientInformation.xml")
            End If
        Else
            oClientInfo = Nothing
        End If

        ' instantiate the predicate which will be used to match variables in the settings data.
        oVMPredicate = New VarMatchPredicate(String.Empty, String.Empty, claPageVar.PageSource.TEXT)

        bIntegrated = bIsIntegrated

        If bIntegrated Then
            ' find which integration is being worked upon
            oCurrentIntegration = Settings.SupportedIntegrations.Find(AddressOf bPredMatchCurrentIntegration)
            If oCurrentIntegration Is Nothing Then
                'error: current integration type was not defined.
                Throw New Exception("Selected integration type (" & oClientInfo.IntegrationType.ToString & ") is not configured.")
            End If
        End If

        ' put the selected link type into the configuration so that it is in the settings file for debugging purposes
        Dim oLinkType As claLinkType
        Dim dlgSelect As dlgSelect

        ' The quote is seeded from the integration's notes, frequency and provider, and a Quote
        ' link type is added to the settings.
        If bIsIntegrated Then
            ' set the discovered notes and fields for the current integration type.
            If oCurrentIntegration.ProductNotes <> String.Empty Then
                oIQuote.Notes = oIQuote.Notes & oCurrentIntegration.ProductNotes & System.Environment.NewLine
            End If

            oIQuote.PremiumFrequency = oCurrentIntegration.Frequency
            oIQuote.Provider = oCurrentIntegration.Provider
            oIQuote.ProductType = oClientInfo.IntegrationType

            oLinkType = New claLinkType
            oLinkType.eInsuranceType = oClientInfo.IntegrationType
            oLinkType.eLinkType = claLinkType.SubmitType.Quote

            Settings.LinkTypes.Add(oLinkType)

            ' An MPPI product gets its own detail object before any values are extracted.
            If (oIQuote.ProductType = eIntegrationType.MPPI) Then
                oIQuote.MPPIquote = New MPPIDetail
            End If

            lblCollected.Text = "Please complete and save the quote details and then close this form."
        Else

            ' In stand-alone mode the user's selection replaces Settings.LinkTypes entirely;
            ' Cancel or an empty selection throws.
            dlgSelect = New dlgSelect(Settings)

            If (dlgSelect.ShowDialog = DialogResult.OK) Then
                Settings.LinkTypes = dlgSelect.PrePopSelection
                If Settings.LinkTypes.Count = 0 Then
                    Throw New Exception("No insurance was selected.") 'escape if insurance type cannot be configured.
                End If
            Else
                Throw New Exception("No insurance was selected.") 'escape if insurance type cannot be configured.
            End If
        End If

        ' When an integration has no page variables there is nothing to wait for, so the quote
        ' counts as collected and is kept on close.
        If bIsIntegrated Then
            If oCurrentIntegration.PageVars.Count > 0 Then
                bAnyDataRetrieved = False
            Else
                bAnyDataRetrieved = True
            End If
        End If

        ' set a flag so the post vars are only processed once
        bProcessedPostVars = False

    End Sub

    ''' <summary>
    ''' Predicate for List.Find; it needs oClientInfo to be set, which is true in integrated mode.
    ''' </summary>
    Private Function bPredMatchCurrentIntegration(ByVal oIntegration As claSupportedIntegration) As Boolean
        Return oClientInfo.IntegrationType = oIntegration.IntegrationType
    End Function

    ''' <summary>
    ''' Keeps the browser 3 pixels below the page title label: a label at Y=40 with height 20 puts
    ''' the browser at Y=63.
    ''' </summary>
    Private Sub frmMain_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        Me.WebBrowser.Location = New Point(Me.WebBrowser.Location.X, Me.lblPage.Location.Y + Me.lblPage.Size.Height + 3)
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Settings.AppTitle
        btnNavigate.Text = Settings.NavButtonText

        ' Props comes from the quote's runtime type, so SetQuoteValue can reach properties
        ' declared on a derived quote type.
        If bIntegrated = True Then
            Me.Props = oIQuote.GetType.GetProperties
            lbxRemaining.Enabled = True
            lblIntegration.Text = "Integration type: " & oClientInfo.IntegrationType.ToString
            lblLink.Text = "Link type: " & oClientInfo.mode.ToString
        Else
            lblIntegration.Text = "Stand alone mode"
            lblLink.Text = String.Empty
            lbxRemaining.DataSource = oRemainingVars
            lbxRemaining.DisplayMember = "String"
            lbxRemaining.Enabled = False
        End If

        If Settings.Debug Then
            Me.Text = Me.Text & " (WebCapture v" & FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location).FileVersion.ToString & ")"
            Me.Text = Me.Text & " - DEBUG MODE"
            If Not bIntegrated Then
                btnTestPostback.Visible = False
            End If
        Else
            tbxForceNav.Visible = False
            btnForceNav.Visible = False
            lbxRemaining.Visible = False
            lblIntegration.Visible = False
            lblLink.Visible = False
            lblRemaining.Visible = False
            btnTestPostback.Visible = False

            With System.Diagnostics.FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location)
                Me.Text = Me.Text & " (WebCapture v" & .FileMajorPart.ToString & "." & .FileMinorPart.ToString & ")"
            End With
        End If

        ' Navigation starts as soon as the form loads, by calling the button handler directly.
        btnNavigate_Click(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Saves the settings and pre-population data.
    ''' </summary>
    Function VarsToDisk(ByVal sPageVarsDestination As String, ByVal sPostVarsDestination As String) As Boolean
        ' Either path may be empty to skip that half, and SetDefaults relies on this to write one
        ' file per call. Write errors are shown in a message box, not thrown.
        Dim XmlSer As XmlSerializer
        If sPageVarsDestination <> String.Empty Then
            Try

                'serialize to: a stream, function callback writes to xml
                XmlSer = New XmlSerializer(GetType(claSettings))
                'serialize to xml
                Dim xWr As New StreamWriter(sPageVarsDestination)
                ' The whole Settings object is written, including any link types added at run
                ' time.
                XmlSer.Serialize(xWr, Settings)
                xWr.Close()

                xWr = Nothing
                XmlSer = Nothing

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' Saves the unprocessed template held in PreProcessedXML, not the output posted to the
        ' browser.
        If sPostVarsDestination <> String.Empty Then
            'save the pre-processed xml to disk
            Try
                PostVars.PreProcessedXML.Save(sPostVarsDestination)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads the Page variables and Post variables into memory.
    ''' </summary>
    Function VarsFromDisk(ByVal sSettingsSource As String, ByVal sTemplateSource As String) As Boolean

        'if files do not exist, initialise them on disk.
        If Not File.Exists(sSettingsSource) Then
            ' SetDefaults fills the in-memory Settings and writes only the path it is given.
            SetDefaults(sSettingsSource, "")
        End If

        If Not File.Exists(sTemplateSource) Then
            SetDefaults("", sTemplateSource)
        End If

        'take the settings from disk into the program
        Dim XmlSer As New XmlSerializer(GetType(claSettings))

        ' FileMode.Open throws if the file is still missing. The deserialized object replaces
        ' Settings entirely, so the defaults held in memory are discarded.
        Dim ReadFileStream As New FileStream(sSettingsSource, FileMode.Open)
        Try
            Settings = DirectCast(XmlSer.Deserialize(ReadFileStream), claSettings)
        Finally
            ReadFileStream.Close()
        End Try

        ReadFileStream = Nothing
        XmlSer = Nothing

        'load the post vars template
        If File.Exists(sTemplateSource) Then
            ' The template is only loaded here; ProcessXML in btnNavigate_Click fills it with
            ' client data later.
            PostVars.PreProcessedXML.Load(sTemplateSource)
        Else
            MsgBox("No XML template file to load")
            Me.Close()
        End If

    End Function

#End Region

#Region "defaults"

    ''' <summary>
    ''' True when every bit of bitToCheck is already in oFlags, because OR then leaves oFlags
    ''' unchanged. With REGEXMARKER or RELATIVELINE set, checking RELATIVELINE gives True and
    ''' checking ABSLINE gives False.
    ''' </summary>
    Private Function isFlagSet(ByVal oFlags As claPageVar.LocateBy, ByVal bitToCheck As claPageVar.LocateBy)
        Return oFlags = (oFlags Or bitToCheck)
    End Function

    ''' <summary>
    ''' Adds sample translation lists, a choice list, a post variable and one integration with two
    ''' page variables to the current Settings, then writes whichever path is non-empty.
    ''' </summary>
    Private Sub SetDefaults(ByVal sPageVarsPath As String, ByVal sPostVarsPath As String)

        With Settings
            .LogDirectory = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
            .LogPageData = False

            Dim oTranslationList As claTranslationList
            oTranslationList = New claTranslationList
            oTranslationList.ListType = "Linktype"
            oTranslationList.TranslationList.Add("Original", "Translation")
            .Translations.Add(oTranslationList)

            oTranslationList = New claTranslationList
            oTranslationList.ListType = "Insurancetype"
            oTranslationList.TranslationList.Add("Original", "Translation")
            .Translations.Add(oTranslationList)

            Dim oNewPageVar As claPageVar

            Dim oValidChoices As ValidChoiceList
            Dim lChoices As List(Of String)
            oValidChoices = New ValidChoiceList
            lChoices = New List(Of String)
            lChoices.Add("ChoiceA")
            lChoices.Add("ChoiceB")
            oValidChoices.Name = "Default"
            oValidChoices.Choices = lChoices
            .ValidChoiceLists.Add(oValidChoices)

            .AppTitle = "Insurance Web Integration"
            .NavButtonText = "Navigate"
            .PostURL = "http://www.quoteportal.example"

            'add post variables defaults
            Dim oNewPostVar As claPostVar
            ' A sample post variable whose two processing instructions are stored in order: an
            ' OBJECT_VALUE path into the client data, then a VALID_CHOICE list name.
            oNewPostVar = New claPostVar
            oNewPostVar.Name = "TITLE1"
            oNewPostVar.ProcessingInstructions = New List(Of claProcessingInstruction)
            oNewPostVar.ProcessingInstructions.Add(New claProcessingInstruction)
            oNewPostVar.ProcessingInstructions.Add(New claProcessingInstruction)
            oNewPostVar.ProcessingInstructions(0).Instruction = "OBJECT_VALUE"
            oNewPostVar.ProcessingInstructions(0).Data = "Clients.Client[1].Title"
            oNewPostVar.ProcessingInstructions(1).Instruction = "VALID_CHOICE"
            oNewPostVar.ProcessingInstructions(1).Data = "Title"
            .PostVars.Add(oNewPostVar)

            Dim oIntegration As claSupportedIntegration
            oIntegration = New claSupportedIntegration

            'add page vars defaults (integration)
            oNewPageVar = New claPageVar
            oNewPageVar.Source = claPageVar.PageSource.TEXT
            oNewPageVar.Name = "REFERENCE"
            oNewPageVar.URLStartsWith = "https://gi.halifax-intermediariesonline.co.uk"
            oNewPageVar.PageTitle = "Home Insurance Quotation Summary"
            ' On the line "The quote reference isAB123" the VALUE group captures "AB123".
            oNewPageVar.MarkerRegEx = "(?:The quote reference is)(?<VALUE>\w*)"
            oIntegration.PageVars.Add(oNewPageVar)
            'add new page var:
            oNewPageVar = New claPageVar
            oNewPageVar.Source = claPageVar.PageSource.TEXT
            oNewPageVar.Name = "PREMIUM"
            oNewPageVar.URLStartsWith = "https://gi.halifax-intermediariesonline.co.uk"
            oNewPageVar.PageTitle = "Home Insurance Quotation Summary"
            ' On "Buildings Standard£ 120.50Total Annual Premium£ 150.75" the VALUE group captures
            ' "150.75".
            oNewPageVar.MarkerRegEx = "(?:Buildings Standard£ )(?:\d*\.\d*)(?:Total Annual Premium£ )(?<VALUE>\d*\.\d*)"
            oIntegration.PageVars.Add(oNewPageVar)

            'end page variables defaults (integration)

            .SupportedIntegrations.Add(oIntegration)
            'create the on disk page vars
            VarsToDisk(sPageVarsPath, "")
            oNewPageVar = Nothing

            'create the on disk post vars
            VarsToDisk("", sPostVarsPath)
        End With

    End Sub
#End Region
#End Region

#Region "Navigation"

    ''' <summary>
    ''' Processes the template once, validates it when a schema is configured, and then navigates to
    ''' PostURL with the processed XML as the request body.
    ''' </summary>
    Private Sub btnNavigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavigate.Click

        If Not bProcessedPostVars Then
            PostVars.ProcessXML(oClientInfo, Settings, oLog)

            'validate the processed xml if a schema file is configured
            If Settings.XSDFile <> String.Empty AndAlso File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\" & Settings.XSDFile) Then
                Using oValidator As New XmlValidator
                    oLog.logLine("*** Validating pre-population XML against Schema Definition " & Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\" & Settings.XSDFile, 0)
                    Dim sValidationError As String
                    oValidator.ValidateXmlAgainstSchema(PostVars.ProcessedXML, Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\" & Settings.XSDFile)
                    If oValidator.ValidationErrors.Count <> 0 Then
                        MsgBox(oValidator.ValidationErrors.Count.ToString & " XML Validation Error(s) were found. Pre-population may fail:" & System.Environment.NewLine & System.Environment.NewLine & String.Join(System.Environment.NewLine, oValidator.ValidationErrors.ToArray), MsgBoxStyle.Critical, "XML Validation Error")
                        oLog.logLine("Output XML is NOT valid according to the schema file.", 1)
                        For Each sValidationError In oValidator.ValidationErrors
                            oLog.logLine(": " & sValidationError, 2)
                        Next
                    Else
                        oLog.logLine("Output XML is valid according to the schema file.", 1)
                    End If
                End Using
            End If

            bProcessedPostVars = True
        End If

        If Settings.Debug Then
            If MsgBox("POST header XML?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                WebBrowser.Navigate(Settings.PostURL)
            Else
                ' Debug mode lets the user choose a plain GET without the body. Encoding.ASCII
                ' turns any non-ASCII character into '?'.
                WebBrowser.Navigate(Settings.PostURL, String.Empty, System.Text.Encoding.ASCII.GetBytes(PostVars.ProcessedXML), "Content-Type: application/x-www-form-urlencoded" & System.Environment.NewLine)
            End If
        Else
            WebBrowser.Navigate(Settings.PostURL, String.Empty, System.Text.Encoding.ASCII.GetBytes(PostVars.ProcessedXML), "Content-Type: application/x-www-form-urlencoded" & System.Environment.NewLine)
        End If

        oLog.logLine("*** Navigating browser control to start.", 0)
        ' The ActiveX instance is taken after Navigate so that WithEvents can attach the
        ' NewWindow2 handler.
        ActiveXBrowser = CType(WebBrowser.ActiveXInstance, SHDocVw.WebBrowser)

    End Sub

    ''' <summary>
    ''' Runs the popup form on its own STA thread, which browser controls require. The UI thread
    ''' pumps messages until the popup exists, then hands back its browser's Application object
    ''' through ppDisp so the new window opens inside the popup.
    ''' </summary>
    Private Sub ActiveXBrowser_NewWindow(ByRef ppDisp As Object, ByRef Cancel As Boolean) Handles ActiveXBrowser.NewWindow2
        'open the popup on its own STA thread and hand its browser to the new window request
        Dim tPopup As New System.Threading.Thread(AddressOf LaunchPopupWindow)
        tPopup.IsBackground = True
        tPopup.SetApartmentState(System.Threading.ApartmentState.STA)
        ' Cleared before the thread starts so that the wait loop cannot pick up an earlier popup.
        IEPopup = Nothing
        tPopup.Start()

        Dim oNewPopup As frmIEPopup = IEPopup
        While oNewPopup Is Nothing OrElse Not oNewPopup.Created
            Application.DoEvents()
            oNewPopup = IEPopup
        End While

        ppDisp = oNewPopup.wbPopup.Application
    End Sub

    ''' <summary>
    ''' Runs on the popup thread; Application.Run blocks there and pumps that thread's messages
    ''' until the popup closes.
    ''' </summary>
    Private Sub LaunchPopupWindow()
        Dim oPopup As New frmIEPopup
        IEPopup = oPopup
        Application.Run(oPopup)
        While oPopup.Created
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Lets a caller close the log; FormClosing also closes it.
    ''' </summary>
    Public Sub closelog()
        oLog.close()
    End Sub

    ''' <summary>
    ''' A debug-only control that opens a typed address with no POST body.
    ''' </summary>
    Private Sub btnForceNav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForceNav.Click
        WebBrowser.Navigate(tbxForceNav.Text)
    End Sub

#End Region

#Region "Page scanning"

    ''' <summary>
    ''' Each page the browser finishes loading: its title is shown and, in integrated mode, the
    ''' current integration's page variables that match the page's address and title are read from
    ''' it, first from the markup and then from the text.
    ''' </summary>
    Private Sub WebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser.DocumentCompleted
        lblPage.Text = WebBrowser.DocumentTitle
        If Settings.LogPageData Then
            oLog.logLine("*** Page loaded: " & e.Url.ToString & " (" & WebBrowser.DocumentTitle & ")", 0)
            oLog.logLine(WebBrowser.Document.Body.OuterHtml, 1)
        End If
        If Not bIntegrated Then Return

        ' FindAll with oVMPredicate.Match selects the page variables for this page and for the
        ' current source pass, so each variable is scanned only in the pass for its configured
        ' source.
        oVMPredicate.sURL = e.Url.ToString
        oVMPredicate.sDocTitle = WebBrowser.DocumentTitle
        For Each eSource As claPageVar.PageSource In New claPageVar.PageSource() {claPageVar.PageSource.HTML, claPageVar.PageSource.TEXT}
            oVMPredicate.enmSource = eSource
            ScanDocument(WebBrowser, oCurrentIntegration.PageVars.FindAll(AddressOf oVMPredicate.Match), eSource)
        Next

        ' The list of unfilled names is rebuilt after every page.
        lbxRemaining.DataSource = getUnfilled(oCurrentIntegration.PageVars)
        ' TrueForAll also returns True on an empty list, so an integration with no page variables
        ' shows this message on its first page.
        If oCurrentIntegration.PageVars.TrueForAll(AddressOf predPageVarValSet) Then
            lblCollected.Text = "All the quote details have been collected. Please close this form."
        End If
    End Sub

    ''' <summary>
    ''' Returns the names of page variables without a value, in list order.
    ''' </summary>
    Private Function getUnfilled(ByRef oPageVars As List(Of claPageVar)) As List(Of String)
        Dim lUnfilled As New List(Of String)
        Dim oPageVar As claPageVar
        For Each oPageVar In oPageVars
            If Not oPageVar.hasValue Then
                lUnfilled.Add(oPageVar.Name)
            End If
        Next
        Return lUnfilled
    End Function

    Public Function predPageVarValSet(ByVal pv As claPageVar) As Boolean
        Return pv.hasValue
    End Function

    ''' <summary>
    ''' Reads the body's HTML or text line by line and tests, on each line, every variable that
    ''' still has no value against its LocateBy flags. A variable is skipped once it has a value,
    ''' but one that stays empty is tried again on later lines and later pages.
    ''' </summary>
    Private Sub ScanDocument(ByRef wBrowser As System.Windows.Forms.WebBrowser, ByRef lPageVars As List(Of claPageVar), ByVal eSource As claPageVar.PageSource)
        Dim bLineMatch As Boolean = False
        Dim iLength As Integer
        Dim iLineNo As Integer = 0
        Dim iStart As Integer
        Dim oPageVar As claPageVar
        Dim sLine As String
        Dim srDocument As StringReader

        If eSource = claPageVar.PageSource.HTML Then
            srDocument = New StringReader(wBrowser.Document.Body.OuterHtml)
        Else
            srDocument = New StringReader(wBrowser.Document.Body.OuterText)
        End If

        Do While srDocument.Peek <> -1
            sLine = srDocument.ReadLine
            iLineNo += 1

            For Each oPageVar In lPageVars
                If oPageVar.Value = String.Empty Then

                    ' Counting starts on the line after the marker, and this increment runs before
                    ' the tests. With LineNo=2 the value is taken two lines below the marker line.
                    If oPageVar.MatchedMarker And isFlagSet(oPageVar.Locate, claPageVar.LocateBy.RELATIVELINE) Then
                        oPageVar.CurrentRelLine += 1
                    End If

                    bLineMatch = False

                    If isFlagSet(oPageVar.Locate, claPageVar.LocateBy.REGEXMARKER) AndAlso oPageVar.RexExIsMatch(sLine) Then
                        oLog.logLine("LINE MATCH ON REGEX MARKER:", 1)
                        oLog.logLine(oPageVar.MarkerRegEx, 2)
                        bLineMatch = True
                    End If

                    ' Absolute lines count from 1 within the current source pass.
                    If isFlagSet(oPageVar.Locate, claPageVar.LocateBy.ABSLINE) AndAlso iLineNo = oPageVar.LineNo Then
                        oLog.logLine("LINE MATCH ON ABSOLUTE LINE:", 1)
                        oLog.logLine(oPageVar.LineNo.ToString, 2)
                        bLineMatch = True
                    End If

                    If isFlagSet(oPageVar.Locate, claPageVar.LocateBy.RELATIVELINE) AndAlso oPageVar.MatchedMarker AndAlso oPageVar.CurrentRelLine = oPageVar.LineNo Then
                        oLog.logLine("LINE MATCH ON RELATIVE LINE:", 1)
                        oLog.logLine(oPageVar.LineNo.ToString, 2)
                        bLineMatch = True
                    End If

                    If bLineMatch Then
                        oLog.logLine("FOR VAR:", 1)
                        oLog.logLine(oPageVar.Name, 2)
                        oLog.logLine("ON LINE " & iLineNo.ToString & ":", 1)
                        oLog.logLine(sLine, 2)

                        ' For a relative-line variable, the first matching line only records the
                        ' marker, and extraction waits for the counted line.
                        If isFlagSet(oPageVar.Locate, claPageVar.LocateBy.RELATIVELINE) And Not oPageVar.MatchedMarker Then
                            'marker found - start counting lines from here
                            oPageVar.MatchedMarker = True
                            oPageVar.CurrentRelLine = 0
                            oLog.logLine("START OF RELATIVE LINE SEARCH", 1)
                        Else
                            ' The extraction order is: the REGEXVALUE group; otherwise the marker
                            ' regex's VALUE group, but only without CHARPOS or FIXEDLENGTH;
                            ' otherwise a substring. A failed REGEXVALUE match falls through to
                            ' the substring, while Continue For moves on to the next variable
                            ' after a regex success.
                            If isFlagSet(oPageVar.Locate, claPageVar.LocateBy.REGEXVALUE) Then
                                If oPageVar.RegExSetValue(sLine) Then
                                    SetQuoteValue(oPageVar)
                                    oLog.logLine("REGEX <VALUE> GROUP SUCCESSFULLY EXTRACTED WITH:", 1)
                                    oLog.logLine(oPageVar.ValueRegEx & " AS " & oPageVar.Value, 2)
                                    Continue For
                                End If
                            ElseIf isFlagSet(oPageVar.Locate, claPageVar.LocateBy.REGEXMARKER) And (Not isFlagSet(oPageVar.Locate, claPageVar.LocateBy.CHARPOS) And Not isFlagSet(oPageVar.Locate, claPageVar.LocateBy.FIXEDLENGTH)) AndAlso oPageVar.RegExSetValueFromMarker(sLine) Then
                                SetQuoteValue(oPageVar)
                                oLog.logLine("REGEX MARKER <VALUE> GROUP SUCCESSFULLY EXTRACTED WITH:", 1)
                                oLog.logLine(oPageVar.MarkerRegEx & " AS " & oPageVar.Value, 2)
                                Continue For
                            End If

                            'fall back to extracting the value by position
                            iStart = 0
                            iLength = 0

                            If isFlagSet(oPageVar.Locate, claPageVar.LocateBy.CHARPOS) Then
                                iStart = oPageVar.Position
                            Else
                                iStart = 0
                            End If

                            If isFlagSet(oPageVar.Locate, claPageVar.LocateBy.FIXEDLENGTH) And (sLine.Length - iStart >= oPageVar.Length) Then
                                iLength = oPageVar.Length
                            Else
                                iLength = sLine.Length - iStart
                            End If

                            If iLength >= 0 AndAlso iStart + iLength <= sLine.Length Then
                                ' The value is trimmed, so a blank result still counts as empty,
                                ' and a later line can overwrite it.
                                oPageVar.Value = Trim(sLine.Substring(iStart, iLength))
                                oLog.logLine("VALUE SUBSTRING START/LENGTH:", 1)
                                oLog.logLine(iStart.ToString & "/" & iLength.ToString, 2)
                                oLog.logLine("VALUE EXTRACTED AND SET TO: ", 1)
                                oLog.logLine(oPageVar.Value, 2)
                                SetQuoteValue(oPageVar)
                            End If
                        End If
                    End If
                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Marks data as retrieved, then sets every quote property whose name matches the variable's
    ''' name, ignoring case. The text is converted by the property's type: "150.75" becomes Decimal
    ''' 150.75 through CDec. CDec, CDate and CInt throw on text that does not convert, and that
    ''' exception leaves the scan.
    ''' </summary>
    Private Function SetQuoteValue(ByRef oPageVar As claPageVar) As Boolean
        If Not bAnyDataRetrieved Then
            bAnyDataRetrieved = True
        End If

        Dim oProp As PropertyInfo
        For Each oProp In Props
            If oProp.Name.ToUpper = oPageVar.Name.ToUpper Then
                oLog.logLine("MATCHED " & oProp.DeclaringType.FullName & " PROPERTY: " & oPageVar.Name.ToUpper, 1)
                If oProp.PropertyType Is GetType(String) Then
                    oLog.logLine("SETTING STRING VALUE: " & oPageVar.Value, 2)
                    oProp.SetValue(oIQuote, oPageVar.Value, Nothing)
                ElseIf oProp.PropertyType Is GetType(Decimal) Then
                    oLog.logLine("SETTING DECIMAL VALUE: " & oPageVar.Value, 2)
                    oProp.SetValue(oIQuote, CDec(oPageVar.Value), Nothing)
                ElseIf oProp.PropertyType Is GetType(Date) Then
                    oLog.logLine("SETTING DATETIME VALUE: " & oPageVar.Value, 2)
                    oProp.SetValue(oIQuote, CDate(oPageVar.Value), Nothing)
                ElseIf oProp.PropertyType Is GetType(Integer) Then
                    oLog.logLine("SETTING INTEGER VALUE: " & oPageVar.Value, 2)
                    oProp.SetValue(oIQuote, CInt(oPageVar.Value), Nothing)
                Else
                    oLog.logLine("UNABLE TO SET VALUE: " & oPageVar.Value & " - of type " & oProp.PropertyType.ToString, 2)
                End If
            End If
        Next

        ' Appends a "Name: Value" line to the quote notes.
        If oPageVar.CopyToNotes Then
            oIQuote.Notes = oIQuote.Notes & oPageVar.Name & ": " & oPageVar.Value & System.Environment.NewLine
        End If
    End Function

    Private Function unfilledVar(ByVal oPageVar As claPageVar) As Boolean
        Return oPageVar Is Nothing
    End Function

#End Region

#Region "Javascript manipulation."

    ''' <summary>
    ''' When integrated mode collected nothing, the quote at index 0 is removed, and bError and
    ''' sError tell the caller why. The log is closed on every close.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If bIntegrated Then
            'if nothing has happened dont return the quote to the main program (?)
            If Not bAnyDataRetrieved Then
                ' Index 0 is the quote added in the constructor.
                If oIReturnedData.InsuranceQuotes(0) IsNot Nothing Then
                    oIReturnedData.InsuranceQuotes.RemoveAt(0)
                    oIQuote = Nothing
                    bError = True
                    sError = "No integration data has been collected. Form may have been terminated early."
                End If
            End If
        End If

        oLog.close()

    End Sub

    ''' <summary>
    ''' Visible only in integrated debug mode. It replaces the returned data with a file from the
    ''' log directory and marks data as retrieved, so FormClosing keeps it.
    ''' </summary>
    Private Sub btnTestPostback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestPostback.Click

        oIReturnedData = oIReturnedData.LoadFromXMLfile(Of IntergrationReturnedData)(Settings.LogDirectory & "\GalnoRix.Integration.IntegrationReturnedData.xml")
        bAnyDataRetrieved = True

        lblCollected.ForeColor = Color.Red
        lblCollected.Text = "Return data loaded. Please close the form when you are ready."

    End Sub


#End Region

End Class
