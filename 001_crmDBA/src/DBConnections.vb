''' <summary>
''' Holds a set of database connection settings and a default index. Save sets every setting's
''' RemovePassword flag to True, serialises the whole object through DataAccess.SaveClass, then sets
''' the flags back to False.
''' </summary>
Public Class DBConnections

    Public DBSetting() As DataAccess.DBSetting
    Public DefaultItem As Integer

    Public Sub New()

    End Sub

    Public Sub RemovePassword(ByVal newValue As Boolean)
        For Each setting As DataAccess.DBSetting In DBSetting
            setting.RemovePassword = newValue
        Next
    End Sub

    Public Sub Save(ByVal path As String)
        RemovePassword(True)
        DataAccess.SaveClass(Of DBConnections)(path, Me)
        RemovePassword(False)
    End Sub
End Class
