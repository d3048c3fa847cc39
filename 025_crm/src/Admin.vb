''' <summary>
''' The administration menu page: links to the pipeline, reviews, tasks and diary, complaints,
''' contacts and, for those who may see it, compliance.
''' </summary>
Public Class Admin

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Whatever value is set is discarded and the getter returns False, so this page always reports
    ''' itself as editable even when the host applies a read-only state; the DefaultValue attribute
    ''' matches that constant.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Link visibility is decided once at load, so a later change to the user's View_Complance flag
    ''' or to offline working is not reflected until the page loads again.
    ''' </summary>
    Private Sub Admin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LinkCompliance.Visible = GlobalApp.CurrentUser.View_Complance
        ' Offline the complaints are not reachable, as in the main menu.
        LinkComplaints.Visible = Not GlobalApp.WorkingOffline
    End Sub

    ''' <summary>
    ''' Links with a single screen pass an empty second argument to MoveToScreen.
    ''' </summary>
    Private Sub LinkNewBusiness_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkNewBusiness.LinkClicked
        Main.MoveToScreen("AdminNewBusiness", "")
    End Sub

    Private Sub LinkReviews_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkReviews.LinkClicked
        Main.MoveToScreen("AdminReviews", "")
    End Sub

    ''' <summary>
    ''' Tasks and diary both open the AdminDiary screen; only the second argument, "tasks" or
    ''' "diary", tells them apart.
    ''' </summary>
    Private Sub LinkTasks_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkTasks.LinkClicked
        Main.MoveToScreen("AdminDiary", "tasks")
    End Sub

    Private Sub LinkDiary_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDiary.LinkClicked
        Main.MoveToScreen("AdminDiary", "diary")
    End Sub

    ''' <summary>
    ''' This link can be clicked only while online, because Admin_Load hides it when working
    ''' offline.
    ''' </summary>
    Private Sub LinkComplaints_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkComplaints.LinkClicked
        Main.MoveToScreen("AdminComplaints", "")
    End Sub

    Private Sub LinkContacts_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkContacts.LinkClicked
        Main.MoveToScreen("AdminContacts", "")
    End Sub

    Private Sub LinkCompliance_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCompliance.LinkClicked
        Main.MoveToScreen("AdminCompliance", "")
    End Sub

End Class
