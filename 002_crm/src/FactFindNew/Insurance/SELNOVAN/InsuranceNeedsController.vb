' Customises the Insurance Needs controller for the SELNOVAN form. InitilizeScreen runs the base
' setup, then hides and disables the PMI question, the CICCrap panel and the buildings
' rebuild-cost, evidence, excess and PanelProtReq fields. It also disables the terminal-illness
' option on both cover controls and sets their height to 264. BindData and SaveData only call the
' base versions.
Option Strict Off
Option Explicit On

Imports GalnoRix.Intergration
Imports MB = GalnoRix.Intergration

Namespace FactFindNew.Insurance.SELNOVAN
Public Class InsuranceNeedsController
    Inherits crm.FactFindNew.Insurance.InsuranceNeedsController

#Region " Constructors "

    Friend Sub New(ByVal pobjInsuranceNeeds As InsuranceNeeds)
        ' Passes the form on to the base controller.
        MyBase.New(pobjInsuranceNeeds)
    End Sub

#End Region

#Region " Fields "

    Private _objCICCrapPanelControl As Panel

#End Region

#Region " Properties "

    Protected Property CICCrapPanelControl() As Panel
        Get
            Return _objCICCrapPanelControl
        End Get
        Set(ByVal Value As Panel)
            _objCICCrapPanelControl = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' CICCrapPanelControl must be assigned before this runs, because it is dereferenced without a
    ''' check; the other members used here are set by the base InsuranceNeedsControl setter.
    ''' </summary>
    Public Overrides Sub InitilizeScreen()
        MyBase.InitilizeScreen()

        ' The PMI option is left off the fact find's Insurance Needs tab.

        'Remove Other stuff
        Me.PMILabel.Visible = False
        Me.PMI1OptionYesNoControl.Visible = False
        Me.PMI2OptionYesNoControl.Visible = False
        Me.CICCrapPanelControl.Visible = False

        Me.PMILabel.Enabled = False
        Me.PMI1OptionYesNoControl.Enabled = False
        Me.PMI2OptionYesNoControl.Enabled = False
        Me.CICCrapPanelControl.Enabled = False

        ' Make the Mandatory Questions page taller (more visable)
        Me.LifeCoverControl.Height = 264
        Me.CICCoverControl.Height = 264

        'Remove illogical question(s)
        Me.LifeCoverControl.optTerminalIllness.Enabled = False
        Me.CICCoverControl.optTerminalIllness.Enabled = False

        'Remove "Buildings effective" stuff from the building and contens controll
        Me.BuildingsContentsControl.lblRebuildCost.Visible = False
        Me.BuildingsContentsControl.lblCostEvid.Visible = False
        Me.BuildingsContentsControl.lblBexcess.Visible = False
        Me.BuildingsContentsControl.lblCexcess.Visible = False
        Me.BuildingsContentsControl.numRebuildCost.Visible = False
        Me.BuildingsContentsControl.txtCostEvid.Visible = False
        Me.BuildingsContentsControl.optBexcess.Visible = False
        Me.BuildingsContentsControl.numCexcess.Visible = False
        Me.BuildingsContentsControl.PanelProtReq.Visible = False
        Me.BuildingsContentsControl.numRebuildCost.Enabled = False
        Me.BuildingsContentsControl.txtCostEvid.Enabled = False
        Me.BuildingsContentsControl.optBexcess.Enabled = False
        Me.BuildingsContentsControl.numCexcess.Enabled = False
        Me.BuildingsContentsControl.PanelProtReq.Enabled = False

    End Sub

    Public Overrides Sub BindData()
        MyBase.BindData()

    End Sub

    Public Overrides Sub SaveData()
        ' Adds nothing to the base save.
        MyBase.SaveData()
    End Sub
#End Region

End Class
End Namespace
