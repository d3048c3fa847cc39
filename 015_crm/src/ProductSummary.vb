' Manages a product summary panel's country-advice controls and application-date field. The public
' flag is stored first and then applied through a private setter, which can always hide the
' country controls but shows them only while that flag is True. On load, user settings and the
' hosting form decide whether to ask for them to be shown. For the Lanvalor CD version, client
' data decides whether the application date is editable.
Partial Public Class ProductSummary

    Private _CountryAdviseGivenInVisible As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property CountryAdviseGivenInVisible As Boolean
        Get
            Return _CountryAdviseGivenInVisible
        End Get
        Set(value As Boolean)
            _CountryAdviseGivenInVisible = value
            ' The field is assigned before this call, so a True value passes the setter's guard
            ' and the controls update at once.
            SetCountryAdviseGivenInVisible = value
        End Set
    End Property

    Private Property SetCountryAdviseGivenInVisible As Boolean
        Get
            Return ComboBoxCountyAdviseGivenIn.Visible
        End Get
        Set(value As Boolean)
            ' Hiding always applies, but showing is refused while the public flag is False; for
            ' example, with the flag False, Load's True request leaves the controls unchanged.
            If Not _CountryAdviseGivenInVisible AndAlso value Then
                Return
            End If
            ComboBoxCountyAdviseGivenIn.Visible = value
            LabelCountyAdviseGivenIn.Visible = value
            ComboBoxCountyAdviseGivenIn.Enabled = value
            LabelCountyAdviseGivenIn.Enabled = value
        End Set
    End Property

    Private Sub ProductSummary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If GlobalApp.User Is Nothing Then
            Return
        End If
        If GlobalApp.User.UserSettings().isSesame() Then
            ' For Sesame users, showing is requested only when the hosting form is not a
            ' ProductBasic.
            Dim parentForm As crm.Forms.ProductBasic = TryCast(sender.ParentForm, crm.Forms.ProductBasic)

            If parentForm Is Nothing Then
                SetCountryAdviseGivenInVisible = True
            Else
                SetCountryAdviseGivenInVisible = False
            End If
        Else
            SetCountryAdviseGivenInVisible = False
        End If

        If GlobalApp.User.UserSettings().GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            Dim CanEdit As Boolean = GlobalApp.ClientData.FactFindCompleted
            Dim ClientPosition As String = Nothing

            ' Null columns leave the value Nothing, which matches none of the strings below, so
            ' the date stays disabled.
            If Not GlobalApp.ClientData.DB.Client2(0).IsInitialClientPositionNull Then
                ClientPosition = GlobalApp.ClientData.DB.Client2(0).InitialClientPosition
            End If
            Dim PropertyStatus As String = Nothing
            If Not GlobalApp.ClientData.DB.Client2(0).IsInitialPropertyStatusNull Then
                PropertyStatus = GlobalApp.ClientData.DB.Client2(0).InitialPropertyStatus
            End If
            ' AndAlso binds tighter than OrElse, so only the three purchase positions also need
            ' property status "found"; matching ignores case.
            If CanEdit AndAlso ((String.Compare(ClientPosition, "First Time Buyer", True) = 0 _
                                OrElse String.Compare(ClientPosition, "Homemover", True) = 0 _
                                OrElse String.Compare(ClientPosition, "BTL - purchase", True) = 0) _
                                AndAlso String.Compare(PropertyStatus, "found", True) = 0 _
                                OrElse String.Compare(ClientPosition, "Remortgage", True) = 0 _
                                OrElse String.Compare(ClientPosition, "BTL - remortgage", True) = 0 _
                                OrElse String.Compare(ClientPosition, "Protection Only", True) = 0) Then
                Label41.Enabled = True
                AppDate.Enabled = True
            Else
                Label41.Enabled = False
                AppDate.Enabled = False
            End If
        End If
    End Sub
End Class
