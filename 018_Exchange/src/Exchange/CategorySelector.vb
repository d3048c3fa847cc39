' A dialog that lists the categories for one product type and reports the chosen one back as an
' enum. The constructor fills the list from Category.GetProductCategoryList and sets the heading
' text. Load then selects the first entry, so ProductCategory always has an item to read. A
' double-click is routed to the OK button.
Option Strict On

Namespace Exchange
Public Class CategorySelector

    Private Sub ProductSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 always exists because every category list ends with Free Navigation.
        ListBoxCategories.SelectedIndex = 0
    End Sub
    Public ReadOnly Property ProductCategory() As ProductCategory
        Get

            ' Maps the display text back to the enum, for example "Key Person" to Key_Person.
            Return Product.ConvertStringToProductCategory(Me.ListBoxCategories.SelectedItem.ToString())

        End Get
    End Property


    Public Sub New(ByVal productType As ProductType)


        InitializeComponent()
        ListBoxCategories.Items.AddRange(Category.GetProductCategoryList(productType))

        Dim productName As String = String.Empty

        Select Case productType
            Case ProductType.Phi
                productName = Integration.Settings.CategorySelectorDescriptions.IncomeProtection
            Case ProductType.Ci_Wol
                productName = Integration.Settings.CategorySelectorDescriptions.WholeOfLife
            Case ProductType.CIC
                productName = Integration.Settings.CategorySelectorDescriptions.CriticalIllness
            Case ProductType.Term
                productName = Integration.Settings.CategorySelectorDescriptions.Life
            Case Else
                ' Types without a configured description fall back to the enum name with
                ' underscores shown as spaces.
                productName = productType.ToString.Replace("_", " ")
        End Select
        LbDescription.Text = String.Format(System.Globalization.CultureInfo.CurrentCulture, "Please select the {0} product you require", productName)

    End Sub

    Private Sub ListBoxCategories_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxCategories.MouseDoubleClick

        ' Sends a double-click down the same path as pressing OK.
        Me.ButtonOK.PerformClick()

    End Sub

End Class
End Namespace
