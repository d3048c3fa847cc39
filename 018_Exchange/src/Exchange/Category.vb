' Works out which product categories apply to a product type, both as enum values and as display
' strings with underscores shown as spaces. GetProductCategoryList resets the shared categoryNames
' list on every call. It then passes each value from GetProductCategories through AddCategoryName,
' which appends to that shared list, so the two methods only work together. The Term list also
' depends on the integration's critical illness flag. Free_Navigation is added after the
' type-specific entries, so it comes last.
Option Strict On
Imports Microsoft.VisualBasic

Namespace Exchange

<Serializable()> _
Class Category


    ''' <summary>
    ''' Holds results only while GetProductCategoryList runs, because Array.ForEach hands
    ''' AddCategoryName the element alone and it needs somewhere to write.
    ''' </summary>
    Private Shared categoryNames As List(Of String)

    Public Shared Function GetProductCategoryList(ByVal ProductType As ProductType) As String()

        ' A new list on each call, so names from an earlier product type never carry over into
        ' this result.
        categoryNames = New List(Of String)

        Array.ForEach(Of ProductCategory)(GetProductCategories(ProductType).ToArray, AddressOf AddCategoryName)
        Return categoryNames.ToArray()

    End Function

    Private Shared Sub AddCategoryName(ByVal Pst As ProductCategory)
        ' For example Life_Of_Another becomes "Life Of Another";
        ' Product.ConvertStringToProductCategory turns the spaces back into underscores to parse
        ' it.
        categoryNames.Add(Pst.ToString.Replace("_", " "))
    End Sub

    ''' <summary>
    ''' Returns a array of strings that contains all the possible product categories that relate to the selected Product Type.
    ''' </summary>
    Public Shared Function GetProductCategories(ByVal ProductType As ProductType) As List(Of ProductCategory)

        Dim list As New List(Of ProductCategory)

        With list
            Select Case ProductType
                Case ProductType.Phi

                    .Add(ProductCategory.Own_Life)
                    .Add(ProductCategory.Life_Of_Another)
                    .Add(ProductCategory.Key_Person)

                Case ProductType.Ci_Wol

                    .Add(ProductCategory.Critical_Illness)
                    .Add(ProductCategory.Whole_Of_Life)
                    .Add(ProductCategory.Critical_Illness_With_Whole_Of_Life)

                Case ProductType.Term

                    .Add(ProductCategory.Term_Assurance)
                    .Add(ProductCategory.Convertible_Term)
                    .Add(ProductCategory.Renewable_Term)
                    .Add(ProductCategory.Renewable_Convertible_Term)
                    .Add(ProductCategory.Family_Income_Benefit)
                    .Add(ProductCategory.Mortgage_Protection)

                    'The last two do not apply for a critical I'll calulation
                    If Not Integration.ClientInfo.InsuranceRequest.IsCriticalIllness Then
                        .Add(ProductCategory.Gifts_Inter_Vivos)
                        .Add(ProductCategory.Level_Decrement_Term)
                    End If

                ' CIC gets the same six term categories as Term, but never the two added under the
                ' critical illness check.
                Case ProductType.CIC

                    .Add(ProductCategory.Term_Assurance)
                    .Add(ProductCategory.Convertible_Term)
                    .Add(ProductCategory.Renewable_Term)
                    .Add(ProductCategory.Renewable_Convertible_Term)
                    .Add(ProductCategory.Family_Income_Benefit)
                    .Add(ProductCategory.Mortgage_Protection)

            End Select
        End With

        ' Added outside the Select, so even a type that matches no case, such as UNKnown, gets a
        ' one-entry list.
        list.Add(ProductCategory.Free_Navigation)

        Return list
    End Function


End Class

End Namespace
