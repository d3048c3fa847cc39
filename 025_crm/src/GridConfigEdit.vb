Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid

''' <summary>
''' The administrator's layout of the customisable result grids: the columns chosen for a grid here
''' become its default and every user's layout.
''' </summary>
Public Class GridConfigEdit

    Private WithEvents m_Grid As New CustomisableDataGridView

    ''' <summary>
    ''' The result sets that have a stored layout, one entry each.
    ''' </summary>
    Private Sub GridConfigEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each result type is offered only when a system layout is already stored for it, that is,
        ' when its XML is non-empty; the others never appear in the list.
        For Each resultType As CustomGridResultType In New CustomGridResultType() { _
                CustomGridResultType.ClientSearchResults, CustomGridResultType.CaseSearchResults, _
                CustomGridResultType.ClientProductResults, CustomGridResultType.AdminPipelineProductsResults, _
                CustomGridResultType.AdminPipelineSalesResults, CustomGridResultType.AdminDiaryTasksResults, _
                CustomGridResultType.AdminContactsResults, CustomGridResultType.CommissionsDueResults}
            If GlobalApp.GridConfig.GetSystemConfigXML(resultType).Length > 0 Then lstGrids.Items.Add(resultType)
        Next
        ' Preselecting the first entry lets Customise act straight away without a click in the
        ' list.
        If lstGrids.Items.Count > 0 Then lstGrids.SelectedIndex = 0
        m_Grid.AllowConfig = True
        ' Customise stays disabled when there is nothing to pick or no grid configuration file
        ' name is set.
        btnCustomise.Enabled = lstGrids.Items.Count > 0 AndAlso GlobalApp.GetCustomGridConfigFileName.Length > 0
    End Sub

    ''' <summary>
    ''' A double-click on the list runs the same path as the button.
    ''' </summary>
    Private Sub btnCustomise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomise.Click, lstGrids.DoubleClick
        If lstGrids.SelectedItem Is Nothing Then Exit Sub
        Dim resultType As CustomGridResultType = CType(lstGrids.SelectedItem, CustomGridResultType)
        Dim systemXml As String = GlobalApp.GridConfig.GetSystemConfigXML(resultType)
        ' The same stored system XML fills both layout arguments of ShowConfig.
        m_Grid.ShowConfig(resultType, systemXml, systemXml, GlobalApp.GetCustomGridConfigFileName, True)
    End Sub

    Private Sub m_Grid_GridConfigUpdated(ByVal resultType As CustomGridResultType, ByVal configXML As String) Handles m_Grid.GridConfigUpdated
        ' The edited layout is written for all users, recorded against the current user; a failed
        ' save is only logged, not raised.
        If Not GlobalApp.GridConfig.UpdateGridConfigForAllUsers(resultType, GlobalApp.CurrentUser.UserRef, configXML) Then
            GlobalFunctions.LogError("The grid layout could not be saved", False, True)
        End If
    End Sub

End Class
