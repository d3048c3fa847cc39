''' <summary>
''' Version and force-update flag, loaded from and saved to release XML files.
''' </summary>
Public Class ReleaseData

#Region "Class Level Variables"
    Public Version As String
    Public ForceUpdate As Boolean
#End Region

End Class
