Imports crmDBA.ClientDataSet
Public Class PropertyAddressForm

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Loads the embedded property details control from a mortgage details row; the shown code only
    ''' reads the row, so nothing is written back to it from this form.
    ''' </summary>
    Public Sub New(ByVal IsCopyAddressToPresentLinkVisible As Boolean, ByVal IsReadOnly As Boolean, ByRef MortDetailsRow As MortgageDetailsRow)
        ' Must run first, since InitializeComponent creates the controls set below.
        Me.New()
        MortPropertyDetails.CopyAddressToPresent.Visible = IsCopyAddressToPresentLinkVisible
        ' Read-only disables every field and the OK button, so OK cannot be chosen.
        MortPropertyDetails.Enabled = Not IsReadOnly
        OkButton.Enabled = Not IsReadOnly
        'set the address here
        If (Not MortDetailsRow.IsAddress_Line1Null()) Then MortPropertyDetails.pAddress.Line1.Text = MortDetailsRow.Address_Line1
        If (Not MortDetailsRow.IsAddress_Line2Null()) Then MortPropertyDetails.pAddress.Line2.Text = MortDetailsRow.Address_Line2
        If (Not MortDetailsRow.IsAddress_Line3Null()) Then MortPropertyDetails.pAddress.Line3.Text = MortDetailsRow.Address_Line3
        If (Not MortDetailsRow.IsAddress_Line4Null()) Then MortPropertyDetails.pAddress.Line4.Text = MortDetailsRow.Address_Line4
        ' The postcode is assigned through the address control's PostCode property rather than a
        ' text box.
        If (Not MortDetailsRow.IsAddress_PostCodeNull()) Then MortPropertyDetails.pAddress.PostCode = MortDetailsRow.Address_PostCode
        ' Year built and bedrooms go into the controls' numeric Value rather than text.
        If (Not MortDetailsRow.IsYearHouseBuiltNull()) Then MortPropertyDetails.YearBuilt.Value = MortDetailsRow.YearHouseBuilt
        If (Not MortDetailsRow.IsNumberOfBedroomsNull()) Then MortPropertyDetails.Bedrooms.Value = MortDetailsRow.NumberOfBedrooms
        If (Not MortDetailsRow.IsProperty_TypeNull()) Then MortPropertyDetails.PropType.Text = MortDetailsRow.Property_Type
    End Sub
    ''' <summary>
    ''' Exposes the embedded control itself, so callers read any edited values from it after the
    ''' form closes.
    ''' </summary>
    Public ReadOnly Property MortPropAddressControl() As crm.PropertyDetails
        Get
            Return MortPropertyDetails
        End Get
    End Property

End Class
