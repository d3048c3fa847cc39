''' <summary>
''' Lets the user pick which of a client's current insurance products is being replaced. LoadData
''' must run first: it stores the client and fills the combo, and ProductID maps the selection back
''' to a product ID. Picking an entry after the first can show a panel that builds a document from a
''' template.
''' </summary>
Public Class ReplacesPolicy
    Private m_client As crmDBA.Client

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub LoadData(ByVal client As crmDBA.Client, ByVal productID As String)
        m_client = client

        ' With no current insurance the combo is disabled, which ProductID then reports as "None".
        Select Case m_client.GetCurrentInsurance.Length
            Case 0
                cboProduct.Enabled = False
            Case Is > 0
                Dim selectedItem As Integer = 0
                For Each item As crmDBA.ClientDataSet.ClientProductsRow In m_client.GetCurrentInsurance
                    Dim txt As String = item.Provider + ", " + item.Holder + ", " + item.Type + ", " + item.Basis
                    cboProduct.Items.Add(txt)
                    ' Keeps the position of the last matching row; if productID is set but nothing
                    ' matches, index 0 is selected.
                    If item.ID = productID Then selectedItem = cboProduct.Items.Count - 1
                Next
                If productID <> "" Then
                    cboProduct.SelectedIndex = selectedItem
                End If

        End Select

    End Sub
    Public ReadOnly Property ProductID() As String
        Get
            If IsNothing(m_client) Then Return ""
            ' The combo index is offset by one against GetCurrentInsurance: index 0 means None,
            ' and index 2 returns the ID of row 1.
            If cboProduct.SelectedIndex = 0 Or Not cboProduct.Enabled Then
                Return "None"
            ElseIf cboProduct.SelectedIndex = -1 Then
                Return "" 'is -1 in Insurance if user edits 'replace' section and doesn't change anything
            Else
                Dim existingPolicy As String
                Try
                    existingPolicy = m_client.GetCurrentInsurance(cboProduct.SelectedIndex - 1).ID
                Catch ex As System.Exception
                    ' An index beyond the available rows logs the error and returns an empty
                    ' string.
                    GlobalFunctions.LogError("Existing Policy not found", False, True)
                    existingPolicy = ""
                End Try
                Return existingPolicy
            End If

        End Get
    End Property

    Private Sub cboProduct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduct.SelectedIndexChanged
        Dim dt As String = GlobalApp.User.GetValue("DisconPlansTemplate", "")
        ' The template setting is kept in the button's Tag so the click handler can build the
        ' document from it.
        If dt <> "" And cboProduct.SelectedIndex > 0 Then
            PanelDiscontinued.Visible = True
            btnDisConPlans.Tag = dt
        Else
            PanelDiscontinued.Visible = False
        End If
    End Sub

    Private Sub btnDisConPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisConPlans.Click
        GlobalApp.CreateDocFromRef(CStr(btnDisConPlans.Tag))
    End Sub

End Class
