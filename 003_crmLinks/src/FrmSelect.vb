''' <summary>
''' A pick-list dialog. The second constructor binds any enumerable to the list box and sets the
''' caption. After the dialog closes, the caller reads the choice through SelectedItem as text or
''' through SelectedOject as the raw bound object. Double-clicking an entry sets DialogResult to OK,
''' which closes a form shown with ShowDialog.
''' </summary>
Public Class FrmSelect

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Public Sub New(ByVal ListToDisplay As IEnumerable, Optional ByVal text As String = "")
        ' MyClass.New runs InitializeComponent first, so ListBox exists before it is given a data
        ' source.
        MyClass.New()
        With ListBox
            .BeginUpdate()
            .DataSource = ListToDisplay
            .EndUpdate()
        End With
        Me.Text = text
    End Sub
    Public WriteOnly Property ListToDisplay() As IEnumerable
        Set(ByVal Value As IEnumerable)
            mListToDisplay = Value
        End Set
    End Property
    Public ReadOnly Property SelectedItem() As String
        Get
            ' With no selection this returns Nothing instead of calling ToString on Nothing.
            If ListBox.SelectedItem Is Nothing Then Return Nothing
            Return ListBox.SelectedItem.ToString()
        End Get
    End Property
    Public ReadOnly Property SelectedOject() As Object
        Get
            Return ListBox.SelectedItem
        End Get
    End Property
    Public mListToDisplay As IEnumerable
    Private Sub FrmSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Bok.Focus()
    End Sub
    Private Sub ListBox_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox.MouseDoubleClick
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox.SelectedIndexChanged

    End Sub
End Class
