Imports GalnoRix.Intergration

Public Class CardDetailsForm
    ''' <summary>
    ''' Stays Nothing if the constructor throws, because it is only assigned at the end of the Try.
    ''' ValidateData then fails on it, and that failure is caught and reported as a validation
    ''' error.
    ''' </summary>
    Private _ClientInfo As ClientInformation
    ''' <summary>
    ''' Holds the outcome of the payment attempt. The caller reads it through QuoteInformation after
    ''' the form closes.
    ''' </summary>
    Private _QuoteInformation As New IntergrationReturnedData
    ''' <summary>
    ''' Shared error slot, written by the constructor, by ValidateData and by the payment click
    ''' handler.
    ''' </summary>
    Private _lastErr As String

    Public ReadOnly Property LastErr() As String
        Get
            Return _lastErr
        End Get
    End Property
    Public ReadOnly Property QuoteInformation() As IntergrationReturnedData
        Get
            Return _QuoteInformation
        End Get
    End Property
    ''' <summary>
    ''' Fills the date lists first, so the stored card values below have entries to match. Any
    ''' exception is kept in LastErr instead of escaping the constructor.
    ''' </summary>
    Public Sub New(ByVal ClientInfo As ClientInformation)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        
        Try
            'Expiry Date Month
            For mth = 1 To 12
                ComboBoxExpMonth.Items.Add(mth.ToString("00"))
                ComboBoxStartMonth.Items.Add(mth.ToString("00"))
            Next
            ' Start years run from ten years back through the current year, giving eleven entries.
            ' The "00" format does not shorten a four-digit year.
            Dim tenYearsAgo As DateTime = Now.AddYears(-10)
            Dim maxYear As Integer = Now.Year
            For yr = tenYearsAgo.Year To maxYear
                ComboBoxStartYear.Items.Add(yr.ToString("00"))
            Next
            tenYearsAgo = Now.AddYears(-10)
            Dim tenYearsAhead As DateTime = Now.AddYears(+10)
            ' Expiry years span ten years either side of the current year, giving twenty-one
            ' four-digit entries.
            For yr = tenYearsAgo.Year To tenYearsAhead.Year
                ComboBoxExpYear.Items.Add(yr.ToString("00"))
            Next
            With ClientInfo
                TextBoxDesc1.Text = .Advisor.FirstName & " " & .Advisor.LastName
                ToolStripStatusLabel1.Text &= "Advisor " & .Advisor.FirstName & " " & .Advisor.LastName & " |"
                With .CardPayment
                    ' FindStringExact returns -1 when nothing matches, which leaves the combo
                    ' unselected. A two-digit stored year such as 27 formats to "27" and matches
                    ' none of the four-digit entries.
                    ComboBoxExpYear.SelectedIndex = ComboBoxExpYear.FindStringExact(.ExpiryDateYear.ToString("00"))
                    ComboBoxExpMonth.SelectedIndex = ComboBoxExpMonth.FindStringExact(.ExpiryDateMonth.ToString("00"))
                    ComboBoxStartYear.SelectedIndex = ComboBoxStartYear.FindStringExact(Now.Year.ToString("00"))
                    ComboBoxStartMonth.SelectedIndex = ComboBoxStartMonth.FindStringExact(Now.Month.ToString("00"))
                    TextBoxAddressline1.Text = .AddressLine1
                    ' The merchant list only ever holds this one entry, so index 0 selects it.
                    cboMerchant.Items.Add(.Merchant)
                    cboMerchant.SelectedIndex = 0
                    TextBoxdesc2.Text = .ProductCaseRef
                    TextBoxCardHolder.Text = .CardHolder
                    TextBoxCardNumber.Text = .CardNumber
                    TextBoxIssue.Text = .issueNumber
                    TextBoxPostCode.Text = .PostCode
                    TextBoxSecurityCode.Text = .SecurityCode
                    TextBoxTotalValue.Text = .Amount

                    ComboBoxStartMonth.SelectedIndex = ComboBoxStartMonth.FindStringExact(.StartDateMonth)
                    ComboBoxStartYear.SelectedIndex = ComboBoxStartYear.FindStringExact(.StartDateYear)

                    ToolStripStatusLabel2.Text &= "Card Payment |"

                    ToolStripStatusLabel3.Text &= "ProductRef " & .ProductCaseRef & " |"
                End With
            End With
            _ClientInfo = ClientInfo
        Catch ex As Exception
            _lastErr = ex.Message
        End Try
    End Sub
    Private Function ValidateData() As Boolean
        Try
            With _ClientInfo
                With .CardPayment
                    .AddressLine1 = TextBoxAddressline1.Text
                    .issueNumber = TextBoxIssue.Text
                    ' Empty or non-numeric text makes CDec throw here, before the required-field
                    ' checks run. The catch then returns the conversion message instead.
                    .Amount = CDec(TextBoxTotalValue.Text)


                    ' Checks run in this order, and only the first failing field is reported.
                    If TextBoxAddressline1.Text = "" Then
                        _lastErr = "Addressline1 is required"
                        Return False
                    End If
                    If TextBoxCardHolder.Text = "" Then
                        _lastErr = "CardHolder is required"
                        Return False
                    End If
                    If TextBoxCardNumber.Text = "" Then
                        _lastErr = "CardNumber is required"
                        Return False
                    End If
                    If TextBoxPostCode.Text = "" Then
                        _lastErr = "PostCode is required"
                        Return False
                    End If
                    If TextBoxSecurityCode.Text = "" Then
                        _lastErr = "SecurityCode is required"
                        Return False
                    End If
                    If TextBoxTotalValue.Text = "" Then
                        _lastErr = "TotalValue is required"
                        Return False
                    End If

                    If ComboBoxExpMonth.Text = "" Then
                        _lastErr = "ExpMonth is required"
                        Return False
                    End If

                    If ComboBoxExpYear.Text = "" Then
                        _lastErr = "ExpYear is required"
                        Return False
                    End If

                    ' The length counts every character, including the decimal point. For example,
                    ' "9999.9" passes, while "1234.56" (7 characters) is rejected.
                    If TextBoxTotalValue.Text.Length > 6 Then
                        _lastErr = "TotalValue is too large"
                        Return False
                    End If

                End With
            End With
            Return True
        Catch ex As Exception
            _lastErr = ex.Message
            Return False
        End Try
    End Function

    Private Sub ButtonMakePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMakePayment.Click

        If Not ValidateData() Then
            MsgBox(_lastErr)
            Return
        End If

        ' TestMode picks which base address from settings the request string is appended to.
        Dim sandBox As Boolean = _ClientInfo.TestMode
        Dim WhichSite As String
        Dim expiryDate As String

        If sandBox Then
            WhichSite = My.Settings.GatewayTestSite
        Else
            WhichSite = My.Settings.GatewaySite
        End If
        Try
            ' Builds expiry as YYMM. For example, year "2027" gives "27", and with month "03" the
            ' result is "2703". A year text shorter than four characters throws, and the catch
            ' below reports it.
            expiryDate = ComboBoxExpYear.Text.Substring(2, 2) & ComboBoxExpMonth.Text

            ' Each field is a dash, a two-letter key and a value, with fields joined by "&".
            ' Spaces are stripped from the card number.
            WhichSite &= "-mc" & cboMerchant.Text & "&-trB2&-cd" & TextBoxCardNumber.Text.Replace(" ", "") & "&"
            ' Sends the amount in minor units: "12.50" becomes 12.5 * 100 = 1250, sent as "1250".
            WhichSite &= "-ed" & expiryDate & "&-am" & CInt(CDbl(TextBoxTotalValue.Text) * 100).ToString & "&"
            ' Each doubled quote inside the literal emits one quote character, so the description
            ' values are sent wrapped in quotes.
            WhichSite &= "-cu826&-cc826&-ds1""" & TextBoxDesc1.Text & """&"
            WhichSite &= "-ds2""" & TextBoxdesc2.Text & """&"
            WhichSite &= "-rfSOLRIVAN0001&-&-et32&-hn""" & _ClientInfo.CardPayment.HouseNumber & """&"
            WhichSite &= "-zp""" & TextBoxPostCode.Text & """&-sc" & TextBoxSecurityCode.Text & "&-x"

            ' The reply is a dash-separated string that is read field by field with getValue.
            Dim miService As New uk.co.mbl.thekey.MI
            Dim reponse As String
            reponse = miService.GetRepsonse(WhichSite, "")
            Dim rcCode As String = getValue(reponse, "rc")
            ' Only these codes count as accepted. Any other code goes to the failure branch,
            ' including "" when no rc field is present.
            Select Case rcCode
                Case "00", "08", "11", "Y1", "Y3" 'funds have been taken
                    'Payment accepted
                    _QuoteInformation.CreditCardPayment.PaymentSuccess = True
                    _QuoteInformation.CreditCardPayment.AuthorisationResponse = getValue(reponse, "ms")
                    _QuoteInformation.CreditCardPayment.TotalValue = _ClientInfo.CardPayment.Amount
                    MsgBox("Success" & vbCrLf & _QuoteInformation.CreditCardPayment.AuthorisationResponse)
                    ' The form closes only on success. After a failure it stays open so the
                    ' details can be changed and resent.
                    Me.Close()
                Case Else
                    _QuoteInformation.CreditCardPayment.PaymentSuccess = False
                    _QuoteInformation.CreditCardPayment.FailureReason = getValue(reponse, "ms")
                    _QuoteInformation.CreditCardPayment.AuthorisationResponse = "none"
                    _QuoteInformation.CreditCardPayment.TotalValue = "0"
                    MsgBox("Failed" & vbCrLf & _QuoteInformation.CreditCardPayment.FailureReason)
            End Select
        Catch ex As Exception
            ' Errors while building or sending the request leave QuoteInformation as it was.
            _lastErr = ex.Message
            MsgBox(_lastErr)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the reply on "-" and returns the first segment that starts with the key, minus the
    ''' first two characters and any trailing spaces. For "-rc00 -msOK", the key "rc" gives "00". A
    ''' segment that is only the key is skipped, so the result is "". A value that itself contains
    ''' "-" is cut at that dash.
    ''' </summary>
    Private Function getValue(ByVal reponse As String, ByVal SearchForValue As String) As String
        Dim r As String() = reponse.Split("-")

        For Each v As String In r
            If v.Length > 2 AndAlso v.StartsWith(SearchForValue) = True Then
                Return v.Substring(2).TrimEnd
            End If
        Next
        Return ""
    End Function

End Class
