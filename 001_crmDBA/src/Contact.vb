Imports System.Data.OleDb

Public Class Contact
    Private m_DBSetting As DataAccess.DBSetting
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting)
        m_DBSetting = DBvalue
    End Sub
    Public Function ValidateLogon(ByVal username As String, ByVal password As String, ByRef ContactRec As DataRow) As Boolean

        ' The username is trimmed here and the stored column is right-trimmed, so trailing spaces
        ' on either side do not block a match.
        Dim SQL As String = "select * from [contacts] where RTRIM([Online_username])=" & DataAccess.dbS(username.Trim)
        Dim RS2 As DataSet = DataAccess.GetDataSet(SQL, m_DBSetting)
        If RS2.Tables(0).Rows.Count() = 0 Then Return False

        ' Only the first matching row is checked; ContactRec is assigned only when this succeeds
        ' and is left unchanged on failure.
        If RS2.Tables(0).Rows(0).Item("Online_password") = password Then
            ContactRec = RS2.Tables(0).Rows(0)
            Return True
        End If
        Return False
    End Function
End Class
