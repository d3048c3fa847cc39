''' <summary>
''' The current client at a glance: the applicants' summary, every product of the client and the
''' client's tasks, each opened from here.
''' </summary>
Public Class ClientOverview

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me, ClientSummary1)
            ViewTaskListAdmin1.ReadOnly = mReadOnly
        End Set
    End Property

    Private Sub ClientOverview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProductList1.LoadData(GlobalApp.ClientData)
        Me.ReadOnly = GlobalApp.ClientData.ClientReadOnly
    End Sub

End Class
