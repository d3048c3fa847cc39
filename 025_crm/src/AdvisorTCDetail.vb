' Guards the closing of the form. A close with neither the Save-click flag nor an OK dialog result
' set asks for confirmation and stays open on Cancel. Otherwise it counts as a save, and the close
' is cancelled unless an event type and a valid event date are present.
Imports System.ComponentModel


Public Class AdvisorTCDetail

    Private m_Saved As Boolean = False


    Private Sub AdvisorTCDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Save's DialogResult may close the form before its Click handler has run (Mono does).
        If Not m_Saved AndAlso Me.DialogResult <> DialogResult.OK Then
            If MsgBox("Are you sure you wish to close without saving?", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        Else
            ' make sure the required data is there
            If ETypeList.Text = "" Then
                MsgBox("Please enter event type", MsgBoxStyle.Information, "The Key", False)
                e.Cancel = True
            End If
            If Not IsDate(EventDate.DateString) Then
                MsgBox("Please enter event date", MsgBoxStyle.Information, "The Key", False)
                e.Cancel = True
            End If
            ' Clearing the flag after a failed check means the next close attempt counts as
            ' unsaved again, unless Save is clicked or the result is OK.
            If e.Cancel Then
                m_Saved = False
            End If
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        m_Saved = True
    End Sub
End Class
