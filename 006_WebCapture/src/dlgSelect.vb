''' <summary>
''' Shows each supported integration from the settings passed to the constructor as a grid row,
''' ticked by default, and on OK collects the ticked rows into PrePopSelection. Load fills the grid
''' from Settings.SupportedIntegrations. OK rebuilds the list each time, parsing each row's type
''' name back to eIntegrationType, then sets DialogResult and closes. Cancel never touches
''' PrePopSelection.
''' </summary>
Public Class dlgSelect

    Private Settings As claSettings
    ''' <summary>
    ''' Holds one entry per ticked row, in grid order.
    ''' </summary>
    Public PrePopSelection As List(Of claLinkType)

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        PrePopSelection = New List(Of claLinkType)

        For Each oRow As DataGridViewRow In dgvOptions.Rows
            ' An empty cell value converts to False, so that row is skipped.
            If CType(oRow.Cells("colQuote").Value, Boolean) Then
                Dim oLinkType As New claLinkType
                ' Parsing ignores case, and a name matching no member throws.
                oLinkType.eInsuranceType = [Enum].Parse(GetType(GalnoRix.Intergration.eIntegrationType), oRow.Cells("colInsuranceType").Value, True)
                PrePopSelection.Add(oLinkType)
            End If
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub dgvOptions_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOptions.CellContentClick
        UpdateCells(e)
    End Sub

    Private Sub dgvOptions_DoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOptions.CellContentDoubleClick
        UpdateCells(e)
    End Sub

    Public Sub New(ByRef oSettings As claSettings)

        ' Set in the constructor.
        Settings = oSettings

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub UpdateCells(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub dlgSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each oSupportedIntegration As claSupportedIntegration In Settings.SupportedIntegrations
            ' The ToString name stored here is what OK parses back.
            dgvOptions.Rows.Add(oSupportedIntegration.IntegrationType.ToString, True)
        Next
    End Sub

End Class
