' Decides which product type and category to send to the Exchange for the current client.
' GetSelectedProduct calls GetProduct first, which maps the integration type to a ProductType and
' throws PostDataException if there is no client data or the type is unknown. GetCategory then
' reads the client's category, checks it against Category.GetProductCategories for that type, and
' falls back to the CategorySelector dialog when the value is missing, unparseable or not allowed.
' Both steps write into the shared _SelectedProduct, so the type must be set before the category
' step uses it.
Imports GalnoRix.Intergration


Namespace Exchange

<Serializable()> _
Public Structure SelectedProduct

    Private _Type As ProductType
    Private _Category As ProductCategory

    Public Property Type() As ProductType
        Get
            Return _Type
        End Get
        Set(ByVal Value As ProductType)
            _Type = Value
        End Set
    End Property

    Public Property Category() As ProductCategory
        Get
            Return _Category
        End Get
        Set(ByVal Value As ProductCategory)
            _Category = Value
        End Set
    End Property

    ''' <summary>
    ''' An overload taking SelectedProduct that compares both fields; it sits beside the inherited
    ''' Object.Equals.
    ''' </summary>
    Public Function Equals(ByVal value As SelectedProduct) As Boolean

        Return Me.Category = value.Category AndAlso Me.Type = value.Type

    End Function

    Public Shared Operator =(ByVal product1 As SelectedProduct, ByVal product2 As SelectedProduct) As Boolean
        ' The non-short-circuit And gives the same result here as AndAlso, since both sides are
        ' plain comparisons.
        Return product1.Category = product2.Category And product1.Type = product2.Type
    End Operator

    Public Shared Operator <>(ByVal product1 As SelectedProduct, ByVal product2 As SelectedProduct) As Boolean
        ' The exact negation of =, so the two operators never disagree.
        Return product1.Category <> product2.Category OrElse product1.Type <> product2.Type
    End Operator

End Structure

