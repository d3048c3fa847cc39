' Migrates each existing note row to the newer notes layout by filling in its NotesRef and
' SalesInfoUID columns. UpgradeNotesToV3 loads SalesInfo into memory once and then streams every
' Notes row. For each row it uses StringEndsWithStartOfAnother to find the known notes reference
' whose start best matches the end of the note's UID, and it writes the result back with one
' UPDATE per row. The constructor must run first, because the connection string comes from
' m_DBsetting.
Option Strict On
Option Explicit On

Imports System.xml.schema
Imports System.Data.OleDb
Imports systemhelper
Imports crmDBA.DefaultAdmin
Imports crmDBA.UpgradeHelpers
Imports crmDBA.DBUpgradesLegacy
Imports crmDBA.DBSchemasLegacy
Imports crmserver.DataAccess

Partial Public Class UpgradesLegacy

    '*************************************
    ' Convert existing notes into new 
    '   wimy4 formatted notes
    '*************************************
    Private Sub UpgradeNotesToV3()

        Dim ConnectionString As String

        ConnectionString = m_DBsetting.ConnectString

        ' Open the connection
        Dim cn As OleDbConnection
        cn = New OleDbConnection(ConnectionString)

        Try

            cn.Open()

            Dim dtaSales As OleDbDataAdapter
            ' SalesInfo is loaded once, so each note's client lookup is an in-memory Select rather
            ' than a query per row.
            dtaSales = New OleDbDataAdapter("select * from SalesInfo", cn)

            Dim salesInfo As New ClientDataSet.SalesInfoDataTable
            dtaSales.Fill(salesInfo)

            Dim lstNotesRef As New List(Of String)
            ' Vary-by-sale references go in first. The match loop only replaces on a strictly
            ' longer match, so on a tie the earlier entry in this list wins.
            lstNotesRef.AddRange(ClientDataSet.NotesDataTable.NotesRefsWhichVaryBySale)
            lstNotesRef.AddRange(ClientDataSet.NotesDataTable.NotesRefsWhichDoNotVaryBySale)

            Dim cmd As New OleDbCommand("select ClientRef, UID, ProductID from Notes", cn)
            Dim dtr As OleDbDataReader = cmd.ExecuteReader

            Dim ClientRef As String
            Dim UID As String

            Do While dtr.Read

                ClientRef = CStr(dtr("ClientRef"))
                UID = CStr(dtr("UID"))

                Dim NotesRef As String
                Dim SalesInfoUID As String

                ' These values go into the UPDATE unquoted, so a note that matches nothing gets
                ' SQL NULL in both columns.
                NotesRef = "Null"
                SalesInfoUID = "Null"

                Dim iMatchLength As Integer
                Dim iMaxMatchLength As Integer
                Dim strMatchString As String

                iMatchLength = 0
                iMaxMatchLength = 0
                strMatchString = String.Empty

                For Each NR As String In lstNotesRef
                    iMatchLength = StringEndsWithStartOfAnother(UID, NR)
                    If iMatchLength > iMaxMatchLength Then
                        iMaxMatchLength = iMatchLength
                        strMatchString = NR
                    End If
                Next

                'Minimum 5 char string to config to migrate across
                If iMaxMatchLength >= 5 Then

                    ' Select Case True runs the first Case whose condition holds. Case Else is
                    ' reached only if strMatchString is in neither array, and its exception ends
                    ' the whole migration.
                    Select Case True

                        Case Array.IndexOf(ClientDataSet.NotesDataTable.NotesRefsWhichVaryBySale, strMatchString) >= 0

                            NotesRef = dbS(strMatchString)

                            ' Only the first SalesInfo row for the client is used. Single quotes
                            ' in ClientRef are doubled so the filter expression stays valid.
                            Dim oNotesRows As ClientDataSet.SalesInfoRow() = _
                                CType(salesInfo.Select(String.Format("ClientRef='{0}'", ClientRef.Replace("'", "''"))), ClientDataSet.SalesInfoRow())

                            If oNotesRows.Length > 0 Then
                                SalesInfoUID = dbS(oNotesRows(0).UID)
                            End If

                        Case Array.IndexOf(ClientDataSet.NotesDataTable.NotesRefsWhichDoNotVaryBySale, strMatchString) >= 0

                            NotesRef = dbS(strMatchString)

                        Case Else
                            Throw New Exception(String.Format("Internal error handling NotesRef conversion '{0}'", strMatchString))

                    End Select

                End If

                ' Any comments relating to a table
                ' Otherwise it does not relate to a table
                If Not IsDBNull(dtr("ProductID")) Then
                    ' A note with a ProductID gets the client's first SalesInfo UID, even if its
                    ' UID matched no reference or matched one that does not vary by sale.
                    Dim oNotesRows As DataRow() = _
                        salesInfo.Select(String.Format("ClientRef='{0}'", ClientRef.Replace("'", "''")))
                    If oNotesRows.Length > 0 Then
                        SalesInfoUID = dbS(CType(oNotesRows(0), ClientDataSet.SalesInfoRow).UID)
                    End If
                End If

                ExSQL(cn, String.Format("Update Notes Set NotesRef={0}, SalesInfoUID={1} Where ClientRef='{2}' and UID='{3}'", _
                    NotesRef, SalesInfoUID, ClientRef.Replace("'", "''"), UID.Replace("'", "''")))

            Loop

            If dtr IsNot Nothing Then dtr.Close()

        Catch ex As Exception
            ' Any failure, including the internal-error case, is rethrown carrying only the
            ' original message after this prefix.
            Throw New Exception("Migration failed to convert existing notes - " & ex.Message)

        Finally
            ' Runs whether the loop finished or threw, so the connection is always released.
            cn.Close()

        End Try

    End Sub

    'Walk through what extent the matching substring is at the end of the main
    '   string. Once within bounds, return string index ...start at zero as per
    '   standard
    Private Function StringEndsWithStartOfAnother(ByVal StringToSearch As String, ByVal EndString As String) As Integer

        Dim iStrToSearchLength As Integer
        Dim iEndStrLength As Integer

        iStrToSearchLength = StringToSearch.Length
        iEndStrLength = EndString.Length

        ' If either string is empty or no prefix matches, the function ends without a Return and
        ' yields 0, which the caller treats as no match.
        If iStrToSearchLength > 0 And iEndStrLength > 0 Then
            ' Longest prefix first, so the first hit is the largest overlap. For example,
            ' "C12Sales" against "SalesNote" fails at lengths 9 to 6 and returns 5 at "Sales".
            For iMatchLen As Integer = iEndStrLength To 1 Step -1
                If StringToSearch.EndsWith(Left(EndString, iMatchLen)) Then
                    Return iMatchLen
                End If
            Next
        End If

    End Function

    Public Sub New(ByVal DBsetting As DBSetting)
        ' Both fields get the same setting, and UpgradeNotesToV3 reads its connection string from
        ' m_DBsetting.
        _DBsettings = DBsetting

        m_DBsetting = DBsetting
    End Sub


End Class
