Imports System.Windows.Forms

Namespace FactFindNew.Insurance.Sesame

    Partial Public Class InsuranceNeedsController

#Region " Fields "

        ''' <summary>
        ''' Backing fields for the properties the setter below fills. The five cover controls come
        ''' from the screen's LifeTerm, CriticalIllness, IncomeProtection, PPI and BuildingsContents
        ''' controls.
        ''' </summary>
        Private _objLifeTermControl As LifeTerm
        Private _objCriticalIllnessControl As CriticalIllness
        Private _objIncomeProtectionControl As IncomeProtection
        Private _objPPIControl As PPI
        Private _objBuildingsContentsControl As BuildingsContents

        ''' <summary>
        ''' Tab pages taken from the screen's Sesame tabs, plus the buildings and contents labels.
        ''' </summary>
        Private _objPHITabPage As TabPage
        Private _objASUTabPage As TabPage
        Private _objLifeTabPage As TabPage
        Private _objCICTabPage As TabPage
        Private _objBCTabPage As TabPage
        Private _objBuildingsLabel As Label
        Private _objContentsLabel As Label

        ''' <summary>
        ''' Eight OptMore answers: good health and smoker, for critical illness and for life, each
        ''' for applicants 1 and 2.
        ''' </summary>
        Private _objCIGoodHealth1OptionMoreControl As OptMore
        Private _objCIGoodHealth2OptionMoreControl As OptMore
        Private _objCISmoker1OptionMoreControl As OptMore
        Private _objCISmoker2OptionMoreControl As OptMore
        Private _objLifeGoodHealth1OptionMoreControl As OptMore
        Private _objLifeGoodHealth2OptionMoreControl As OptMore
        Private _objLifeSmoker1OptionMoreControl As OptMore
        Private _objLifeSmoker2OptionMoreControl As OptMore

        ''' <summary>
        ''' Nine quote buttons: two each for life term, PPI, income protection and critical illness,
        ''' and one for buildings and contents.
        ''' </summary>
        Private _ButtonLifeTermQuote1 As Button
        Private _ButtonLifeTermQuote2 As Button
        Private _ButtonPPIQuote1 As Button
        Private _ButtonPPIQuote2 As Button
        Private _ButtonIncomeProtectionQuote1 As Button
        Private _ButtonIncomeProtectionQuote2 As Button
        Private _ButtonCriticalIllnessQuote1 As Button
        Private _ButtonCriticalIllnessQuote2 As Button
        Private _ButtonBuildingsContentsQuote As Button

#End Region

        ''' <summary>
        ''' After the base wiring, this variant takes its own cover controls and pages from the
        ''' screen. Their setters attach the change and quote handlers.
        ''' </summary>
        Protected Overrides Property InsuranceNeedsControl() As InsuranceNeeds
            Get
                ' The getter returns what the base stored, so this class and the base see the same
                ' screen.
                Return MyBase.InsuranceNeedsControl
            End Get
            Set(ByVal Value As InsuranceNeeds)
                ' The base setter runs first, so the assignments after it win over any value the
                ' base setter gave the same properties. For example, BuildingsContentsControl ends
                ' up as Value.BuildingsContents.
                MyBase.InsuranceNeedsControl = Value
                Me.LifeTermControl = Value.LifeTerm
                Me.CriticalIllnessControl = Value.CriticalIllness
                Me.IncomeProtectionControl = Value.IncomeProtection
                Me.PPIControl = Value.PPI
                Me.BuildingsContentsControl = Value.BuildingsContents
                Me.PHITabPage = Value.TabPHISesame
                Me.ASUTabPage = Value.TabASUSesame
                Me.LifeTabPage = Value.TabLifeSesame
                Me.CICTabPage = Value.TabCICSesame
                Me.BCTabPage = Value.TabBCSesame
                Me.BuildingsLabel = Value.lblBuildings
                Me.ContentsLabel = Value.lblContents
            End Set
        End Property

    End Class

End Namespace
