' Life insurance section of the client fact-find, built as a user control. Two yes/no handlers
' show or hide the term panel and the critical illness panel, and each then calls ShowTermCIFacts.
' That method shows the shared additional-facts panel only while both panels are visible. LoadData
' sets whether the quote button is shown for the given client.
#Region "Imports "
Imports crmDBA
Imports GalnoRix.Intergration
#End Region
Public Class InsuranceLife
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Mortgage amount handed to the term calculator dialog; it starts at zero.
    ''' </summary>
    Dim m_MortgageAmount As Long = 0

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

    Private Sub OptionYesNo1_ValueChanged(ByVal value As Boolean)
        If value Then
            PanelTerm.Visible = True
        Else
            PanelTerm.Visible = False
        End If
        ' Called after the panel change because ShowTermCIFacts reads the panels' current Visible
        ' state.
        ShowTermCIFacts() 'if CI and term are both require only show additional facts
    End Sub

    Private Sub ShowTermCIFacts()
        ' Example: term answered yes and CI answered no leaves PanelCI hidden, so the facts panel
        ' hides.
        If PanelTerm.Visible And PanelCI.Visible Then
            PanelTermCIfacts.Visible = True
        Else
            PanelTermCIfacts.Visible = False
        End If
    End Sub

    Private Sub btnTermCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '#############################
        '# NOT USED !!! #
        '#############################
        Dim dlg As New TermCalc
        dlg.SetMortgageAmount(m_MortgageAmount)
        If dlg.ShowDialog() = DialogResult.OK Then
            txtTermCover.Text = dlg.txtTotal.Text
        End If
        dlg = Nothing
        Exit Sub
    End Sub

    Private Sub optCI_ValueChanged(ByVal value As Boolean)
        If value Then
            PanelCI.Visible = True
        Else
            PanelCI.Visible = False
        End If
        ShowTermCIFacts() 'if CI and term are both require only show additional facts
    End Sub

    Public Sub LoadData(ByVal MyClientData As crmDBA.Client)
        With Me
            ' The integration controller decides, per client, whether the MBox quote control is
            ' shown.
            Me.ButtonQuote.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.MBox, MyClientData)
        End With
    End Sub

    Public Sub SaveData()
        Exit Sub
    End Sub

    Public Function isComplete() As Boolean

    End Function

    Private Sub btnTermCalc_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTermCalc.Click

    End Sub

    Private Sub InsuranceLife_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
