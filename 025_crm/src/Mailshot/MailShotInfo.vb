' Holds the options for a mailshot run and checks them before use. IsValid asks for a template
' when a communication is requested, and for an advisor and an action when a task is requested. It
' shows a message for the first missing value and stops there. Template, Advisor and Action must
' not be Nothing, because they are trimmed.
Namespace Mailshot
Public Class MailShotInfo
    Public Property CreateTask As Boolean
    Public Property CreateCommunication As Boolean

    Public Property CommunicationMethod As CommunicationMethod
    Public Property Tempate As String

    Public Property Advisor As String
    Public Property DiaryDate As DateTime
    Public Property Action As String
    Public Property IsPreview As Boolean

    Public Function IsValid() As Boolean
        If CreateCommunication Then
            If String.IsNullOrEmpty(Tempate.Trim) Then

                GlobalFunctions.MsgBox("Please select a valid Template.", MsgBoxStyle.Information, "Marketing Mailshot", False)
                Return False
            End If
        End If

        If CreateTask Then
            If String.IsNullOrEmpty(Advisor.Trim) Then

                GlobalFunctions.MsgBox("Please select an Advisor.", MsgBoxStyle.Information, "Marketing Mailshot", False)
                Return False
            End If
            If String.IsNullOrEmpty(Action.Trim) Then
                GlobalFunctions.MsgBox("Please select an Action.", MsgBoxStyle.Information, "Marketing Mailshot", False)

                Return False
            End If
        End If

        ' If neither a communication nor a task is requested, the result is False and no message
        ' is shown.
        If Not CreateCommunication AndAlso Not CreateTask Then
            Return False
        End If
        Return True
    End Function
End Class
End Namespace
