''' <summary>
''' The Client Contact History screen: the client's summary over the client's contact history
''' list and its edit strip (New, Open).
''' </summary>
Public Class ClientContactHistory
    Inherits BaseScreen

    Public Sub New()
        MyBase.New()
        Controls.Add(New ViewContactHistoryAdmin With {.Dock = DockStyle.Fill})
        Controls.Add(New ClientSummary With {.Dock = DockStyle.Top})
    End Sub

End Class
