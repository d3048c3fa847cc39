Imports System.Xml

''' <summary>
''' One applicant in a quote request, under the element and field names of the request XML.
''' </summary>
Public NotInheritable Class customer
    Public title As String
    Public forenames As String
    Public surname As String
    Public sex As String
    ''' <summary>
    ''' yyyy-MM-dd, empty when the birth date is not known.
    ''' </summary>
    Public date_of_birth As String
    ''' <summary>
    ''' "Y" or "N".
    ''' </summary>
    Public smoker As String
    Public email_address As String
    Public home_telephone As String
    Public mobile_telephone As String
    Public work_telephone As String
    Public occupation As String

    Public Sub New(ByVal Client As Intergration.Client)
        title = Client.Title
        forenames = Client.Forenames
        surname = Client.Surname
        sex = Client.Sex
        date_of_birth = If(Client.Date_of_birth = Date.MinValue, String.Empty, Client.Date_of_birth.ToString("yyyy-MM-dd"))
        smoker = If(Client.IsSmoker, "Y", "N")
        email_address = Client.EmailAddress
        home_telephone = Client.HomeTel
        mobile_telephone = Client.MobileTel
        work_telephone = Client.WorkTel
        occupation = Client.OccupationCode
    End Sub
End Class

''' <summary>
''' The address of the property to be insured: the mortgaged property.
''' </summary>
Public NotInheritable Class addressType
    Public line1 As String
    Public line2 As String
    Public line3 As String
    Public line4 As String
    Public postcode As String

    Public Sub New(ByVal ClientInfo As Intergration.ClientInformation)
        With ClientInfo.Mortgage.PropertyAddress
            line1 = .Line1
            line2 = .Line2
            line3 = .Line3
            line4 = .Line4
            postcode = .PostCode
        End With
    End Sub
End Class

Partial Public NotInheritable Class quoteLanvalor
    ''' <summary>
    ''' The request as XML: the reference, the joint flag, both customers and the address.
    ''' </summary>
    Friend Function GetXML() As String
        Dim sb As New Text.StringBuilder
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.Indent = True, .OmitXmlDeclaration = True})
            w.WriteStartElement("quote")
            w.WriteElementString("quote_reference", quote_reference)
            w.WriteElementString("joint_application", joint_application)
            For Each c As customer In customer
                WriteFields(w, "customer", c)
            Next
            WriteFields(w, "address", address)
            w.WriteEndElement()
        End Using
        Intergration.LogWriter.WriteLog(5, "Quote XML created OK", sb.ToString)
        Return sb.ToString
    End Function

    ''' <summary>
    ''' One element holding an element per public field, in declaration order.
    ''' </summary>
    Private Shared Sub WriteFields(ByVal w As XmlWriter, ByVal Name As String, ByVal Item As Object)
        w.WriteStartElement(Name)
        For Each f As Reflection.FieldInfo In Item.GetType.GetFields()
            w.WriteElementString(f.Name, If(CStr(f.GetValue(Item)), String.Empty))
        Next
        w.WriteEndElement()
    End Sub
End Class
