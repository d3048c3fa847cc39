''' <summary>
''' Stores the overridden ReadOnly flag and passes it with this control and Header1 to SetReadOnly;
''' on load, calls SaveClient(False) and has ContactSelection1 show all contact types.
''' </summary>
Public Class AdminContacts

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValueAttribute(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Runs on every set, even when the value is unchanged.
            SetReadOnly(mReadOnly, Me, Header1)
        End Set
    End Property

    Private Sub AdminContacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SaveClient(False)
        ContactSelection1.ViewAllContactTypes(True)
    End Sub
End Class
