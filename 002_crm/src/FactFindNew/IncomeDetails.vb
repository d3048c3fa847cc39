' Shows and edits the income figures of one or two applicants, copying them between a client's
' data rows and two income panels. LoadData must run before the form loads, because the Load
' handler reads the client's joint flag. It caches the first row of each of two client tables.
' Applicant 1's basic income sits on the first row and the rest of that applicant's figures on the
' second. Applicant 2 uses the same layout with columns suffixed 2. Amounts are read as Double and
' written back as Integer when OK is pressed. The applicant 2 panel is read-only for a client that
' is not joint.
#Region " Imports "

Imports System
Imports System.Windows.Forms

Imports crmDBA

Imports crm.GlobalApp
#End Region

Namespace FactFindNew
Public Class IncomeDetails

#Region " Declarations "
    ''' <summary>
    ''' Backing field for ReadOnly. Its initial False matches the DefaultValue attribute, so a
    ''' designer leaves the property unserialized unless it is changed.
    ''' </summary>
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' Client supplied through LoadData. Its joint flag decides whether applicant 2 is editable,
    ''' and its DB tables supply the two rows below.
    ''' </summary>
    Private _objClientData As crmDBA.Client
    ''' <summary>
    ''' Row 0 of the Client table, which holds both applicants' basic incomes.
    ''' </summary>
    Private _objClient1DataRow As crmDBA.ClientDataSet.ClientRow
    ''' <summary>
    ''' Row 0 of the Client2 table, which holds every other income column for both applicants.
    ''' </summary>
    Private _objClient2DataRow As crmDBA.ClientDataSet.Client2Row
#End Region

#Region " Properties "

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Status As Boolean)
            mReadOnly = Status
            ' Applicant 2 is read-only when the form is read-only, when no client has been loaded
            ' yet, or when the client is not joint. For example, with ReadOnly False a joint
            ' client makes panel 2 editable, while a single client keeps it read-only.
            Me.IncomeOfApplicant1.ReadOnly = mReadOnly
            Me.IncomeOfApplicant2.ReadOnly = If(mReadOnly, True, If(_objClientData Is Nothing OrElse Not _objClientData.isJoint, True, False))
            ' Disabling OK prevents SaveData from running while the form is read-only.
            Me.btnOK.Enabled = Not mReadOnly
        End Set
    End Property

    Private Property ClientData() As crmDBA.Client
        Get
            Return _objClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            _objClientData = Value
            ' Only the first row of each table is used. An empty Client or Client2 table makes
            ' Rows(0) throw here, before either row is cached.
            Me.Client1DataRow = CType(_objClientData.DB.Client.Rows(0), ClientDataSet.ClientRow)
            Me.Client2DataRow = CType(_objClientData.DB.Client2.Rows(0), ClientDataSet.Client2Row)
        End Set
    End Property

    Private Property Client1DataRow() As ClientDataSet.ClientRow
        Get
            Return _objClient1DataRow
        End Get
        Set(ByVal Value As ClientDataSet.ClientRow)
            _objClient1DataRow = Value
        End Set
    End Property

    Private Property Client2DataRow() As ClientDataSet.Client2Row
        Get
            Return _objClient2DataRow
        End Get
        Set(ByVal Value As ClientDataSet.Client2Row)
            _objClient2DataRow = Value
        End Set
    End Property

#End Region

