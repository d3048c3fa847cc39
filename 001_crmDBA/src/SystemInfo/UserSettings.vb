' Reads and writes installation settings through a shared SystemData store, turning stored text
' into typed values. Each getter passes a key and a default to GetValue, so a missing setting
' yields that default, and each setter writes text back with SetValue. GetCDversion maps the
' stored edition number onto the editions it recognises. Every is* check calls GetCDversion again,
' so each answer reflects the store at the moment it is asked.
Option Strict On
Option Explicit On

Namespace SystemInfo

    Public Class UserSettings
        ''' <summary>
        ''' The store behind every member, set only by the constructor; all reads and writes go
        ''' through it.
        ''' </summary>
        Private m_sysData As SystemData

        ''' <summary>
        ''' The edition numbers stored under CDVERSION. GetCDversion never returns All or None: any
        ''' number it does not recognise, such as 0 or -1, becomes Standard.
        ''' </summary>
        Public Enum eCDversion
            All = -1
            None = 0
            Standard = 100
            SELNOVAN = 140
            Pink = 220
            Cobalt = 340
            Valbeno = 330
            Sesame = 370
            FenvaDor = 375
            BelrodorInternational = 380
            Lanvalor = 325
            ' Versions that only other parts name; GetCDversion returns neither, so a stored 326 or 327
            ' reads as Standard.
            Alranix_Ltd = 326
            FSC = 327
            ' More editions that only callers name, each its own value; GetCDversion returns none
            ' of them either, so their checks stay off. Independent360 carries the number in its
            ' name.
            CDIreland = 401
            eMBProduction = 402
            Jalmelio = 403
            JalbevikFullFF = 404
            CyviNexJALBEVIK = 405
            Ocean = 406
            Advantage = 407
            Zalreno = 408
            Lanberen = 409
            Intermediary = 410
            mortgageAdvice = 411
            eCD = 412
            Obbenor = 413
            MPS = 414
            C4_WEB = 415
            Light = 416
            SolteDex = 417
            _Drariro = 418
            Cheshire = 419
            CD_CUSTOM = 420
            RET = 421
            Generic = 422
            eCDDorroZa = 423
            GraceStaff = 424
            cdGold = 425
            cdBlack = 426
            cdAqua = 427
            cdBrown = 428
            cdBlue = 429
            OBSARIX = 430
            Ralbemex2003 = 431
            ValraVan_Ltd = 432
            Independent360 = 360
        End Enum


        Public Enum eFirmFSAtype
            DA = 0
            ARnetwork = 1
            AR = 2
        End Enum

        ''' <summary>
        ''' Always is returned only when 0 is stored explicitly, because the fallback path yields
        ''' one of the other two values.
        ''' </summary>
        Public Enum eFFsourcingOption
            Always = 0
            MortgageTabComplete = 1
            FullFactFindComplete = 2
        End Enum

        Public Const FSA_FIRM_TYPE As String = "FirmFSAtype"
        Public Const CDVERSION As String = "CDversion"
        Public Const FACTFINDSOURCINGOPTION As String = "FactFindSourcingOption"

        Public Sub New(ByVal data As SystemData)
            m_sysData = data
        End Sub

        Public ReadOnly Property MultpleFactFindEnabled() As Boolean
            Get
                ' The default "True" makes a missing setting count as enabled. Any other text,
                ' even "true", disables it, because the comparison is case-sensitive.
                MultpleFactFindEnabled = (m_sysData.GetValue("MultiFactFind", "True") = "True")
            End Get
        End Property

        Public Property ReconcileGrossAmount() As Boolean
            Get
                ' The default is empty, so a missing setting reads as False. The setter stores
                ' Boolean.ToString, "True" or "False", which this comparison reads back unchanged.
                Return (m_sysData.GetValue("ReconcileGrossAmount", "") = "True")
            End Get
            Set(value As Boolean)
                m_sysData.SetValue("ReconcileGrossAmount", value.ToString())
            End Set
        End Property

        Public Function GetCDversion() As eCDversion
            ' The default is Standard's number as text, so with nothing stored this gives 100. If
            ' the stored text is not numeric, CInt throws before any check below runs.
            Dim storedVersion As Integer = CInt(m_sysData.GetValue(CDVERSION, CStr(eCDversion.Standard)))

            If storedVersion = eCDversion.Standard Then
                Return eCDversion.Standard
            ElseIf storedVersion = eCDversion.SELNOVAN Then
                Return eCDversion.SELNOVAN
            ElseIf storedVersion = eCDversion.Cobalt Then
                Return eCDversion.Cobalt
            ElseIf storedVersion = eCDversion.Valbeno Then
                Return eCDversion.Valbeno
            ElseIf storedVersion = eCDversion.Pink OrElse storedVersion = 221 Then
                Return eCDversion.Pink
            ElseIf storedVersion = eCDversion.Sesame OrElse storedVersion = 371 Then
                Return eCDversion.Sesame
            ElseIf storedVersion = eCDversion.FenvaDor Then
                Return eCDversion.FenvaDor
            ElseIf storedVersion = eCDversion.BelrodorInternational Then
                Return eCDversion.BelrodorInternational
            ElseIf storedVersion = eCDversion.Lanvalor Then
                Return eCDversion.Lanvalor
            Else
                Return eCDversion.Standard
            End If

        End Function

        Public Function isFenvaDor() As Boolean
            Return (GetCDversion() = eCDversion.FenvaDor)
        End Function

        Public Function isCobalt() As Boolean
            Return (GetCDversion() = eCDversion.Cobalt)
        End Function

        Public Function isLanvalor() As Boolean
            Return (GetCDversion() = eCDversion.Lanvalor)
        End Function

        Public Function isBelrodorInternational() As Boolean
            Return (GetCDversion() = eCDversion.BelrodorInternational)
        End Function

        Public Function isSELNOVAN() As Boolean
            Return (GetCDversion() = eCDversion.SELNOVAN)
        End Function

        Public Function isValbeno() As Boolean
            Return (GetCDversion() = eCDversion.Valbeno)
        End Function

        Public Function isPink() As Boolean
            Return (GetCDversion() = eCDversion.Pink)
        End Function

        Public Function isSesame() As Boolean
            Return (GetCDversion() = eCDversion.Sesame)
        End Function

        Public Function isStandard() As Boolean
            Return (GetCDversion() = eCDversion.Standard)
        End Function

        Public Function isTelbeRel() As Boolean
            ' This is true only when the edition resolves to Sesame (370 or 371) and the current
            ' user's firm has the UID compared below. A user with no firm gives Nothing, and so
            ' False.
            If isSesame() = True Then
                Dim data = m_sysData.GetFirmForUserRef(m_sysData.CurrentUserRef)
                If data IsNot Nothing AndAlso data.UID = "8CC40B2A72C61B4FA0D" Then
                    Return True
                End If
            End If
            Return False
        End Function

        Public Function GetFirmFSAtype() As eFirmFSAtype
            ' The default "0" gives DA, and any number other than 1 or 2 also falls to DA.
            ' Non-numeric text makes CInt throw.
            Select Case CInt(m_sysData.GetValue(FSA_FIRM_TYPE, "0"))
                Case 1
                    Return eFirmFSAtype.ARnetwork
                Case 2
                    Return eFirmFSAtype.AR
                Case Else
                    Return eFirmFSAtype.DA
            End Select
        End Function

        Public Property FactFindMortgageSourcingAvailable() As eFFsourcingOption
            Get
                ' An explicitly stored option wins. It is the number the setter wrote, so "2"
                ' converts to FullFactFindComplete.
                If m_sysData.GetValue(FACTFINDSOURCINGOPTION, "") <> "" Then
                    Return CType(m_sysData.GetValue(FACTFINDSOURCINGOPTION, ""), eFFsourcingOption)
                Else
                    ' With no option stored, the older FactFindMustBeCompleted flag decides.
                    ' "True" gives FullFactFindComplete; anything else, including a missing value,
                    ' gives MortgageTabComplete.
                    If m_sysData.GetValue("FactFindMustBeCompleted", "") = "True" Then
                        Return eFFsourcingOption.FullFactFindComplete
                    Else
                        Return eFFsourcingOption.MortgageTabComplete
                    End If
                End If
            End Get
            Set(value As eFFsourcingOption)
                ' CStr on the enum writes its number, for example "1" for MortgageTabComplete,
                ' which is the form the getter converts back.
                m_sysData.SetValue(FACTFINDSOURCINGOPTION, CStr(value))
            End Set
        End Property

    End Class

End Namespace
