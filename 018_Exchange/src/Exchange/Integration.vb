' Runs one integration session through Start. It stores the caller's client information and loads
' XML settings into shared fields, then picks a session Guid. Next it checks that the web service
' answers and that the key data validates, posts through PostData and reads the quote results back
' with ProcessResults. Messages and other code read the shared ClientInfo, Id and settings, so
' Start must run before anything that uses them. When the debug marker file exists, trace lines
' are queued and a DiagnosticsForm collects the trace, the returned quote XML and a story text
' fetched asynchronously from the web service.
Imports System.Collections.Generic
Imports GalnoRix.Intergration


Namespace Exchange
<IntegratorStartup()> _
Public NotInheritable Class Integration
    Implements Iintegration
    Private _LastError As String
    Private _QuoteInformation As New IntergrationReturnedData
    Private Shared _id As Guid

    Private Shared _ClientInfo As ClientInformation
    Private Shared _IsDebug As Boolean

    ''' <summary>
    ''' The leading backslash lets the name be appended directly to the application directory path.
    ''' </summary>
    Private Const Debugfilename As String = "\Exchange2Debug.txt"


    Public Shared ReadOnly Property IsDebug() As Boolean
        Get
            Return _IsDebug
        End Get
    End Property

    Public Shared ReadOnly Property Id() As Guid
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property LastError() As String Implements Iintegration.LastError
        Get
            Return _LastError
        End Get
    End Property

    Public ReadOnly Property QuoteInformation() As IntergrationReturnedData Implements Iintegration.QuoteInformation
        Get
            Return _QuoteInformation
        End Get
    End Property

    Public Shared ReadOnly Property ClientInfo() As ClientInformation
        Get
            Return _ClientInfo
        End Get
    End Property

    ''' <summary>
    ''' This proxy is shared by the availability probe, the post, result retrieval and the debug
    ''' story call. WithEvents lets ws_GetTheWholeStoryCompleted receive the async result.
    ''' </summary>
    Private WithEvents ws As New Quotepersist2.QuotePersist2

    Dim DebugForm As DiagnosticsForm

    Private Shared TraceList As New Queue(Of String)

#Region " Exchange Settings "

    Public Shared settings As ExchangeSettings

#End Region

    Public Function Start(ByVal GalnoRixIntergrationClientInfo As ClientInformation) As Boolean Implements Iintegration.Start

        Dim Res As Boolean = True

        Dim dataPost As New PostData

        ' Must be set before SetGuid, which reads _ClientInfo.mode.
        _ClientInfo = GalnoRixIntergrationClientInfo

        GetSettings()

        SetGuid()

        ' Debug mode is decided on each Start call, so adding or removing the marker file takes
        ' effect on the next run.
        _IsDebug = My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & Debugfilename)

        If IsDebug Then
            TraceList.Clear()
            AddTraceLog("01 integration started " & Now())
            DebugForm = New DiagnosticsForm
            DebugForm.SetClientInfo(GalnoRixIntergrationClientInfo)
            DebugForm.SetId(_id)
        End If


        ' Both checks always run so the trace records each outcome. A False Res makes the AndAlso
        ' chain below skip the post and result retrieval.
        Try

            If Not isWebServiceRunning() Then
                Res = False : AddTraceLog("02 WebService not Running Exit")
            Else : AddTraceLog("02 WebService running ok ")
            End If

            If Not isValid() Then
                Res = False : AddTraceLog("03 Data from the key not valid Exit")
            Else : AddTraceLog("03 Data from the key is ok (mode is " & ClientInfo.mode.ToString & ")")
            End If

            If IsDebug Then
                dataPost = New PostData
                dataPost.DebugForm = DebugForm
            Else
                dataPost = New PostData
            End If

            ' Short-circuiting fixes the order: post first, then results. If the post returns
            ' False, results are not read and Res becomes False.
            If Res AndAlso dataPost.Execute(GalnoRixIntergrationClientInfo, ws) AndAlso _
                ProcessResults.ClientGetInsuranceQuoteInfo(Id.ToString, _LastError, _QuoteInformation, ws) Then

            Else
                Res = False
            End If

            Start = Res
        Catch ex As Exception
            ' Collects the web service's own error text for this Id. Any failure while doing so is
            ' ignored, so the original exception is still reported.
            Try
                _LastError = _LastError & GetQuotePersist2LastErrors()
            Catch
            End Try
            _LastError = _LastError + ex.ToString()
            AddTraceLog("ERROR! Last Error: " & LastError)
            ' The full detail went into the trace above; callers reading LastError see only the
            ' exception message.
            _LastError = ex.Message()
            Start = False
        Finally

            ' Logged only when the run succeeded and no error text was set; for example, a failed
            ' check leaves Res False and skips this.
            If Res.Equals(True) And String.IsNullOrEmpty(_LastError) Then
                AddTraceLog("End OK")
            End If

            ' Let's log the end of the integration
            TraceList.Enqueue("Integration Ended " & Now())

            If IsDebug Then
                ' The story arrives asynchronously, and the form is shown from
                ' ws_GetTheWholeStoryCompleted rather than here.
                GetStory()
                DebugForm.SetReturnedQuotesXML(ProcessResults.TracedocsList)
                ' post the trace into the debug form
                DebugForm.SetTrace(TraceList)
            End If

        End Try


    End Function

    ''' <summary>
    ''' Add a log entry if in debug mode
    ''' Put a  txt file "\Exchange2Debug.txt" in the current directory to force debug mode
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Shared Sub AddTraceLog(ByVal value As String)
        If IsDebug Then
            TraceList.Enqueue(value)
        End If
    End Sub


