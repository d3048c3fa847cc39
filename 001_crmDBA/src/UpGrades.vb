' Brings a database schema up to the newest version by running numbered upgrade routines in
' ascending order. DoUpgrade reads SchemaVersion from dbinfo, hands versions of 300 or less to
' UpgradesLegacy, then steps through every number up to the highest registered key and invokes
' each routine found over an exclusive OLE DB connection. The version reached is written back
' after a failed routine, or after success when it changed, and success then also rebuilds the
' views. One shared instance holds the routine table and the current DBSetting, so each call
' overwrites that state.
Option Strict Off
Option Explicit On
<Serializable()> Public NotInheritable Class UpGrades

    Private _DBsetting As DataAccess.DBSetting

    ''' <summary>
    ''' The only instance, since the constructor is private; GetInstance hands it out.
    ''' </summary>
    Private Shared _UpGrades As New UpGrades

    Private Delegate Function UpgradeMethod(ByVal Connection As Data.OleDb.OleDbConnection, ByVal database As DataBase) As Boolean
    ''' <summary>
    ''' Keys are target schema versions and gaps are allowed; each routine returns False to stop the
    ''' run.
    ''' </summary>
    Private _UpgradeRoutines As New Dictionary(Of Int64, UpgradeMethod)

    ''' <summary>
    ''' The largest key added here becomes the target version, so a new upgrade only needs a line
    ''' here; a repeated key makes Dictionary.Add throw during construction.
    ''' </summary>
    Private Sub AddUpGradeRoutines()
        With _UpgradeRoutines
            .Add(302, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade302))
            .Add(306, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade306))
            .Add(307, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade307))
            .Add(310, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade310))
            .Add(311, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade311))
            .Add(312, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade312))
            .Add(315, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade315))
            .Add(320, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade320))
            .Add(321, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade321))
            .Add(322, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade322))
            .Add(323, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade323))
            .Add(330, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade330))
            .Add(331, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade331))
            .Add(332, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade332))
            .Add(340, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade340))
            .Add(341, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade341))
            .Add(342, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade342))
            .Add(345, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade345))
            .Add(346, New UpgradeMethod(AddressOf UpgradeCheck.Upgrade346))
        End With
    End Sub

    Private Sub New()
        AddUpGradeRoutines()
    End Sub
    Public Shared Function GetInstance() As UpGrades
        Return _UpGrades
    End Function
    Public Function DoUpgrade(ByRef DBsetting As DataAccess.DBSetting) As Boolean
        _DBsetting = DBsetting
        ' UpgradeHelpers keeps its own shared copy of the setting for the helper routines.
        UpgradeHelpers.DBsettings = DBsetting
        Dim connection As Data.OleDb.OleDbConnection
        Dim CurrentVersion As Int64
        If Not GetStartingVersionNumber(CurrentVersion, DBsetting) Then Return False
        ' Kept so the end of the method can tell whether any upgrade ran.
        Dim CurrentVersionToCompare As Int64 = CurrentVersion
        ' May raise CurrentVersion by reference before the numbered routines start.
        If Not DoLegacyUpgrades(CurrentVersion) Then Return False
        connection = Nothing
        Dim NewVersion As Int64 = GetHighestNumberFromUpgrades()
        ' Returns without opening a connection when nothing newer is registered.
        If CurrentVersion.Equals(NewVersion) Then Return True
        If Not GetOpenOleDBConnection(connection) Then Return False
        If Not _DoUpgrade(CurrentVersion, NewVersion, connection) Then
            Return False
        End If
        If Not CurrentVersionToCompare.Equals(CurrentVersion) Then
            SaveVersionNumber(CurrentVersion)
            RunFinalRoutines()
        End If
        Return True
    End Function
    Private Function _DoUpgrade(ByRef CurrentVersion As Int64, ByVal NewVersion As Int64, ByRef connection As Data.OleDb.OleDbConnection) As Boolean
        Dim database As DataBase = GetDataBase()
        ' Example: at 310 with target 346, the loop runs 311, 312, 315 and so on, and skips
        ' numbers such as 313 that have no key. CurrentVersion only moves after a routine
        ' succeeds.
        For i As Int64 = (CurrentVersion + 1) To NewVersion
            If _UpgradeRoutines.ContainsKey(i) Then
                ' A routine may leave the shared connection closed, so it is reopened before the
                ' next one.
                If connection.State <> ConnectionState.Open Then
                    If Not GetOpenOleDBConnection(connection) Then
                        Return False
                    End If
                End If
                If Not _UpgradeRoutines(i).Invoke(connection, database) Then
                    connection.Close()
                    ' Records the last version that succeeded, so the next run resumes at the
                    ' routine that failed.
                    SaveVersionNumber(CurrentVersion)
                    Return False
                Else
                    CurrentVersion = i
                End If
            End If
        Next
        connection.Close()

        Return True
    End Function
    Private Function DoLegacyUpgrades(ByRef Version As Int64) As Boolean
        ' Only schemas at or below 300 use the older upgrade path. The version it reaches is saved
        ' whether or not it succeeds.
        If Version <= 300 Then
            Dim UpgradesLegacy As New UpgradesLegacy(_DBsetting)
            If Not UpgradesLegacy.DoUpgrade(Version) Then
                Me.SaveVersionNumber(Version)
                Return False
            Else
                Me.SaveVersionNumber(Version)
            End If
        End If
        Return True
    End Function
    Private Sub RunFinalRoutines()
        UpgradeHelpers.DropAndCreateViews()
    End Sub

    Private Function GetStartingVersionNumber(ByRef version As Int64, ByRef DBsetting As DataAccess.DBSetting) As Boolean
        _DBsetting = DBsetting
        Dim ds As DataSet = DataAccess.GetDataSet("select * from dbinfo", _DBsetting, "")

        If ds Is Nothing Then
            Dim ex As New Exception("Unable to read DBINFO")
            DataAccess.RecordToErrorTextFile(ex, _DBsetting, "")
            Return False
        Else
            ' Reads the first row of dbinfo; CLng converts whatever type the column holds.
            version = CLng(ds.Tables(0).Rows(0)("SchemaVersion"))
            Return True
        End If
    End Function
    Private Sub SaveVersionNumber(ByVal versionNumber As Int64)
        Dim c As New Client(_DBsetting, "na", "")
        ' The number is joined directly into the SQL text.
        DataAccess.RunSQL("Update dbinfo Set SchemaVersion = " & versionNumber, _DBsetting)
    End Sub

    Private Function GetHighestNumberFromUpgrades() As Int64
        ' Copies and sorts the keys so the last element is the highest registered version.
        Dim ar(_UpgradeRoutines.Keys.Count - 1) As Int64
        _UpgradeRoutines.Keys.CopyTo(ar, 0)
        Array.Sort(ar)
        Return ar(ar.Length - 1)
    End Function
    Private Function GetDataBase() As DataBase
        ' The provider name must appear after the first character of the connect string to count
        ' as SQL Server; otherwise Access is assumed.
        If _DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            Return DataBase.SqlServer
        Else
            Return DataBase.Access
        End If
    End Function
    Private Function GetOpenOleDBConnection(ByRef connection As Data.OleDb.OleDbConnection) As Boolean
        ' Swapping the share mode to exclusive makes Open fail while other users are connected,
        ' which the message below explains.
        connection = New Data.OleDb.OleDbConnection(_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connection.Open()
        Catch ex As Exception
            Dim sb As New Text.StringBuilder
            sb.Append("Database requires an upgrade, please ensure all users are out of the system and try again.")
            sb.AppendLine()
            sb.Append(ex.Message)
            DataAccess.MsgBox(sb.ToString, MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        Return True
    End Function


End Class
