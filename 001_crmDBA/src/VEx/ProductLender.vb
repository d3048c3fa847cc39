' Enumerations for lender instructions: fax and phone types, an instruction insert status and a
' sent state. Fax, phone and insert-status types carry serialization attributes so they can be
' serialized and mapped to anonymous XML schema types.
Namespace VEx
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
    Public Enum FaxType

        '''<remarks/>
        Work

        '''<remarks/>
        Home

        '''<remarks/>
        Other
    End Enum

    ''' <summary>
    ''' NEWINSTR is the only status; XML serialization writes enum values by member name.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
    Public Enum InsertInstructionStatusCode

        '''<remarks/>
        NEWINSTR
    End Enum

    ''' <summary>
    ''' Has no serialization attributes, unlike its neighbours; Unsent is the zero default.
    ''' </summary>
    Public Enum InstructionSentState
        Unsent
        Sent
    End Enum

    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
    Public Enum PhoneType

        '''<remarks/>
        Home

        '''<remarks/>
        Work

        '''<remarks/>
        Mobile

        '''<remarks/>
        Other
    End Enum

End Namespace
