' Copies chosen users and clients from another configured database into the current one. On load,
' DBList is filled with source database names. Picking one connects to that source and checks that
' both schema versions match. It then loads the source clients and users into two grids, ticking
' rows that are missing from the target or newer in the source. btnRun_Click reads the fields that
' the selection handler filled. It copies the ticked users into the target Users table, then moves
' each ticked client by exporting it to a temp file and importing it into the target.
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms
Imports System.IO

Public Class MoveClients
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The source datasets and source and target objects are set only in
    ''' DBList_SelectedIndexChanged, and btnRun_Click reads them from there.
    ''' </summary>
    Private sourceClients As DataSet
    Private sourceClient As crmDBA.Client
    Private targetClient As crmDBA.Client

    Private sourceUsers As DataSet
    Private sourceSystem As crmDBA.SystemData
    Private targetSystem As crmDBA.SystemData
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub MoveClients_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' When the current connection method is "WS", web-service entries are left out of the
        ' list, so only non-WS databases are offered as sources.
        Dim externalSource As String = GlobalApp.DBsettings.Method
        DBList.Items.Clear()


        Dim db As crmDBA.DataAccess.DBSetting
        For Each db In GlobalApp.Connections.DBSetting
            If externalSource.Equals("WS") Then
                If db.Method.Equals("WS") = False Then
                    ' This rename must match the one in DBList_SelectedIndexChanged, which finds
                    ' the setting by comparing the displayed text.
                    DBList.Items.Add(db.Name.Replace("Contoso Branch Hub", "CBH Hub"))
                End If
            Else
                DBList.Items.Add(db.Name.Replace("Contoso Branch Hub", "CBH Hub"))
            End If
        Next

        
    End Sub


    ''' <summary>
    ''' Disabling the controls shows the progress bar, and enabling them hides it again.
    ''' </summary>
    Private Sub EnableControls(ByVal isEnabled As Boolean)
        Me.DBList.Enabled = isEnabled
        Me.btnRun.Enabled = isEnabled
        Me.DataGrid1.Enabled = isEnabled
        Me.DataGrid2.Enabled = isEnabled

        Me.ProgressBar.Visible = Not (isEnabled)

    End Sub

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        ' Copies selected clients from source database to target database


        EnableControls(False)
        ' Lets the form repaint its disabled state before the long copy starts.
        Application.DoEvents()

        Dim r As DataRow


        ' The "Select" filter uses the Boolean column added during selection, so only ticked users
        ' are copied.
        Dim selectedUserRows() As DataRow = Me.sourceUsers.Tables("users").Select("Select = True")
        Dim iCount As Long

        Dim iTotal As Long = selectedUserRows.Length

        Dim strNewRef As String
        Dim i As Integer


        For Each r In selectedUserRows
            ' load existing record
            Dim strUserRef As String = r("UserRef")
            Dim UserRow As crmDBA.UserData.UsersRow = sourceSystem.db.Users.FindByUserRef(strUserRef)

            ' The array has Columns.Count - 2 slots, so the last two columns (Select and Comment,
            ' added during selection) are left out. For example, with 10 columns, indexes 0 to 7
            ' are copied by position.
            Dim newRowValues(r.Table.Columns.Count - 3) As Object

            For i = 0 To r.Table.Columns.Count - 3
                newRowValues(i) = UserRow.Item(i)
            Next
            ' With acceptChanges False the loaded row stays Added or Modified, so targetSystem.Save still
            ' writes it to the target.
            targetSystem.db.Users.LoadDataRow(newRowValues, False)
        Next

        ' If saving the users fails, the run stops before any client is touched.
        If targetSystem.Save = False Then
            MsgBox("Error saving user info", MsgBoxStyle.Information, "The Key", False)
            EnableControls(True)
            Exit Sub
        End If

        ' User selects which clients from source to upload to target
        selectedUserRows = Me.sourceClients.Tables(0).Select("Select = True")
        ' The same array variable is reused for the ticked client rows.
        iTotal = selectedUserRows.Length


        If iTotal = 0 Then
            MsgBox("No Clients selected", MsgBoxStyle.Information, "The Key", False)
            EnableControls(True)
            Exit Sub
        End If




        ' GetTempFileName creates one temp file, and its path is reused for every client's export
        ' and import. It is deleted after the loop.
        Dim strTempPath As String = System.IO.Path.GetTempFileName()


        For Each r In selectedUserRows
            Dim strError As String = String.Empty
            Application.DoEvents()
            strNewRef = r("ClientRef")

            sourceClient.SystemData = GlobalApp.User

            ' Any client that fails to load, export or import is logged and skipped, and the loop
            ' moves on to the next one.
            If sourceClient.Load(strNewRef, "") Then

                ' set flags to 'updated'
                sourceClient.Save(False, String.Empty, ShowErrors.Checked)

                If sourceClient.Export(strTempPath, False, False) Then

                    If targetClient.Import(strTempPath, ShowErrors.Checked) Then
                        iCount = iCount + 1
                        ' Only successful imports advance the bar. For example, with iTotal 8 and
                        ' iCount 3, 100 / 8 * 3 = 37.5 and CInt rounds it to 38. If some clients
                        ' fail, the bar stops short of 100.
                        ProgressBar.Value = CInt(100 / iTotal * iCount)
                        Application.DoEvents()
                        targetClient.Save(False, String.Empty, ShowErrors.Checked)
                    Else
                        strError = "An Error occured during client import, ClientRef = " + strNewRef

                        If ShowErrors.Checked Then
                            MsgBox(strError, MsgBoxStyle.Information, "The Key", False)
                        End If
                        ' Failures are always written to the error file. ShowErrors only decides
                        ' whether a message box also appears.
                        crmDBA.DataAccess.RecordToErrorTextFile(New Exception(strError), GlobalApp.DBsettings, "")

                    End If

                Else
                    strError = "An Error occured during client export, ClientRef = " + strNewRef

                    If ShowErrors.Checked Then
                        MsgBox(strError, MsgBoxStyle.Information, "The Key", False)
                    End If
                    crmDBA.DataAccess.RecordToErrorTextFile(New Exception(strError), GlobalApp.DBsettings, "")
                End If

            Else
                strError = "An Error occured loading client, " + strNewRef
                If ShowErrors.Checked Then
                    MsgBox(strError, MsgBoxStyle.Information, "The Key", False)
                End If
                ' log error to file
                crmDBA.DataAccess.RecordToErrorTextFile(New Exception(strError), GlobalApp.DBsettings, "")

            End If

        Next

        ' Removes the shared temp file once every ticked client has been tried.
        File.Delete(strTempPath)

        MsgBox("Import complete. Please check error.txt on the target server to check for errors.", MsgBoxStyle.Information, "The Key", False)


        EnableControls(True)

    End Sub

    Private Sub DBList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBList.SelectedIndexChanged


        ' The same query runs against both source and target, so the two result sets have matching
        ' columns for the ClientRef and date comparison below.
        Dim sSQL As String = "SELECT Client.ClientRef, Client.Salutation, Client.Created_Date, " & _
                             "Client.Last_Modified_Date, Client.Branch,Client.Advisor, " & _
                             "Users.User_Name AS AdvisorName " & _
                             "FROM Client LEFT JOIN Users ON Client.Advisor = Users.UserRef"


        Dim sourceDB As crmDBA.DataAccess.DBSetting = Nothing

        ' Stops at the first setting whose displayed name equals the selected list text.
        For Each sourceDB In GlobalApp.Connections.DBSetting
            If sourceDB.Name.Replace("Contoso Branch Hub", "CBH Hub") = DBList.Text Then
                Exit For
            End If
        Next

        If sourceDB Is Nothing Then
            MessageBox.Show("Cannot find source database. Please check the connection string for source database and try again.", "Cannot find source database", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        Dim strSQLver As String = "select Schemaversion From DbInfo"


        ' Choosing the current database as the source clears both grids and disables Run, so
        ' nothing can be copied onto itself.
        If sourceDB.ConnectString = GlobalApp.ClientData.DBsetting.ConnectString Then
            Call GlobalFunctions.MsgBox("Source and target databases cannot be the same.", MsgBoxStyle.Information, "The Key", False)
            btnRun.Enabled = False
            DataGrid1.DataSource = Nothing
            DataGrid2.DataSource = Nothing
            Exit Sub
        Else
            sourceClient = New crmDBA.Client(sourceDB, "na", "")
        End If


        ' Web-service sources ask for credentials. If the SystemData reports an error, it is
        ' logged and the handler stops.
        If sourceDB.Method = "WS" Then

            Dim strWSUsername As String = InputBox("Username")
            Dim strWSPassword As String = InputBox("Password")

            sourceSystem = New crmDBA.SystemData(sourceDB, strWSUsername, strWSPassword, "")

            If IsNothing(sourceSystem) = False Then
                If Not sourceSystem.m_lastError = "" Then
                    LogError(sourceSystem.m_lastError, False, True)
                    Exit Sub
                End If
            End If

        Else
            ' For non-WS sources, the SystemData is built from the setting alone, with
            ' RemovePassword set to False first.
            sourceDB.RemovePassword = False
            sourceSystem = New crmDBA.SystemData(sourceDB)
        End If

        Dim extSchemaversion As Integer
        Dim userSchemaversion As Integer

        Try
            ' Reads the first DbInfo row on each side. Any exception, such as a missing row, is
            ' caught and shown as a version-lookup problem.
            extSchemaversion = sourceSystem.Search(strSQLver).Tables(0).Rows(0)("Schemaversion")
            userSchemaversion = GlobalApp.User.Search(strSQLver).Tables(0).Rows(0)("Schemaversion")

            If extSchemaversion <> userSchemaversion Then
                GlobalFunctions.MsgBox("Cannot proceed with import." & vbCrLf & _
                "Source and Target schema version must be the same." & vbCrLf & _
                "Source schema version is : " & extSchemaversion.ToString & vbCrLf & _
                "Target schema version is : " & userSchemaversion.ToString & vbCrLf _
                , MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End If
        Catch ex As Exception
            GlobalFunctions.MsgBox("Problem retrieving Source or Target database version numbers for comparison.", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End Try

        sourceClients = sourceClient.GetSQLData(sSQL, "")
        sourceUsers = sourceSystem.db
        ' If either source dataset is missing, the error is logged and the grids are not bound.
        If IsNothing(sourceUsers) Or IsNothing(sourceClients) Then
            LogError("Error occured", False, True)
            Exit Sub
        End If

        ' These columns are appended last. btnRun_Click depends on Select and Comment being the
        ' final two Users columns.
        sourceClients.Tables(0).Columns.Add("Select", GetType(System.Boolean))
        sourceClients.Tables(0).Columns.Add("Comment")
        sourceUsers.Tables("Users").Columns.Add("Select", GetType(System.Boolean))
        sourceUsers.Tables("Users").Columns.Add("Comment")


        ' The target is the application's current client data and user system, so copied records
        ' land in the open database.
        targetClient = GlobalApp.ClientData

        targetClient.SystemData = GlobalApp.User
        targetSystem = GlobalApp.User

        Dim ds As DataSet = targetClient.GetSQLData(sSQL, "")
        If IsNothing(ds) Then
            MsgBox("Error reading data target", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' check for duplicate clients
        Dim r As DataRow
        Dim dr() As DataRow

        ' Each source user is matched by UserRef, with quotes doubled for the filter. Equal
        ' Last_Modified_Date gives "Exact Match" and stays unticked. A later source date is
        ' ticked, and a later target date stays unticked. A user missing from the target is
        ' ticked. For example, source 5 May against target 1 May is marked "Exists - Source newer"
        ' and ticked.
        For Each r In sourceUsers.Tables("Users").Rows
            r("Select") = False
            Dim strUserRef As String = r("UserRef")
            dr = targetSystem.db.Tables("Users").Select("UserRef = '" + strUserRef.Replace("'", "''") + "'")
            If dr.Length > 0 Then
                If r("Last_Modified_Date") = dr(0)("Last_Modified_Date") Then
                    r("Comment") = "Exact Match"
                Else
                    If r("Last_Modified_Date") > dr(0)("Last_Modified_Date") Then
                        r("Comment") = "Exists - Source newer"
                        r("Select") = True
                    Else
                        r("Comment") = "Exists - Target newer"
                    End If
                End If
            Else
                r("Comment") = "No Match found"
                r("Select") = True
            End If

        Next


        ' Clients follow the same rules as users, matched by ClientRef against the target query
        ' result in ds.
        For Each r In Me.sourceClients.Tables(0).Rows
            r("Select") = False
            Dim strClientRef As String = r("ClientRef")
            dr = ds.Tables(0).Select("Clientref = '" + strClientRef.Replace("'", "''") + "'")
            If dr.Length > 0 Then
                If r("Last_Modified_Date") = dr(0)("Last_Modified_Date") Then
                    r("Comment") = "Exact Match"
                Else
                    If r("Last_Modified_Date") > dr(0)("Last_Modified_Date") Then
                        r("Comment") = "Exists - Source newer"
                        r("Select") = True
                    Else
                        r("Comment") = "Exists - Target newer"
                    End If
                End If
            Else
                r("Comment") = "No Match found"
                r("Select") = True
            End If
        Next


        ' The table is renamed to "Client" so it can be bound to DataGrid1 by that name.
        sourceClients.Tables(0).TableName = "Client"

        DataGrid1.SetDataBinding(sourceClients, sourceClients.Tables(0).TableName)
        DataGrid2.SetDataBinding(sourceUsers, "Users")


        ' Table styles are applied after binding, with one style for each grid.
        GridStyles.SetGridStyle(DataGrid1, Me.ClientTableStyle)
        GridStyles.SetGridStyle(DataGrid2, Me.DataGridTableStyle1)

        ' Run is enabled only after a source has loaded and been compared without an early exit.
        Me.btnRun.Enabled = True
        Me.DataGrid2.Enabled = True
        Me.DataGrid1.Enabled = True

    End Sub
End Class
