''' <summary>
''' The new-business pipeline: every open sale of the advisors and branches this user may see,
''' filtered by advisor, branch and months, with the selected sale opened on the client's
''' products or fact find.
''' </summary>
Public Class AdminNewBusiness2

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

End Class
