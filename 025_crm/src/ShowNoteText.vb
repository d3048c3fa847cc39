Public Class ShowNoteText

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Write-only: sets the read-only box's text, which cannot be read back here.
    ''' </summary>
    Public WriteOnly Property Notes() As String
        Set(ByVal Value As String)
            Me.txtnotes.Text = Value
        End Set
    End Property
End Class