#Region "Methods to check whether Debug/isValid/HasWebserviceAccess"


    Private Function isWebServiceRunning() As Boolean
        Try
                ' HasSession is called with a throwaway Guid purely as a reachability probe. Its
                ' return value is ignored, and only an exception counts as failure, with
                ' WebException getting its own message.
                ws.Proxy = Proxy.GetProxy
                ws.HasSession(Guid.NewGuid)
                Return True
        Catch ex As System.Net.WebException
            _LastError = "The WebService isnt avaliable " + ex.Message
            Return False
        Catch ex As Exception
            _LastError = "There is a problem connection to " + ws.Url + "  " + ex.Message
            Return False
        End Try
    End Function


    Private Function isValid() As Boolean
        ' Validation applies only in Quotation mode; every other mode passes without constructing
        ' a Validator.
        Return (Not ClientInfo.mode = Mode.Quotation) OrElse _
                New Validator(_LastError).IsValid
    End Function

#End Region

#Region "debug methods"

    Private Sub GetStory()
        If _IsDebug Then
            ws.GetTheWholeStoryAsync(Id.ToString)
        End If
    End Sub

    Private Function GetQuotePersist2LastErrors() As String
        Return ws.LastError(Id.ToString)
    End Function

    Private Sub ws_GetTheWholeStoryCompleted(ByVal sender As Object, _
    ByVal e As Quotepersist2.GetTheWholeStoryCompletedEventArgs) _
    Handles ws.GetTheWholeStoryCompleted

        ' The form is shown even when the call failed or was cancelled, just without the story
        ' text.
        If e.Error Is Nothing AndAlso Not e.Cancelled Then DebugForm.SetWholeStory(e.Result)
        DebugForm.Show()
    End Sub
#End Region

#Region " Shared Methods "


    Private Shared Function SetGuid() As Guid

        ' Quotation mode starts a new id, while other modes reuse ComparisonAdviceProcessID. That
        ' value must be in Guid format or New Guid throws, and since Start calls this before its
        ' Try block, the exception leaves Start.
        If _ClientInfo.mode = Mode.Quotation Then
            _id = Guid.NewGuid
        Else
            _id = New Guid(_ClientInfo.ApplicationData.ComparisonAdviceProcessID)
        End If

    End Function

#End Region

    ''' <summary>
    ''' Writes a default settings file holding the four category descriptions. FileMode.Create
    ''' overwrites any existing file, and errors are only shown in a message box.
    ''' </summary>
    Private Sub SaveSettings(ByVal file As String)

        Dim fs As System.IO.FileStream
        Dim xs As System.Xml.Serialization.XmlSerializer
        Dim st As ExchangeSettings

        Try


            st = New ExchangeSettings

            With st.CategorySelectorDescriptions
                .IncomeProtection = "Phi"
                .WholeOfLife = "Critical Illness with Whole of Life"
                .CriticalIllness = "Critical Illness"
                .Life = "Term"
            End With

            xs = New Xml.Serialization.XmlSerializer(GetType(ExchangeSettings))

            fs = New System.IO.FileStream(file, System.IO.FileMode.Create)

            xs.Serialize(fs, st)

            fs.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    '''   Expecting an xml file which contains the configs.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetSettings()

        Try
            ' A missing file is first created with defaults by SaveSettings, so the read below
            ' then loads those defaults.
            Dim ConfigFile As String = My.Application.Info.DirectoryPath & "\ExchangeSettings.xml"

            ' if file is not present in folder then create one
            If Not System.IO.File.Exists(ConfigFile) Then SaveSettings(ConfigFile)
            Dim fs As System.IO.FileStream
            Dim xs As System.Xml.Serialization.XmlSerializer

            xs = New System.Xml.Serialization.XmlSerializer(GetType(ExchangeSettings))

            ' The inner Finally closes the stream even if Deserialize throws. The outer Catch only
            ' shows the error and leaves settings unchanged, which is Nothing if it was never
            ' loaded.
            fs = New System.IO.FileStream(ConfigFile, System.IO.FileMode.Open)

            Try
                settings = CType(xs.Deserialize(fs), ExchangeSettings)
            Finally
                fs.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
