' Decides, when constructed, whether the current request meets the exchange's rules. It reads the
' shared Integration.ClientInfo and PostData.SelectedProduct, stores the result in IsValid and
' returns the first failure message through the caller's ByRef lasterror. The checks run in a
' fixed order: the income-protection joint-holder rule, then the client count and per-client
' checks (age, sex, salary and term), then the sum assured. The first check that fails stops the
' rest. A check writes lasterror only when it fails, so a valid request leaves the caller's string
' unchanged.
Imports System.Text
Imports Intergration = GalnoRix.Intergration

Namespace Exchange
Public NotInheritable Class Validator

  ''' <summary>
  ''' Set only by the constructor, so it reflects the request as it stood when the object was built.
  ''' </summary>
  Private _isvalid As Boolean
  Public ReadOnly Property IsValid() As Boolean
    Get

      Return _isvalid
    End Get
  End Property


  ''' <summary>
  ''' The ElseIf chain means only the first failing check writes lasterror; later checks are not
  ''' run.
  ''' </summary>
  Public Sub New(ByRef lasterror As String)
	'the Exchange doesn't allow the use of a joint holder
	'A joint life product is fine but the holders must be selected as single lives
	If isIncomeProtectionandJointHolder(lasterror) Then
        _isvalid = False
    ElseIf Not isClientsCollectionValid(lasterror) Then
      _isvalid = False
    ElseIf Not isSumAssuredValid(lasterror) Then
      _isvalid = False
    Else


      _isvalid = True
    End If

  End Sub


  ''' <summary>
  ''' Unlike the other checks, True here means failure. This happens only for GenericIP with a joint
  ''' holder; otherwise the function returns without a value, which gives the default False.
  ''' </summary>
  Private Shared Function isIncomeProtectionandJointHolder(ByRef lasterror As String) As Boolean
    If Integration.ClientInfo.IntegrationType = Intergration.eIntegrationType.GenericIP AndAlso _
    Integration.ClientInfo.InsuranceRequest.Holder = Intergration.eClientInfoHolderInfo.joint Then

      lasterror = "In The Exchange 'Income Protection' is a single life product only.  Please retry using only one applicant."
	  Return True

    End If
  End Function

  Private Shared Function isClientsCollectionValid(ByRef lasterror As String) As Boolean
    ' Only one or two clients are accepted. For example, an empty collection gives "0 is not a
    ' valid number of clients."
    If Integration.ClientInfo.Clients.Count <= 0 OrElse Integration.ClientInfo.Clients.Count >= 3 Then
      lasterror = Integration.ClientInfo.Clients.Count.ToString & " is not a valid number of clients."
      Return False
    Else

      ' Clients are checked in collection order, and the first client that fails any check ends
      ' the loop, so later clients are not examined.
      For Each client As Intergration.Client In Integration.ClientInfo.Clients
        If Not isClientAgeValid(client, lasterror) Then
          Return False
        End If

        If Not isClientSexValid(client, lasterror) Then
          Return False
        End If

        ' The selected product is the same for every client, so this salary rule applies to all
        ' clients or to none.
        Dim product As SelectedProduct = PostData.SelectedProduct
        If product.Category = ProductCategory.Family_Income_Benefit Then
          If Not isClientSalaryValid(client.Salary, lasterror) Then
            Return False
          End If
        End If


        ' The term check runs only for GenLifeProtection or CriticalIllness, and it uses the
        ' shared request term, so the same term is tested against each client's age.
        If Integration.ClientInfo.IntegrationType = Intergration.eIntegrationType.GenLifeProtection _
        Or Integration.ClientInfo.IntegrationType = Intergration.eIntegrationType.CriticalIllness Then

          If Not isClientTermValid(client, lasterror) Then
            Return False
          End If

        End If
      Next

    End If

    Return True

  End Function
  
  ' allows for leap years
  Private Shared Function GetNextBirthdayAge(ByVal Birthday As Date) As Integer
    Dim Today As Date = System.DateTime.Today
    ' Days since birth are divided by 365.25 and rounded up. For example, 10,000 days gives 27.38,
    ' so 28. A birth date of today gives 0.
    Return CInt(Math.Ceiling(Today.Subtract(Birthday).Days / 365.25))
  End Function


  ''' <summary>
  ''' Passes when the term is at least 1 and the term plus age at next birthday is at most 100. For
  ''' example, age 28 with term 30 gives 58 and passes, while age 75 with term 30 gives 105 and
  ''' fails.
  ''' </summary>
  Private Shared Function isClientTermValid(ByVal client As Intergration.Client, ByRef lasterror As String) As Boolean
    Dim nextbirthdayage As Integer


    'below code will change the actual age to next birthday age using GetNextBirthdayAge function
    nextbirthdayage = GetNextBirthdayAge(client.Date_of_birth)

    Dim insurancerequest = Integration.ClientInfo.InsuranceRequest

    If insurancerequest.Term < 1 Or insurancerequest.Term + nextbirthdayage > 100 Then
      ' When both conditions fail, the term-below-1 message takes priority.
      If insurancerequest.Term < 1 Then
        lasterror = insurancerequest.Term.ToString & " is not a valid term. " _
        & "The term must be greater than 0."
      Else
        lasterror = insurancerequest.Term.ToString & " is not a valid term. " _
          & "The Clients age plus term exceeds the maximum allowed value of 100 years."
      End If

      Return False
    End If

    Return True
  End Function

  Private Shared Function isClientAgeValid(ByVal client As Intergration.Client, ByRef lasterror As String) As Boolean
    Dim nextbirthdayage As Integer

    'below code will change the actual age to next birthday age using GetNextBirthdayAge function
    nextbirthdayage = GetNextBirthdayAge(client.Date_of_birth)


    ' The accepted age range depends on the integration type: 16 to 65 inclusive for GenericIP,
    ' and 16 to 87 inclusive otherwise. For example, age 66 is rejected only for GenericIP.
    If Integration.ClientInfo.IntegrationType = Intergration.eIntegrationType.GenericIP Then
      If nextbirthdayage < 16 OrElse nextbirthdayage > 65 Then
        lasterror = client.Date_of_birth.ToShortDateString & " is not a valid date of birth. " _
          & "The clients age at their next birthday must be between 16 and 65 for Income Protection products."

        Return False
      End If
    Else
      If nextbirthdayage < 16 OrElse nextbirthdayage > 87 Then
        lasterror = client.Date_of_birth.ToShortDateString & " is not a valid date of birth. " _
          & "The clients age at their next birthday must be between 16 and 86."

        Return False
      End If

    End If


    Return True
  End Function

  Private Shared Function isClientSalaryValid(ByVal salary As Decimal, ByRef lasterror As String) As Boolean
    ' A zero salary passes as not supplied. Otherwise the inclusive range applies: 999 fails,
    ' 1,000 and 500,000 pass, and 500,001 fails.
    If salary <> 0 AndAlso (salary < 1000 OrElse salary > 500000) Then
      lasterror = "£" & salary.ToString & " is not a valid salary. The salary must be between £1,000 and £500,000. "

      Return False
    End If


    Return True
  End Function


  Private Shared Function isClientSexValid(ByVal client As Intergration.Client, ByRef lasterror As String) As Boolean
    ' The message is built only when Sex is null or empty. Forenames are skipped when empty,
    ' giving for example "the sex of Client Mr Smith is required."
    Dim messagebuilder As New StringBuilder()
    If String.IsNullOrEmpty(client.Sex) Then
      messagebuilder.Append("the sex of Client ")
      messagebuilder.Append(client.Title).Append(" ")
      If Not String.IsNullOrEmpty(client.Forenames) Then
        messagebuilder.Append(client.Forenames).Append(" ")
      End If
      messagebuilder.Append(client.Surname).Append(" is required.")

      lasterror = messagebuilder.ToString
      Return False
    End If

    Return True
  End Function


  ''' <summary>
  ''' Only GenLifeProtection and CriticalIllness are checked; every other integration type passes.
  ''' </summary>
  Private Shared Function isSumAssuredValid(ByRef lasterror As String) As Boolean
	 'never passes a null sum assured
	 If Integration.ClientInfo.IntegrationType = Intergration.eIntegrationType.GenLifeProtection Then

		' For life protection, a zero benefit amount fails before any critical-illness rule is
		' tested.
		If Integration.ClientInfo.InsuranceRequest.BenefitAmount = 0 Then

		  lasterror = "A Sum Assured amount is required by The Exchange."
		  Return False


		  'if life protection/term products with critical illness product
		ElseIf Integration.ClientInfo.InsuranceRequest.isCriticalIllness Then

		  'The Exchange enforces range between 1,000-10,000,000
		  If Integration.ClientInfo.InsuranceRequest.BenefitAmount < 1000 Or Integration.ClientInfo.InsuranceRequest.BenefitAmount > 10000000 Then
			 ' The culture's currency symbol is placed before each bound in the message.
			 lasterror = String.Format("The Sum Assured amount must be between {0}1,000 and {0}10,000,000 for The Exchange", My.Application.Culture.NumberFormat.CurrencySymbol)
			 Return False
		  End If

		  'The Exchange enforces range between 1,000-5,000,000
		  If Integration.ClientInfo.InsuranceRequest.CISumassured = 0 Then
			 lasterror = String.Format("Please complete the Critical Illness Sum Assured Amount", My.Application.Culture.NumberFormat.CurrencySymbol)
			 Return False
		  End If

		  If Integration.ClientInfo.InsuranceRequest.CISumassured < 1000 Or Integration.ClientInfo.InsuranceRequest.CISumassured > 5000000 Then
			 lasterror = String.Format("The CI Sum Assured amount must be between {0}1,000 and {0}5,000,000 for The Exchange", My.Application.Culture.NumberFormat.CurrencySymbol)
			 Return False
		  End If


		End If

		If Integration.ClientInfo.InsuranceRequest.isCriticalIllness AndAlso Integration.ClientInfo.InsuranceRequest.CISumassured = 0 Then
		  lasterror = "The CI Sum Assured amount is required by The Exhchange for Life Protection/Term Products with Critical Illness"
		  Return False
		End If
	 ElseIf Integration.ClientInfo.IntegrationType = Intergration.eIntegrationType.CriticalIllness Then
		' A zero CI amount is reported as missing, not as out of range, because this check comes
		' before the range test.
		If Integration.ClientInfo.InsuranceRequest.CISumassured = 0 Then
		  lasterror = "The CI Sum Assured amount is required by The Exchange for Critical Illness products "
		  Return False
		End If

		' enforce range beteen 1000-5000,000 for mortgage protection
		If Integration.ClientInfo.InsuranceRequest.CISumassured < 1000 Or Integration.ClientInfo.InsuranceRequest.CISumassured > 5000000 Then
		  lasterror = String.Format("The CI Sum Assured amount must be between {0}1,000 and {0}5,000,000 for The Exchange", My.Application.Culture.NumberFormat.CurrencySymbol)
			 Return False
		  End If
	 End If

    ' Reached only when no rule for the integration type has failed.
    Return True
  End Function

End Class

End Namespace
