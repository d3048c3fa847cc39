''' <summary>
''' The complaints of every client this user may see; a complaint opened here loads its client.
''' </summary>
Public Class AdminComplaints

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
            Complaint1.ReadOnly = mReadOnly
        End Set
    End Property

    ''' <summary>
    ''' The current client is saved first, because opening a complaint loads its own client. An
    ''' empty ClientRef lists the complaints of all clients.
    ''' </summary>
    Private Sub AdminComplaints_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SaveClient(False)
        Complaint1.SalutationVisible = True
        Complaint1.ClientRef = ""
    End Sub

End Class
