' Shared helpers for the Support program: a global database-settings holder, logging of
' management-info events tagged "Support.exe", and a MsgBox replacement that turns MsgBoxStyle
' flags into a MessageBox call.
Imports crmDBA

Module [Global]

    Public g_DBsettings As DataAccess.DBSetting

    Public Sub AddMI(ByVal Event_Type As Long, ByVal Notes As String)
        Dim oMI As New cMI        'management info 
        oMI.AddLog(Event_Type, "Support.exe", "", "", "", Notes)
        oMI = Nothing
    End Sub

    Public Sub AddMIerror(ByVal Notes As String)
        ' Errors are logged as event type 1, so callers pass only the notes.
        AddMI(1, Notes)
    End Sub

    Public Function MsgBox(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.Information, Optional ByVal title As String = "The Key", Optional ByVal ontop As Boolean = False) As MsgBoxResult

        Dim MSGBUTS As MessageBoxButtons
        Dim MSGICON As MessageBoxIcon = MessageBoxIcon.Information

        ' The three flag tests run in order and the last match wins, so YesNo Or Information gives
        ' a single OK button; with no match, MSGBUTS keeps its default value, OK.
        If (buttons And MsgBoxStyle.OkCancel) <> 0 Then
            MSGBUTS = MessageBoxButtons.OKCancel
            MSGICON = MessageBoxIcon.Question
        End If

        If (buttons And MsgBoxStyle.YesNo) <> 0 Then
            MSGBUTS = MessageBoxButtons.YesNo
            MSGICON = MessageBoxIcon.Question
        End If

        If (buttons And MsgBoxStyle.Information) <> 0 Then
            MSGBUTS = MessageBoxButtons.OK
            MSGICON = MessageBoxIcon.Information
        End If

        'make sure msgboxes aren't cocealed by the splash screen
        If ontop = False Then
            Return MessageBox.Show(prompt, title, MSGBUTS, MSGICON)
        Else
            Return MessageBox.Show(prompt, title, MSGBUTS, MSGICON, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
        End If
    End Function

End Module
