Imports System.IO
Imports System.Reflection
Imports System.Xml.Serialization
Imports GalnoRix.Intergration

Public Class RequestTests

    ''' <summary>
    ''' The request and the returned data go to plug-ins and diagnostics as XML files
    ''' (SerializeBase) and come back whole.
    ''' </summary>
    <Fact>
    Public Sub RequestAndReturnedDataSurviveTheirXmlFiles()
        Dim Request As New ClientInformation
        Request.IntegrationType = eIntegrationType.HomeInsurance
        Request.mode = Mode.Quotation
        Request.Clients.Add(New Client With {.Surname = "Smith", .Date_of_birth = #1/2/1970#})
        Request.InsuranceRequest.Holder = eClientInfoHolderInfo.jointly
        Request.Mortgage.CoverPeriodTerm = New MonthsYears(18, 20)
        Dim File1 = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".xml")
        Request.SaveToXMLfile(File1)

        Dim Back = New ClientInformation().LoadFromXMLfile(Of ClientInformation)(File1)
        Assert.Equal("Smith", Back.Clients(0).Surname)
        Assert.Equal(eIntegrationType.Home, Back.IntegrationType)
        Assert.Equal(eClientInfoHolderInfo.Joint, Back.InsuranceRequest.Holder)
        Assert.Equal(21, Back.Mortgage.SumCoverPeriodTermToYears)

        Dim Returned As New IntergrationReturnedData
        Returned.Documents.Add(New Document("quote.pdf", "Quote"))
        Returned.InsuranceQuotes.Add(New InsuranceQuote With {.Provider = "P", .PremiumFrequency = eInsuranceQuotePremiumFrequency.Yearly})
        Dim File2 = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".xml")
        Returned.SaveToXMLfile(File2)

        Dim ReturnedBack = New IntergrationReturnedData().LoadFromXMLfile(Of IntergrationReturnedData)(File2)
        Assert.Equal("quote.pdf", ReturnedBack.Documents(0).LocalFileLocation)
        Assert.Equal(eInsuranceQuotePremiumFrequency.Annually, ReturnedBack.InsuranceQuotes(0).PremiumFrequency)
    End Sub

    ''' <summary>
    ''' Names are stored: the setup lists under "INTL:" &amp; ToString, a product's payment frequency
    ''' by its first letter, the smoker message by the holder's name. Every other name of a value
    ''' gives that value's own name in ToString: the first one that XML does not ignore.
    ''' </summary>
    <Fact>
    Public Sub EachValueHasOneNameInToString()
        For Each EnumType In GetType(ClientInformation).Assembly.GetTypes().Where(Function(t) t.IsEnum)
            Dim Fields = EnumType.GetFields(BindingFlags.Public Or BindingFlags.Static)
            For Each Field In Fields
                Dim Value = Field.GetValue(Nothing)
                Dim OwnName = Fields.First(Function(f) f.GetValue(Nothing).Equals(Value) AndAlso
                                               Not f.IsDefined(GetType(XmlIgnoreAttribute), False)).Name
                Assert.Equal(EnumType.Name & "." & OwnName, EnumType.Name & "." & Value.ToString())
            Next
        Next
        Assert.Equal("A", eInsuranceQuotePremiumFrequency.Yearly.ToString.Substring(0, 1))
        Assert.Equal("first", eClientInfoHolderInfo.app1.ToString.ToLower)
    End Sub

End Class