Public NotInheritable Class Product

    Private _Clientinfo As GalnoRix.Intergration.ClientInformation
    Private _SelectedProduct As SelectedProduct

    ''' <summary>
    ''' Turns a valid exchange string into a ProductCategory Enum Value.
    ''' </summary>
    Public Shared Function ConvertStringToProductCategory(ByVal productCategory As String) As ProductCategory

        ' Trims the text and turns spaces into underscores, so " Own Life " becomes "Own_Life"
        ' before parsing.
        Return _ConvertStringToProductCategory(productCategory.ToString.Trim.Replace(" ", "_"))

    End Function

    Private Shared Function _ConvertStringToProductCategory(ByVal productCategory As String) As ProductCategory

        Try

            ' On failure, parsing is retried with each underscore-separated piece proper-cased and
            ' joined. A second failure lets the Enum.Parse exception reach the caller.
            Return CType([Enum].Parse(GetType(ProductCategory), productCategory), ProductCategory)

        Catch ex As Exception

            ' Example: "OWN_LIFE" splits into OWN and LIFE, which are proper-cased and rejoined as
            ' "Own_Life".
            Dim str As String = String.Empty
            For Each s As String In productCategory.Split("_"c)

                If str.Length > 0 Then str &= "_"
                str &= StrConv(s, VbStrConv.ProperCase)

            Next

            Return CType([Enum].Parse(GetType(ProductCategory), str), ProductCategory)
        End Try

    End Function

    ''' <summary>
    ''' The client info may be Nothing at this point; GetProduct checks for it before any use.
    ''' </summary>
    Public Sub New(ByVal clientinfo As GalnoRix.Intergration.ClientInformation)
        Me._Clientinfo = clientinfo
    End Sub

    ''' <summary>
    ''' Gets the selected  </summary>
    Public Function GetSelectedProduct(ByRef selectedProduct As SelectedProduct) As Boolean

        ' GetProduct returns True or throws, so the empty Else branch is never reached in
        ' practice.
        If GetProduct() Then
            If Me.GetCategory Then
                ' The structure is copied out through ByRef only on success; when the method
                ' returns False, the caller's value stays as it was.
                selectedProduct = Me._SelectedProduct
                Return True
            Else
                Return False
            End If
        Else
        End If

    End Function

    Private Function GetProduct() As Boolean

        If Me._Clientinfo Is Nothing Then
            Throw New PostDataException("The client data object is nothing. This is required when selecting the Exchange product.")
        End If

        ' Must be set before GetCategory, which both validates against this type and lists
        ' categories for it.
        Me._SelectedProduct.Type = GetProductFromIntegration(Me._Clientinfo.IntegrationType)

        If Me._SelectedProduct.Type = ProductType.UNKnown Then
            Throw New PostDataException("The Exchange integration is not set up for the product type." & Me._Clientinfo.IntegrationType.ToString)
        End If

        Return True

    End Function

    Private Function GetCategory() As Boolean

        ' A category made only of whitespace counts as missing and sends the user straight to the
        ' list.
        If Not Me._Clientinfo.Category Is Nothing AndAlso Not String.IsNullOrEmpty(Me._Clientinfo.Category.Trim) Then
            Return ConvertClientInfoFromCategoryToExchangeCategory()
        Else
            Return SelectCategoryFromList()
        End If

    End Function

    Private Function SelectCategoryFromList() As Boolean

        Using selectorForm As New CategorySelector(Me._SelectedProduct.Type)

            ' Cancelling makes GetSelectedProduct return False after writing a trace line, rather
            ' than throwing.
            If selectorForm.ShowDialog <> DialogResult.OK Then
                Integration.AddTraceLog("00 Product selection form cancelled by user.")
                Return False
            End If

            ' Read before the Using block disposes the form.
            Me._SelectedProduct.Category = selectorForm.ProductCategory

            Return True
        End Using
    End Function

    Private Function ConvertClientInfoFromCategoryToExchangeCategory() As Boolean

        Dim prodCat As ProductCategory

        Try
            ' A name that does not parse is caught here and turned into a prompt instead of an
            ' error.
            prodCat = Product.ConvertStringToProductCategory(Me._Clientinfo.Category.Trim)
        Catch ex As Exception


            ''The category being returnd does not exist in the Exchange. This situation is possible 
            ''if the Exchange product list has changed but Conductor is still using the older product vales.
            Return SelectCategoryFromList(String.Format(System.Globalization.CultureInfo.CurrentCulture, "The Category value '{0}' does not exist for the Exchange.", Me._Clientinfo.Category.Trim))

        End Try

        'Find if the category returned is in the list of relavent Categories
        If Exchange.Category.GetProductCategories(Me._SelectedProduct.Type).Contains(prodCat) Then
            ' Only categories listed for the current type are accepted without asking the user.
            Me._SelectedProduct.Category = prodCat
            Return True
        Else
            'The Category Selected is different to that selcted for previous calulation Or technical their is a new current category
            Return SelectCategoryFromList(String.Format("The Category Supplied({0}) is not valid in the Exchange with this Product Type({1}).", Me._Clientinfo.Category, Me._SelectedProduct.Type.ToString.Replace("_", " ")))
        End If


    End Function

    ''' <summary>
    ''' On Yes the user picks from the list; on No a PostDataException carrying the message is
    ''' thrown, so refusing ends in an exception rather than False.
    ''' </summary>
    Private Function SelectCategoryFromList(ByVal message As String) As Boolean

        If MessageBox.Show(String.Format(System.Globalization.CultureInfo.CurrentCulture, "{0}{1}Would you like to select a valid Category ?", message, Environment.NewLine), "Invalid Category", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Return SelectCategoryFromList()
        Else
            Throw New PostDataException(message)
        End If

    End Function

    ''' <summary>
    ''' Only four integration types map across; any other gives UNKnown, which GetProduct turns into
    ''' a PostDataException.
    ''' </summary>
    Public Shared Function GetProductFromIntegration(ByVal integrationProductType As eIntegrationType) As ProductType

        Select Case integrationProductType
            Case eIntegrationType.Phi
                Return ProductType.Phi
            Case eIntegrationType.Ci_Wol
                Return ProductType.Ci_Wol
            Case eIntegrationType.Term
                Return ProductType.Term
            Case eIntegrationType.CIC
                Return ProductType.CIC
            Case Else
                Return ProductType.UNKnown
        End Select

    End Function

End Class

End Namespace
