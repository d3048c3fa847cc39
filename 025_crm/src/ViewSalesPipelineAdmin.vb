''' <summary>
''' Hosts the pipeline list, filter and open button, creating their controller on load and
''' refreshing the record count once after creation and after each filter change.
''' </summary>
Public Class ViewSalesPipelineAdmin

#Region " Properties "

    Private WithEvents m_Controller As ControllerSalesPipelineAdmin = Nothing

#End Region

#Region " Load "

    Private Sub ViewSalesPipelineAdmin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        m_Controller = New ControllerSalesPipelineAdmin(ViewSalesPipelineList1, ViewSalesPipelineFilter1, btnOpenSale)
        DisplayRecordCount()
    End Sub

    Private Sub m_Controller_OnFilterChanged() Handles m_Controller.OnFilterChanged
        DisplayRecordCount()
    End Sub


    Private Sub DisplayRecordCount()
    End Sub

#End Region

End Class