#Region " Form Event Handlers "
    Private Sub IncomeDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The proof-of-earnings notice is shown only when the version setting is exactly Lanvalor.
        Me.lblLanvalorMessage.Visible = If(User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor, True, False)
        ' Only ever switches applicant 2 to read-only. For a joint client it does not make the
        ' panel editable, so whatever the ReadOnly setter chose stays in force.
        If _objClientData.isJoint = False Then
            Me.IncomeOfApplicant2.ReadOnly = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Caches the client and its two rows through the ClientData setter, then fills both panels
    ''' field by field. A null column yields Nothing for a number field or an empty string for the
    ''' text field. A present value is converted with CDbl to suit the numeric controls.
    ''' </summary>
    Public Sub LoadData(ByRef pobjClientData As crmDBA.Client)

        ClientData = pobjClientData

        With Me.IncomeOfApplicant1

            ' Unlike the other applicant 1 figures, basic income comes from the Client row rather
            ' than the Client2 row.
            If Me.Client1DataRow.IsBasic_Income_1Null Then
                .numBasicSalary.Value = Nothing
            Else
                .numBasicSalary.Value = CDbl(Me.Client1DataRow.Basic_Income_1)
            End If

            If Me.Client2DataRow.IsIncome_GuaranteedNull Then
                .numGuaranteedAdditional.Value = Nothing
            Else
                .numGuaranteedAdditional.Value = CDbl(Me.Client2DataRow.Income_Guaranteed)
            End If

            If Me.Client2DataRow.IsIncome_RegularNull Then
                .numRegularAdditional.Value = Nothing
            Else
                .numRegularAdditional.Value = CDbl(Me.Client2DataRow.Income_Regular)
            End If

            If Me.Client2DataRow.IsseYearLastNetNull Then
                .numNetProfitLastYear.Value = Nothing
            Else
                .numNetProfitLastYear.Value = CDbl(Me.Client2DataRow.seYearLastNet)
            End If

            If Me.Client2DataRow.IsseYear2NetNull Then
                .numNetProfitPrevYear.Value = Nothing

            Else
                .numNetProfitPrevYear.Value = CDbl(Me.Client2DataRow.seYear2Net)
            End If

            If Me.Client2DataRow.IsseYear3NetNull Then
                .numNetProfitPrevPrevYear.Value = Nothing
            Else
                .numNetProfitPrevPrevYear.Value = CDbl(Me.Client2DataRow.seYear3Net)
            End If

            If Me.Client2DataRow.IsOther_IncomeNull Then
                .numAnyOtherIncome.Value = Nothing
            Else
                .numAnyOtherIncome.Value = CDbl(Me.Client2DataRow.Other_Income)
            End If

            If Me.Client2DataRow.IsTotalNetIncomePerMonthNull Then
                .numNetMonthlyTakeHomePay.Value = Nothing
            Else
                .numNetMonthlyTakeHomePay.Value = CDbl(Me.Client2DataRow.TotalNetIncomePerMonth)
            End If

            If Me.Client2DataRow.IsseYearsAccountsNull Then
                .numYearsOfAccounts.Value = Nothing
            Else
                .numYearsOfAccounts.Value = CDbl(Me.Client2DataRow.seYearsAccounts)
            End If

            If Me.Client2DataRow.IsSecondIncome1Null Then
                .numOtherEarnedIncome.Value = Nothing
            Else
                .numOtherEarnedIncome.Value = CDbl(Me.Client2DataRow.SecondIncome1)
            End If

            If Me.Client2DataRow.IsOther_IncomeFrom_1Null Then
                ' A null details column shows as empty text. SaveData later writes that empty text
                ' back rather than null.
                .txtOtherIncomeDetails.Text = String.Empty
            Else
                .txtOtherIncomeDetails.Text = (Me.Client2DataRow.Other_IncomeFrom_1)
            End If

        End With

        ' Same mapping for applicant 2, using the _2 columns. Two columns differ: basic income
        ' comes from Basic_Income_2 on the Client row, and other earned income from SecondIncome2.
        ' This panel is filled even when the client is not joint.
        With Me.IncomeOfApplicant2

            If Me.Client1DataRow.IsBasic_Income_2Null Then
                .numBasicSalary.Value = Nothing
            Else
                .numBasicSalary.Value = CDbl(Me.Client1DataRow.Basic_Income_2)
            End If

            If Me.Client2DataRow.IsIncome_Guaranteed_2Null Then
                .numGuaranteedAdditional.Value = Nothing
            Else
                .numGuaranteedAdditional.Value = CDbl(Me.Client2DataRow.Income_Guaranteed_2)
            End If

            If Me.Client2DataRow.IsIncome_Regular_2Null Then
                .numRegularAdditional.Value = Nothing
            Else
                .numRegularAdditional.Value = CDbl(Me.Client2DataRow.Income_Regular_2)
            End If

            If Me.Client2DataRow.IsseYearLastNet_2Null Then
                .numNetProfitLastYear.Value = Nothing
            Else
                .numNetProfitLastYear.Value = CDbl(Me.Client2DataRow.seYearLastNet_2)
            End If

            If Me.Client2DataRow.IsseYear2Net_2Null Then
                .numNetProfitPrevYear.Value = Nothing

            Else
                .numNetProfitPrevYear.Value = CDbl(Me.Client2DataRow.seYear2Net_2)
            End If

            If Me.Client2DataRow.IsseYear3Net_2Null Then
                .numNetProfitPrevPrevYear.Value = Nothing
            Else
                .numNetProfitPrevPrevYear.Value = CDbl(Me.Client2DataRow.seYear3Net_2)
            End If

            If Me.Client2DataRow.IsOther_Income_2Null Then
                .numAnyOtherIncome.Value = Nothing
            Else
                .numAnyOtherIncome.Value = CDbl(Me.Client2DataRow.Other_Income_2)
            End If

            If Me.Client2DataRow.IsTotalNetIncomePerMonth_2Null Then
                .numNetMonthlyTakeHomePay.Value = Nothing
            Else
                .numNetMonthlyTakeHomePay.Value = CDbl(Me.Client2DataRow.TotalNetIncomePerMonth_2)
            End If

            If Me.Client2DataRow.IsseYearsAccounts_2Null Then
                .numYearsOfAccounts.Value = Nothing
            Else
                .numYearsOfAccounts.Value = CDbl(Me.Client2DataRow.seYearsAccounts_2)
            End If

            If Me.Client2DataRow.IsSecondIncome2Null Then
                .numOtherEarnedIncome.Value = Nothing
            Else
                .numOtherEarnedIncome.Value = CDbl(Me.Client2DataRow.SecondIncome2)
            End If

            If Me.Client2DataRow.IsOther_IncomeFrom_2Null Then
                .txtOtherIncomeDetails.Text = String.Empty
            Else
                .txtOtherIncomeDetails.Text = (Me.Client2DataRow.Other_IncomeFrom_2)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes both panels back into the cached rows, mirroring LoadData. A field with no value sets
    ''' its column to null rather than 0. A value is converted with CInt, which rounds half to even:
    ''' 1234.5 stores 1234 and 1235.5 stores 1236. A value outside the Integer range raises an
    ''' OverflowException partway through, leaving earlier columns already changed. Only the
    ''' in-memory rows are modified here.
    ''' </summary>
    Private Sub SaveData()

        With Me.IncomeOfApplicant1

            If .numBasicSalary.HasValue Then
                ' Basic income goes to the Client row, and every other applicant 1 figure goes to
                ' the Client2 row.
                Me.Client1DataRow.Basic_Income_1 = CInt(.numBasicSalary.Value)
            Else
                Me.Client1DataRow.SetBasic_Income_1Null()
            End If

            If .numGuaranteedAdditional.HasValue Then
                Me.Client2DataRow.Income_Guaranteed = CInt(.numGuaranteedAdditional.Value)
            Else
                Me.Client2DataRow.SetIncome_GuaranteedNull()
            End If

            If .numRegularAdditional.HasValue Then
                Me.Client2DataRow.Income_Regular = CInt(.numRegularAdditional.Value)
            Else
                Me.Client2DataRow.SetIncome_RegularNull()
            End If

            If .numNetProfitLastYear.HasValue Then
                Me.Client2DataRow.seYearLastNet = CInt(.numNetProfitLastYear.Value)
            Else
                Me.Client2DataRow.SetseYearLastNetNull()
            End If

            If .numNetProfitPrevYear.HasValue Then
                Me.Client2DataRow.seYear2Net = CInt(.numNetProfitPrevYear.Value)
            Else
                Me.Client2DataRow.SetseYear2NetNull()
            End If

            If .numNetProfitPrevPrevYear.HasValue Then
                Me.Client2DataRow.seYear3Net = CInt(.numNetProfitPrevPrevYear.Value)
            Else
                Me.Client2DataRow.SetseYear3NetNull()
            End If

            If .numAnyOtherIncome.HasValue Then
                Me.Client2DataRow.Other_Income = CInt(.numAnyOtherIncome.Value)
            Else
                Me.Client2DataRow.SetOther_IncomeNull()
            End If

            If .numNetMonthlyTakeHomePay.HasValue Then
                Me.Client2DataRow.TotalNetIncomePerMonth = CInt(.numNetMonthlyTakeHomePay.Value)
            Else
                Me.Client2DataRow.SetTotalNetIncomePerMonthNull()
            End If

            If .numYearsOfAccounts.HasValue Then
                Me.Client2DataRow.seYearsAccounts = CInt(.numYearsOfAccounts.Value)
            Else
                Me.Client2DataRow.SetseYearsAccountsNull()
            End If

            If .numOtherEarnedIncome.HasValue Then
                Me.Client2DataRow.SecondIncome1 = CInt(.numOtherEarnedIncome.Value)
            Else
                Me.Client2DataRow.SetSecondIncome1Null()
            End If

            ' Text is always assigned, so a blank box stores an empty string, never null.
            Me.Client2DataRow.Other_IncomeFrom_1 = .txtOtherIncomeDetails.Text

            ' TotalIncomePA is written from the total annual income control, but LoadData never
            ' fills that control. The stored value is whatever the control holds at save time.
            If .numTotalAnnualIncome.HasValue Then
                Me.Client2DataRow.TotalIncomePA = CInt(.numTotalAnnualIncome.Value)
            Else
                Me.Client2DataRow.SetTotalIncomePANull()
            End If

        End With

        ' Applicant 2's columns are written even for a non-joint client, from whatever the
        ' read-only panel currently shows.
        With Me.IncomeOfApplicant2

            If .numBasicSalary.HasValue Then
                Me.Client1DataRow.Basic_Income_2 = CInt(.numBasicSalary.Value)
            Else
                Me.Client1DataRow.SetBasic_Income_2Null()
            End If

            If .numGuaranteedAdditional.HasValue Then
                Me.Client2DataRow.Income_Guaranteed_2 = CInt(.numGuaranteedAdditional.Value)
            Else
                Me.Client2DataRow.SetIncome_Guaranteed_2Null()
            End If

            If .numRegularAdditional.HasValue Then
                Me.Client2DataRow.Income_Regular_2 = CInt(.numRegularAdditional.Value)
            Else
                Me.Client2DataRow.SetIncome_Regular_2Null()
            End If

            If .numNetProfitLastYear.HasValue Then
                Me.Client2DataRow.seYearLastNet_2 = CInt(.numNetProfitLastYear.Value)
            Else
                Me.Client2DataRow.SetseYearLastNet_2Null()
            End If

            If .numNetProfitPrevYear.HasValue Then
                Me.Client2DataRow.seYear2Net_2 = CInt(.numNetProfitPrevYear.Value)
            Else
                Me.Client2DataRow.SetseYear2Net_2Null()
            End If

            If .numNetProfitPrevPrevYear.HasValue Then
                Me.Client2DataRow.seYear3Net_2 = CInt(.numNetProfitPrevPrevYear.Value)
            Else
                Me.Client2DataRow.SetseYear3Net_2Null()
            End If

            If .numAnyOtherIncome.HasValue Then
                Me.Client2DataRow.Other_Income_2 = CInt(.numAnyOtherIncome.Value)
            Else
                Me.Client2DataRow.SetOther_Income_2Null()
            End If

            If .numNetMonthlyTakeHomePay.HasValue Then
                Me.Client2DataRow.TotalNetIncomePerMonth_2 = CInt(.numNetMonthlyTakeHomePay.Value)
            Else
                Me.Client2DataRow.SetTotalNetIncomePerMonth_2Null()
            End If

            If .numYearsOfAccounts.HasValue Then
                Me.Client2DataRow.seYearsAccounts_2 = CInt(.numYearsOfAccounts.Value)
            Else
                Me.Client2DataRow.SetseYearsAccounts_2Null()
            End If

            If .numOtherEarnedIncome.HasValue Then
                Me.Client2DataRow.SecondIncome2 = CInt(.numOtherEarnedIncome.Value)
            Else
                Me.Client2DataRow.SetSecondIncome2Null()
            End If

            ' As for applicant 1, the details text is stored as typed, so an empty box stores an
            ' empty string.
            Me.Client2DataRow.Other_IncomeFrom_2 = .txtOtherIncomeDetails.Text

            ' TotalIncomePA_2 takes applicant 2's total annual income, which LoadData likewise
            ' does not fill.
            If .numTotalAnnualIncome.HasValue Then
                Me.Client2DataRow.TotalIncomePA_2 = CInt(.numTotalAnnualIncome.Value)
            Else
                Me.Client2DataRow.SetTotalIncomePA_2Null()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Only copies the panels into the rows. The button is disabled while ReadOnly is True, so no
    ''' save can happen then.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveData()
    End Sub
End Class
End Namespace
