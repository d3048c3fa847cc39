' Exports a client's first row as one tilde-separated record and delivers it by serializing a
' small XML message into a folder read from the registry. CreateExportFile builds the record,
' wraps it in the file, fileMessage and fileMessageMessage_content classes, and saves it as
' client.xml under the path from GetInstallPath. Those three classes exist only to shape the XML:
' a root holding message elements, each with unqualified child elements and a text content node.
Imports System.Xml.Serialization
Imports crmDBA

Public Class CCD

    ''' <summary>
    ''' Field separator; every field, the last included, is followed by it, so the record ends with
    ''' a tilde.
    ''' </summary>
    Private Const Sp As String = "~"

    Public Sub CreateExportFile(ByRef cd As Client, ByVal usr As UserData.UsersRow)

        ' An empty registry value means no inbox folder is configured, so nothing is written.
        If GetInstallPath() = "" Then
            DataAccess.MsgBox("CCD not installed", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If

        Dim mCon As fileMessageMessage_content
        Dim fFile As file
        Dim mMsg As fileMessage

        Dim s As String = String.Empty
        Dim r As crmDBA.ClientDataSet.ClientRow = cd.DB.Client(0)

        s = s & "Individual" & Sp
        s = s & r.Title_1 & Sp
        ' Blank fields hold fixed positions in the record, and the trailing comments name the
        ' column each blank stands for. Removing one would shift every later column.
        s = s & Sp 'Surname_2
        s = s & r.FirstName_1 & Sp
        s = s & r.Surname_1 & Sp
        s = s & r.Salutation & Sp
        s = s & Sp 'Salutation AutoDate
        s = s & r.Email_1 & Sp
        s = s & r.Home_Tel_No_1 & Sp
        s = s & r.Work_Tel_No_1 & Sp
        s = s & r.Mobile_Tel_No_1 & Sp
        s = s & Sp 'Company
        s = s & Sp 'Job Title
        s = s & Sp 'Address 1.
        s = s & Sp 'Address 1. PostCode
        ' Right keeps the last eight characters of the reference; a shorter reference is used
        ' whole.
        s = s & Right(cd.ClientRef, 8) & Sp
        s = s & r.Source & Sp
        s = s & Sp 'Group
        s = s & Sp 'FSA Reg No
        s = s & Sp 'FSA Bank A/c
        s = s & Sp 'StrengthOfAdvice
        s = s & Sp 'ARSLPar1
        s = s & Sp 'ARSLPar2
        s = s & Sp 'ARSLPar3
        s = s & r.PresentAddress_Line1_1 & Sp
        s = s & r.PresentAddress_Line2_1 & Sp
        s = s & r.PresentAddress_Line3_1 & Sp
        s = s & r.PresentAddress_Line4_1 & Sp
        s = s & r.PresentAddress_PostCode_1 & Sp
        s = s & Sp 'Resi. Autodat
        s = s & r.PresentAddress_Line1_2 & Sp
        s = s & r.PresentAddress_Line2_2 & Sp
        s = s & r.PresentAddress_Line3_2 & Sp
        s = s & r.PresentAddress_Line4_2 & Sp
        s = s & r.PresentAddress_PostCode_2 & Sp
        s = s & "Client" & Sp
        s = s & Sp 'Status
        ' A null date of birth still emits its separator, so later columns stay aligned.
        If r.IsDOB_1Null Then
            s = s & Sp
        Else
            s = s & r.DOB_1 & Sp
        End If
        s = s & r.Sex_1 & Sp
        s = s & r.MaritalStatus_1 & Sp
        s = s & Sp 'Business Type
        s = s & r.Smoker_1 & Sp
        s = s & Sp 'Target Cat
        s = s & r.Occupation_1 & Sp
        s = s & Sp 'Spouse
        s = s & Sp 'Children
        s = s & Sp 'Spouse Dob
        s = s & r.National_InsuranceNo_1 & Sp

        fFile = New file
        ' An upper bound of 1 gives two slots; only the first is filled.
        ReDim fFile.Items(1)

        mMsg = New fileMessage
        mMsg.message_sender = "The Key"
        mMsg.message_version = "1"
        ' Date and time use the current culture's short formats.
        mMsg.message_date = Now.ToShortDateString
        mMsg.message_time = Now.ToShortTimeString
        mMsg.message_type = "Client_Records"
        mMsg.message_destination = "data\in\cli_in.txt"
        mMsg.file_overwrite = "no"
        ReDim mMsg.message_content(1)

        mCon = New fileMessageMessage_content()
        mCon.Value = s
        mMsg.message_content(0) = mCon

        fFile.Items(0) = mMsg

        ' The file name is appended directly to the install path, so that path must end with a
        ' separator for client.xml to land inside the folder.
        DataAccess.SaveClass(Of file)(GetInstallPath() & "client.xml", fFile)

        DataAccess.MsgBox("Client details sent", MsgBoxStyle.Information, "The Key")

    End Sub

    Public Function GetInstallPath() As String
        ' Reads the InBox value under a per-user registry key and returns an empty string when it
        ' is absent.
        GetInstallPath = DataAccess.RegValue(Microsoft.Win32.RegistryHive.CurrentUser, "Software\EnvoyAware\QuayLink", "InBox", "")
    End Function

End Class

<XmlRoot(Namespace:="", IsNullable:=False)> _
Public Class file
    ''' <summary>
    ''' Each entry serializes as an unqualified "message" element directly under the root.
    ''' </summary>
    <XmlElement("message", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Items() As fileMessage
End Class

Public Class fileMessage
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public message_sender As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public message_destination As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public message_type As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public message_date As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public message_time As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public message_version As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public file_overwrite As String

    <System.Xml.Serialization.XmlElementAttribute("message_content", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public message_content() As fileMessageMessage_content
End Class

Public Class fileMessageMessage_content
    ''' <summary>
    ''' Serialized as an xml:space attribute; it is left Nothing here, so XmlSerializer omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Qualified, Namespace:="http://www.w3.org/XML/1998/namespace")> _
    Public space As String

    ''' <summary>
    ''' The record text becomes the element's text content.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Value As String

End Class
