' Serves as the reports menu screen, where each link asks Main to switch to a named reports screen
' with an empty second argument. On load, link visibility is set in order: database type, CD
' version, the user's ad-hoc flag, then menu settings. A later check overwrites an earlier one for
' the same link.
Imports KeyDB


Public Class Reports

    ''' <summary>
    ''' The getter always returns False and the setter discards its value, so assigning ReadOnly
    ''' never changes what the screen reports.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get

        Set(ByVal Value As Boolean)
            ' cant be read-only!!!
        End Set
    End Property

    Private Sub Compliance_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Compliance.LinkClicked
        Main.MoveToScreen("ReportsSection1", "")
    End Sub

    Private Sub Business_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Business.LinkClicked
        Main.MoveToScreen("ReportsSection2", "")
    End Sub
    Private Sub Commission_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Commission.LinkClicked
        Main.MoveToScreen("ReportsSection3", "")

    End Sub

    Private Sub Reports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' main menu visibility see mantis [2151]
        If GlobalApp.DBsettings.isAccessDb Then
            Me.AddHockreportslb.Visible = False
        Else
            Me.AddHockreportslb.Visible = Main.IsMenuItemVisible("Reports:Ad-hoc")
        End If

        If GlobalApp.User.UserSettings.GetCDversion = cUserSettings.eCDversion.Light Then
            Me.Commission.Visible = False
        End If

        ' The flag is used only when it is not null, so a null flag leaves the earlier database
        ' and menu decision in place.
        If Not GlobalApp.CurrentUser.IsCanViewAdHocReportsNull Then
            Me.AddHockreportslb.Visible = GlobalApp.CurrentUser.CanViewAdHocReports
        End If

        ' These menu settings are applied last, so they decide the final visibility of all three
        ' links, Commission included.
        Me.Compliance.Visible = Main.IsMenuItemVisible("Reports:Compliance")
        Me.Business.Visible = Main.IsMenuItemVisible("Reports:New Business")
        Me.Commission.Visible = Main.IsMenuItemVisible("Reports:Commissions")
    End Sub

    Private Sub AddHockreportslb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AddHockreportslb.LinkClicked
        Main.MoveToScreen("ReportsAdhock", "")
    End Sub
End Class
