Imports Microsoft.VisualBasic.ControlChars
''' <summary>
''' Groups mortgage-related enums with shared converters between free-text labels and enum values.
''' Every string-to-enum converter lower-cases its input first, so matching ignores case, and any
''' text it does not recognise falls back to NotKnown (or Unknown for tenure) instead of throwing. A
''' Nothing argument does throw, because ToLower is called on it.
''' </summary>
Public Class MortgageTypes

    ''' <summary>
    ''' NotKnown is the first member, so it is the value 0 and the default of an unassigned
    ''' LoanPurpose.
    ''' </summary>
    Public Enum LoanPurpose
        NotKnown
        House_Move
        Remortgage
        First_Time_Buyer
        Buy_To_Let_Purchase
        Buy_To_Let_Remortgage
        Let_To_Buy
        LifeTime
        Right_To_Buy
        Further_Advance
        Second_Property
        Consolidation
    End Enum

    ''' <summary>
    ''' Matches only exact lower-cased phrases, e.g. "First Time Buyer" becomes "first time buyer"
    ''' and returns First_Time_Buyer. Surrounding spaces are not trimmed, so " remortgage" returns
    ''' NotKnown.
    ''' </summary>
    Public Shared Function LoanPurposeToEnum(ByVal LoanPurpose As String) As LoanPurpose
        Select Case LoanPurpose.ToLower
            Case "house move"
                Return MortgageTypes.LoanPurpose.House_Move
            Case "remortgage"
                Return MortgageTypes.LoanPurpose.Remortgage
            Case "first time buyer"
                Return MortgageTypes.LoanPurpose.First_Time_Buyer
            ' Both the long and the short label map to the purchase value, so plain "Buy To Let"
            ' never yields Buy_To_Let_Remortgage.
            Case "buy to let purchase", "buy to let"
                Return MortgageTypes.LoanPurpose.Buy_To_Let_Purchase
            Case "buy to let remortgage"
                Return MortgageTypes.LoanPurpose.Buy_To_Let_Remortgage
            Case "let to buy"
                Return MortgageTypes.LoanPurpose.Let_To_Buy
            Case "lifetime"
                Return MortgageTypes.LoanPurpose.LifeTime
            Case "right to buy"
                Return MortgageTypes.LoanPurpose.Right_To_Buy
            Case "further advance"
                Return MortgageTypes.LoanPurpose.Further_Advance
            ' The accepted label uses "2nd"; "second property" falls through to NotKnown.
            Case "2nd property"
                Return MortgageTypes.LoanPurpose.Second_Property
            Case "consolidation"
                Return MortgageTypes.LoanPurpose.Consolidation
            Case Else
                Return MortgageTypes.LoanPurpose.NotKnown
        End Select
    End Function

    ' -----------------------------------------------------------------------------
    ' REPAYMENT METHODS
    Public Enum RepaymentMethods
        NotKnown
        Repayment
        Interest_only
        Interest_only_plus_Investment
        Part_and_Part
    End Enum

    ''' <summary>
    ''' Builds display text by turning underscores into spaces, e.g. Part_and_Part becomes "Part and
    ''' Part". The investment member is special-cased so it reads with a "+" rather than "plus".
    ''' </summary>
    Public Shared Function RepaymentMethodToString(ByVal RepaymentMethod As RepaymentMethods) As String
        Select Case RepaymentMethod
            Case RepaymentMethods.Interest_only_plus_Investment
                Return "Interest only + Investment"
            Case Else
                Return RepaymentMethod.ToString.Replace("_", " ")
        End Select
    End Function


    ''' <summary>
    ''' Every string that RepaymentMethodToString returns lower-cases to one of these cases, so each
    ''' value round-trips. For example, "Interest only + Investment" comes back as
    ''' Interest_only_plus_Investment.
    ''' </summary>
    Public Shared Function RepaymentMethodToEnum(ByVal RepaymentMethod As String) As RepaymentMethods
        Select Case RepaymentMethod.ToLower
            Case "interest only + investment"
                Return MortgageTypes.RepaymentMethods.Interest_only_plus_Investment
            ' Matches the bare enum name, which is what RepaymentMethodToString gives for
            ' NotKnown.
            Case "notknown"
                Return MortgageTypes.RepaymentMethods.NotKnown
            Case "repayment"
                Return MortgageTypes.RepaymentMethods.Repayment
            Case "interest only"
                Return MortgageTypes.RepaymentMethods.Interest_only
            Case "part and part"
                Return MortgageTypes.RepaymentMethods.Part_and_Part

            Case Else
                Return MortgageTypes.RepaymentMethods.NotKnown
        End Select
    End Function

    ' -----------------------------------------------------------------------------
    ' PROPERTIES
    Public Enum PropertyTypes
        NotKnown
        House_Detached
        House_Semi_Detached
        House_Terraced
        Flat
        Bungalow
        Maisonette
    End Enum

    ''' <summary>
    ''' Accepts several spellings per type, e.g. "Semi", "semi detached" and "House Semi-Detached"
    ''' all give House_Semi_Detached. Every output of PropertyTypeToString is among these cases, so
    ''' values round-trip.
    ''' </summary>
    Public Shared Function PropertyTypeToEnum(ByVal PropertyType As String) As PropertyTypes
        Select Case PropertyType.ToLower
            Case "bungalow"
                Return MortgageTypes.PropertyTypes.Bungalow
            Case "flat"
                Return MortgageTypes.PropertyTypes.Flat
            Case "house detached", "detached house", "detached"
                Return MortgageTypes.PropertyTypes.House_Detached
            Case "house terraced", "terraced", "terrace", "terraced house"
                Return MortgageTypes.PropertyTypes.House_Terraced
            ' The hyphenated form is only accepted with the "house " prefix; "semi-detached" on
            ' its own returns NotKnown.
            Case "house semi-detached", "semi detached", "semi"
                Return MortgageTypes.PropertyTypes.House_Semi_Detached
            Case "maisonette"
                Return MortgageTypes.PropertyTypes.Maisonette
            Case "notknown"
                Return MortgageTypes.PropertyTypes.NotKnown
            Case Else
                Return PropertyTypes.NotKnown
        End Select
    End Function

    ''' <summary>
    ''' Replaces underscores with spaces, e.g. House_Terraced becomes "House Terraced".
    ''' Semi-detached is special-cased to keep its hyphen, matching the label PropertyTypeToEnum
    ''' expects.
    ''' </summary>
    Public Shared Function PropertyTypeToString(ByVal PropertyType As PropertyTypes) As String
        If PropertyType = PropertyTypes.House_Semi_Detached Then
            Return "House Semi-Detached"
        Else
            Return PropertyType.ToString.Replace("_", " ")
        End If
    End Function

    ''' <summary>
    ''' Unlike the other converters this one also trims, so " Leasehold " matches. The result is the
    ''' eTenure enum from the integration namespace, and unmatched text gives eTenure.Unknown.
    ''' </summary>
    Public Shared Function TenureToEnum(ByVal value As String) As GalnoRix.Intergration.eTenure
        Select Case value.ToLower.Trim
            Case "freehold" : Return GalnoRix.Intergration.eTenure.FreeHold
            Case "commonhold" : Return GalnoRix.Intergration.eTenure.Commonhold
            Case "feuhold" : Return GalnoRix.Intergration.eTenure.FullHold
            Case "leasehold" : Return GalnoRix.Intergration.eTenure.Leasehold
            Case "flying freehold" : Return GalnoRix.Intergration.eTenure.FlyingFreehold
            Case Else : Return GalnoRix.Intergration.eTenure.Unknown
        End Select

    End Function

End Class
