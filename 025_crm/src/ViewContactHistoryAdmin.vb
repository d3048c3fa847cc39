''' <summary>
''' Form that, on load, hands its contact history list and edit strip to a controller that drives
''' them.
''' </summary>
Public Class ViewContactHistoryAdmin
    ''' <summary>
    ''' Stays Nothing until the form's Load event runs.
    ''' </summary>
    Private mController As ControllerContactHistoryList = Nothing

    Private Sub ViewContactHistoryAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mController = New ControllerContactHistoryList(Me.ViewContactHistoryList1, Me.ViewEditStrip1)

    End Sub
End Class
