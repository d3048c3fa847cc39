Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports crmDBA.DataAccess

Public Class cMI
    ''' <summary>
    ''' Event numbers written to the log table; the aliases further down share their values, so
    ''' logging under either name stores the same number, for example ERRORR stores 1.
    ''' </summary>
    Public Enum MiEventTypes
        General_Error = 1
        Invalid_Access = 2
        Logins = 3
        New_Installs = 4
        Sync_ = 5
        RWL_Produced = 6
        Fact_Find_Printed = 7
        Link_Trigold = 8
        Link_MBL = 9
        Link_Assureweb = 10
        Link_Brarator = 11
        Link_Exchange = 12
        Link_Interia = 13
        Link_LandG_Prot_C = 14 'LandG Protection Companion
        Link_MTE = 15
        IDD_Produced = 16
        Advert_click = 17
        Link_TheSource = 18
        AdhockReports_ReportAdded = 19
        Link_SLTE = 20
        Link_CommsXL = 21
        CompareFactFind = 22
        ReportRun = 30
        MailShotRun = 35
        GenerateDocForSale = 36
        ' The names the screens log under for the same events.
        EventError = General_Error
        ERRORR = General_Error
        OpenApp = Logins
        InstallSelfDefined = New_Installs
        SyncComplete = Sync_
        RwlCreated = RWL_Produced
        BrokerSourcing = Link_Trigold
        MB = Link_MBL
        MTELinkLaunch = Link_MTE
        mievKey = Advert_click
        evLogViewer = CompareFactFind
        ReportsRun = ReportRun
        MailShot = MailShotRun
    End Enum

    Public Function AddLog(ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String) As Boolean
        ' Single quotes in the text fields are doubled so they stay inside the SQL string
        ' literals; Notes is passed through dbS instead.
        Dim sSQL As String = "Insert into log (Event_Type,CDVersion,License_Key,Install_ID,User_Name,Notes) VALUES (" & Event_Type & "," & CDVersion & ",'" & Replace(License_Key, "'", "''") & "','" & Replace(Install_ID, "'", "''") & "','" & Replace(User_Name, "'", "''") & "'," & dbS(Notes) & ")"
        RunSQL(sSQL)
        ' Always returns True because RunSQL swallows every failure.
        Return True
    End Function

    ''' <summary>
    ''' Sends each local log row to the MI web service, then empties the local table.
    ''' </summary>
    Public Sub Sync()
        Try
            Dim miObj As New sollaVik.MI
            crmDBA.Proxy.SetWebService(miObj)

            Dim ds As DataSet = GetMIrecords()
            Dim currNotes As String = String.Empty
            For Each objDR As DataRow In ds.Tables(0).Rows
                ' Rows of event type 1 are skipped when their notes match the previous type-1
                ' row's notes, so repeated identical errors are sent once.
                If objDR("Event_Type").Equals("1") Then
                    If Not objDR("notes").Equals(currNotes) Then
                        miObj.AddLog2("MI_SERVICE_KEY_PLACEHOLDER", objDR("Created_Date"), objDR("Event_Type"), objDR("Cdversion"), objDR("License_Key"), objDR("Install_ID"), objDR("User_Name"), objDR("notes"), GlobalApp.License.SiteRef)
                    End If
                    ' Updated only for type-1 rows, so other event types in between do not reset
                    ' the duplicate check.
                    currNotes = objDR("notes")
                Else
                    miObj.AddLog2("MI_SERVICE_KEY_PLACEHOLDER", objDR("Created_Date"), objDR("Event_Type"), objDR("Cdversion"), objDR("License_Key"), objDR("Install_ID"), objDR("User_Name"), objDR("notes"), GlobalApp.License.SiteRef)
                End If
            Next

            'Log has been sent so delete it
            RunSQL("delete * from log")
        Catch ex As Exception
            'We don't need to know that we failed
        End Try
    End Sub

    Public Sub New()
        ' Calling MIDataFile here makes the database copy happen as soon as the object is created.
        If Dir$(MIDataFile, vbNormal) = "" Then

        End If
    End Sub

    ''' <summary>
    ''' Copies mi.mdb from the startup folder into the temp folder only when the temp copy is
    ''' missing, so logged rows there are never overwritten; the temp path is returned whether or
    ''' not the copy worked.
    ''' </summary>
    Private Function MIDataFile() As String
        If System.IO.File.Exists(Application.StartupPath & "\mi.mdb") And Not System.IO.File.Exists(GlobalApp.GetTempPath() & "mi.mdb") Then
            Try
                System.IO.File.Copy(Application.StartupPath & "\mi.mdb", GlobalApp.GetTempPath() & "mi.mdb")
            Catch ex As Exception
                MsgBox("Error copying file mi.mdb, " & ex.Message, MsgBoxStyle.Information, "The Key")
            End Try
        End If
        Return GlobalApp.GetTempPath() & "mi.mdb"
    End Function

    Private Sub RunSQL(ByVal sql As String)
        Try
            ' Dir$ returns an empty string when the file does not exist, in which case the
            ' statement is skipped without an error.
            If Dir$(MIDataFile, vbNormal) = "" Then
                Return
            End If

            Dim mAccessConnection As OleDbConnection
            Dim mAccessCommand As OleDbCommand
            Dim sConnection As String

            'PUT THE CONNECTION STRING IN - OBVIOUSLY MODIFIED TO YOUR
            'NEEDS
            sConnection = "Provider=Microsoft.JET.OLEDB.4.0;data source=" & MIDataFile()

            'CREATE A NEW CONNECTION
            mAccessConnection = New OleDbConnection(sConnection)
            Using mAccessConnection
                'OPEN THE CONNECTION
                mAccessConnection.Open()
                'CREATE A NEW COMMAND
                mAccessCommand = New OleDbCommand(sql)
                Using mAccessCommand
                    'SET THE CONNECTION OF THE COMMAND TO THE CONNECTION OBJECT ABOVE
                    mAccessCommand.Connection = mAccessConnection
                    'EXECUTE THE COMMAND
                    mAccessCommand.ExecuteNonQuery()
                End Using

                'CLOSE THE CONNECTION TO THE DB
                mAccessConnection.Close()
            End Using

            'DISPOSE OF CONNECTION AND COMMAND OBJECTS
            mAccessConnection = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the whole log table into a dataset table named "log"; on any error the function falls
    ''' through and returns Nothing.
    ''' </summary>
    Private Function GetMIrecords() As DataSet
        Try
            Dim ds As New DataSet
            'PUT THE CONNECTION STRING IN - OBVIOUSLY MODIFIED TO YOUR
            'NEEDS
            Dim sConnection As String = "Provider=Microsoft.JET.OLEDB.4.0;data source=" & MIDataFile()
            Dim sSQL As String = "select * from log"
            Using mAccessConnection As New OleDbConnection(sConnection)
                'OPEN THE CONNECTION
                mAccessConnection.Open()

                Dim da As New OleDbDataAdapter(sSQL, mAccessConnection)
                da.Fill(ds, "log")
                Return ds
            End Using

        Catch ex As Exception
        End Try
    End Function
End Class
