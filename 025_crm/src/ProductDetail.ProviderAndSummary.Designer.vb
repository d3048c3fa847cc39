Partial Class ProductDetail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Provider As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ReviewDate As crm.DateLookup
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtCaseRef As System.Windows.Forms.TextBox
    Friend WithEvents InsSum As crm.ProductSummary
    Friend WithEvents txtOffPanel As System.Windows.Forms.ComboBox
    Private WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents dteComplianceActionReq As crm.DateLookup
    Friend WithEvents TabInsuranceReplacement As System.Windows.Forms.TabPage
    Friend WithEvents InsReplacesPolicy As crm.ReplacesPolicy
    Friend WithEvents Notes1 As crm.Notes
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtIntroGrade As System.Windows.Forms.TextBox

End Class
