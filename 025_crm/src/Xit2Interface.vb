' Hosts four tabbed pages (instructions, report callbacks, status callbacks, setup) and loads each
' page's data lazily, the first time its tab is selected. On load it sets the shared CorporateData
' database setting from the application's settings, then loads the instructions page by calling
' the tab handler directly. Saving writes only the setup page's data.
Imports System.Windows.Forms
Imports crmDBA.CorporateData
Imports crmDBA.VEx.VExData

Public Class Xit2Interface
    Inherits crm.BaseScreen

#Region "Members"

#End Region

#Region "Screen Conditions for Options"


    ''' <summary>
    ''' The screen never reports itself read-only, and assignments are ignored.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property
#End Region

#Region "Methods pertaining to the screen in general"

    Private Sub Xit2Interface_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the first page load below.
        crmDBA.CorporateData.DBSetting = GlobalApp.DBsettings
        Me.pageInstructions.Select()

        ' Passes a synthetic Selected event so the first page loads even though no tab change has
        ' happened.
        Me.tabData_Selected(Nothing, New System.Windows.Forms.TabControlEventArgs(Me.pageInstructions, 0, Windows.Forms.TabControlAction.Selected))
    End Sub

#End Region

#Region "Menu Command Methods (F#, bound to crmMainToolBar commands)"

#End Region

#Region "Button Command Methods"

    Private Sub tabData_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabData.Selected
        ' Each page loads once: its control's Tag becomes "loaded" after the first load, so
        ' selecting the tab again skips the reload.
        Select Case True
            Case e.TabPage Is Me.pageInstructions
                If Me.InstructionList.Tag = "" Then
                    Me.InstructionList.RefreshList()
                    Me.InstructionList.Tag = "loaded"
                End If
            Case e.TabPage Is Me.pageReports
                If Me.ReportCallbackList.Tag = "" Then
                    Me.ReportCallbackList.RefreshList()
                    Me.ReportCallbackList.Tag = "loaded"
                End If
            Case e.TabPage Is Me.pageStatuses
                If Me.StatusCallbackList.Tag = "" Then
                    Me.StatusCallbackList.RefreshList()
                    Me.StatusCallbackList.Tag = "loaded"
                End If
            Case e.TabPage Is Me.pageSetup
                If Me.VexSetup.Tag = "" Then
                    Me.VexSetup.LoadData()
                    Me.VexSetup.Tag = "loaded"
                End If
        End Select
    End Sub

    Public Overrides Function SaveScreen() As Boolean
        ' Only the setup page is saved here.
        Me.VexSetup.SaveData()
    End Function

#End Region

End Class
