' Runs a postcode lookup through a finder engine chosen by provider, with settings read from the
' SystemData given to the constructor. Find picks or keeps the engine in PAFengine, then returns
' the engine's Boolean result for the postcode.
Imports crmDBA

Public Class LookupAddress
    Public Enum Provider
        None
        QAS
        AFD_Postcode_Everywhere
        ' The names the address control uses.
        nil = None
        DarwinLookup = QAS
        AFD = AFD_Postcode_Everywhere
    End Enum

    Private m_sysData As SystemData

    Public PAFengine As IPostCodeFinder
    Public Function Find(ByVal selectedProvider As Provider, ByVal street As String, ByVal postCode As String) As Boolean

        ' Any provider other than these two leaves PAFengine as it is, so an engine assigned
        ' earlier is reused. If none was assigned, Find returns False.
        Select Case selectedProvider
            Case crmLinks.LookupAddress.Provider.AFD_Postcode_Everywhere
                PAFengine = New frmAFDLookup
                PAFengine.ServerName = m_sysData.GetValue("PAF_AFD_ServerName", "")

            Case crmLinks.LookupAddress.Provider.None
                DataAccess.MsgBox("Invalid PAF engine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "The Key")
                Exit Function

        End Select


        If PAFengine Is Nothing Then Exit Function
        Find = PAFengine.LookupPostCode(postCode)
    End Function

    Public Sub New(ByVal sysData As SystemData)
        m_sysData = sysData
    End Sub
End Class
