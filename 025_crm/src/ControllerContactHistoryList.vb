' Lets the user browse a client's contact history and add or edit entries through a detail dialog.
' The constructor binds the list view to the ContactHistory table. Selecting a row records it and
' enables Edit; a double-click, the list's edit event or the strip's Edit button all open that
' row. New builds a row that is not yet in the table. On either path, a confirmed dialog with
' CreateTask set and a next meeting date also raises a "Follow up meeting" task.
Imports System.Collections.Generic
Imports crmDBA.ClientDataSet


Public Class ControllerContactHistoryList


#Region " Private Declarations "
    Private WithEvents m_ViewList As ViewContactHistoryList = Nothing
    Private WithEvents m_ViewEditStrip As IViewEditStrip = Nothing
    Private m_ClientRef As String
    Private m_SelectedContactHistoryRow As ContactHistoryRow = Nothing
#End Region

    ''' <summary>
    ''' Hidden so the controller can only be built with both views supplied.
    ''' </summary>
    Private Sub New()
    End Sub


#Region " Public Methods "

    Public Sub New(ByVal ViewList As ViewContactHistoryList, ByVal ViewEditStrip As IViewEditStrip)
        m_ViewList = ViewList
        m_ViewEditStrip = ViewEditStrip

        ' Without loaded client data the list stays empty and New stays disabled; otherwise the
        ' client ref comes from the first Client row.
        If GlobalApp.ClientData IsNot Nothing Then

            ' Assigne Client reference
            m_ClientRef = GlobalApp.ClientData.DB.Client(0).ClientRef

            ' load the list dataset
            m_ViewList.Data = GlobalApp.ClientData.DB.ContactHistory

            m_ViewEditStrip.NewEnabled = True

        End If

    End Sub

#End Region


#Region " Private Methods "

#Region " List events "

    Private Sub m_ViewList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_ViewList.DoubleClick
        m_ViewEditStrip_OnEditClick()
    End Sub

    Private Sub m_ViewList_OnRowSelected() Handles m_ViewList.OnRowSelected
        m_SelectedContactHistoryRow = m_ViewList.SelectedRow
        ' Edit is enabled only while a row is selected.
        m_ViewEditStrip.EditEnabled = (m_SelectedContactHistoryRow IsNot Nothing)
    End Sub

#End Region

#Region " Edit Strip events "

    Private Sub m_ViewEditStrip_OnEditClick() Handles m_ViewEditStrip.OnEditClick, m_ViewList.OnEdit
        If m_SelectedContactHistoryRow IsNot Nothing Then
            Dim frmContactHistoryDetail As IFormContactHistoryDetail = ContactHistoryDetailFormFactory_Create()
            If frmContactHistoryDetail.Display(m_SelectedContactHistoryRow) Then
                If frmContactHistoryDetail.CreateTask AndAlso Not m_SelectedContactHistoryRow.IsNextMeetingDateTimeNull Then
                    ' The follow-up is due one hour after the next meeting, so a meeting at 10:00
                    ' gives a task at 11:00; the new-row path below uses the meeting time
                    ' unchanged.
                    GlobalApp.ClientData.CreateTask(Nothing, "", "Follow up meeting", "", 0, m_SelectedContactHistoryRow.NextMeetingDateTime.AddHours(1).ToString, GlobalApp.CurrentUser.UserRef, "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)
                End If
            End If
            ' The dialog is disposed whatever the outcome; the cast requires every factory result
            ' to be a Form.
            CType(frmContactHistoryDetail, Form).Dispose()
        End If
    End Sub

    Private Sub m_ViewEditStrip_OnNewClick() Handles m_ViewEditStrip.OnNewClick, m_ViewList.OnNew
        ' Create new row
        Dim newContactHistoryRow As ContactHistoryRow = GlobalApp.ClientData.DB.ContactHistory.NewContactHistoryRow
        With newContactHistoryRow
            .ClientRef = m_ClientRef
            .UID = crmDBA.DataAccess.uniqueKey
            .ContactDateTime = Now
        End With

        Dim frmContactHistoryDetail As IFormContactHistoryDetail = ContactHistoryDetailFormFactory_Create()
        If frmContactHistoryDetail.Display(newContactHistoryRow) Then
            m_ViewList.SelectedRow = newContactHistoryRow
            If frmContactHistoryDetail.CreateTask AndAlso Not newContactHistoryRow.IsNextMeetingDateTimeNull Then
                GlobalApp.ClientData.CreateTask(Nothing, "", "Follow up meeting", "", 0, newContactHistoryRow.NextMeetingDateTime.ToString, GlobalApp.CurrentUser.UserRef, "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)
            End If
        End If
        CType(frmContactHistoryDetail, Form).Dispose()
    End Sub

    Private Function ContactHistoryDetailFormFactory_Create() As IFormContactHistoryDetail
        ' The Lanvalor setting picks the Lanvalor form. Every other value gets the standard form.
        Dim cdVersion As crmDBA.SystemInfo.UserSettings.eCDversion = GlobalApp.User.UserSettings.GetCDversion()
        Select Case cdVersion
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor
                Return New frmLanvalorContactHistoryDetail()
            Case Else
                Return New frmContactHistoryDetail()
        End Select
    End Function

#End Region

#End Region

End Class
