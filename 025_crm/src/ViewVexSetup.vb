' Settings panel for VEx connection details and retention periods, read from and written to the
' User settings store under fixed keys. LoadData fills the text boxes, builds the three retention
' lists and selects each stored day count, then sets the flag that SaveData needs before it writes
' anything back. The edit button unlocks the connection fields. The two test buttons save the
' current entries first, then build a VExData from DBsettings and User and report whether a lender
' query succeeded.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports crmDBA.VEx
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Layout
Imports Infragistics.Win.UltraWinTree


Public Class ViewVexSetup
    ''' <summary>
    ''' Each list is created by its Populate method during LoadData and stays Nothing until then,
    ''' yet SaveData reads SelectedItem from all three.
    ''' </summary>
    Dim mInstructionItems As ComboBoxItems = Nothing
    Dim mStatusItems As ComboBoxItems = Nothing
    Dim mReportItems As ComboBoxItems = Nothing
    ''' <summary>
    ''' Guards SaveData so that a call before LoadData neither writes empty text boxes over stored
    ''' values nor touches the unbuilt lists.
    ''' </summary>
    Dim mDataLoaded As Boolean = False

    Public Sub LoadData()
        txtInstructionURL.Text = User.GetValue("VExInstructionURL", "")
        txtUsername.Text = User.GetValue("VExInstructionUsername", "")
        txtPassword.Text = User.GetValue("VExInstructionPassword", "")
        txtSourceGUID.Text = User.GetValue("VExInstructionSourceGUID", "")

        txtInformationURL.Text = User.GetValue("VExInformationURL", "")

        ' The lists must exist before the Find calls below can select stored values in them.
        Me.cboRetainInstructions_Populate()
        Me.cboRetainStatusNotifications_Populate()
        Me.cboRetainReportNotifications_Populate()

        ' Stored values are day counts. A missing key gives "0", which Find matches to "Don't
        ' retain", and CInt throws if the stored text is not numeric.
        mInstructionItems.SelectedItem = mInstructionItems.Find(CInt(User.GetValue("VExRetainInstructionDays", CStr(0))))
        mStatusItems.SelectedItem = mStatusItems.Find(CInt(User.GetValue("VExRetainStatusDays", CStr(0))))
        mReportItems.SelectedItem = mReportItems.Find(CInt(User.GetValue("VExRetainReportDays", CStr(0))))

        mDataLoaded = True
    End Sub

    ''' <summary>
    ''' Item ids are the day counts that SaveData stores. For example, choosing "Retain for 1 week"
    ''' saves "7", and the next LoadData calls Find(7) to reselect it. Calling this again replaces
    ''' the list object held in the field.
    ''' </summary>
    Private Sub cboRetainInstructions_Populate()
        mInstructionItems = New ComboBoxItems(cboRetainInstructions)
        With mInstructionItems
            .Add(New ComboBoxItem(0, "Don't retain"))
            .Add(New ComboBoxItem(1, "Retain for 1 day"))
            .Add(New ComboBoxItem(7, "Retain for 1 week"))
            .Add(New ComboBoxItem(31, "Retain for 1 month"))
        End With
    End Sub

    Private Sub cboRetainStatusNotifications_Populate()
        mStatusItems = New ComboBoxItems(cboRetainStatusNotifications)
        With mStatusItems
            .Add(New ComboBoxItem(0, "Don't retain"))
            .Add(New ComboBoxItem(1, "Retain for 1 day"))
            .Add(New ComboBoxItem(7, "Retain for 1 week"))
            .Add(New ComboBoxItem(31, "Retain for 1 month"))
        End With
    End Sub

    Private Sub cboRetainReportNotifications_Populate()
        mReportItems = New ComboBoxItems(cboRetainReportNotifications)
        With mReportItems
            .Add(New ComboBoxItem(0, "Don't retain"))
            .Add(New ComboBoxItem(1, "Retain for 1 day"))
            .Add(New ComboBoxItem(7, "Retain for 1 week"))
            .Add(New ComboBoxItem(31, "Retain for 1 month"))
        End With
    End Sub

    Public Sub SaveData()

        If mDataLoaded Then

            User.SetValue("VExInstructionURL", txtInstructionURL.Text)
            User.SetValue("VExInstructionUsername", txtUsername.Text)
            User.SetValue("VExInstructionPassword", txtPassword.Text)
            User.SetValue("VExInstructionSourceGUID", txtSourceGUID.Text)

            User.SetValue("VExInformationURL", txtInformationURL.Text)


            ' Writes each selected item's Id as text, the same form that LoadData parses back with
            ' CInt.
            User.SetValue("VExRetainInstructionDays", CStr(mInstructionItems.SelectedItem.Id))
            User.SetValue("VExRetainStatusDays", CStr(mStatusItems.SelectedItem.Id))
            User.SetValue("VExRetainReportDays", CStr(mReportItems.SelectedItem.Id))
        End If

    End Sub

    Private Sub btnEditVExAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditVExAccess.Click

        ' Disabling the button makes the unlock a one-time action. Focus and the caret then go to
        ' the start of the first field.
        btnEditVExAccess.Enabled = False
        txtInstructionURL.ReadOnly = False
        txtUsername.ReadOnly = False
        txtPassword.ReadOnly = False
        txtSourceGUID.ReadOnly = False
        txtInformationURL.ReadOnly = False
        txtInstructionURL.Focus()
        txtInstructionURL.SelectionStart = 0

    End Sub


    Private Sub btnTestInstructionURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestInstructionURL.Click
        Cursor = Cursors.WaitCursor
        ' Saving first means the values now in the boxes are written to User before VExData is
        ' constructed from it.
        SaveData()

        Dim vex As VExData = New VExData(DBsettings, User)
        Try
            Dim list As List(Of VExLender) = vex.GetVExLenders(True)
            MessageBox.Show( _
            String.Format("Data was retrieved successfully from {0}", vex.InstructionURL()), _
            "Test PASSED: Instruction URL", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
        Catch ex As Exception
            ' Any exception counts as a failed test, and its message is shown after a blank line.
            MessageBox.Show( _
             String.Format("Data could not be retrieved from {0}", vex.InstructionURL()) & vbCrLf & vbCrLf & ex.Message, _
             "Test FAILED: Instruction URL", _
             MessageBoxButtons.OK, _
             MessageBoxIcon.Information)
        Finally
            ' Restores the cursor whether the query passed or failed.
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same sequence as the instruction test, but calls GetVExLenders without an
    ''' argument and names InformationURL in both messages.
    ''' </summary>
    Private Sub btnTestInformationURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestInformationURL.Click
        Cursor = Cursors.WaitCursor
        SaveData()

        Dim vex As VExData = New VExData(DBsettings, User)
        Try
            ' Runs the lender query against the information service, whose address the message names.
            Dim list As List(Of VExLender) = vex.GetVExLenders()
            MessageBox.Show( _
            String.Format("Data was retrieved successfully from {0}", vex.InformationURL()), _
            "Test PASSED: Information URL", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show( _
             String.Format("Data could not be retrieved from {0}", vex.InformationURL()) & vbCrLf & vbCrLf & ex.Message, _
             "Test FAILED: Information URL", _
             MessageBoxButtons.OK, _
             MessageBoxIcon.Information)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
End Class
