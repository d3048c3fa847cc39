' Offers a two-way radio-button choice between lump sum and annual income, and exposes that choice
' as a text Value that is read from and written back to the buttons.
Namespace FactFindNew.Insurance.Sesame
Partial Public Class CoverType

    Private Const RETURN_LUMP_SUM As String = "Lump Sum"
    Private Const RETURN_ANNUAL_INCOME As String = "Annual Income"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property Value As String
        Get
            ' Stays empty when neither button is checked; if both are, annual income wins because
            ' it is tested last.
            Dim SelectedString As String = String.Empty

            If rbtLumpSum.Checked Then
                SelectedString = RETURN_LUMP_SUM
            End If

            If rbtAnnualIncome.Checked Then
                SelectedString = RETURN_ANNUAL_INCOME
            End If

            Return SelectedString

        End Get
        Set(newValue As String)

            ' Any string other than the two constants leaves both buttons unchecked.
            Me.rbtLumpSum.Checked = (newValue = RETURN_LUMP_SUM)
            Me.rbtAnnualIncome.Checked = (newValue = RETURN_ANNUAL_INCOME)

        End Set
    End Property

End Class

End Namespace
