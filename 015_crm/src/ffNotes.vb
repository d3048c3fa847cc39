''' <summary>
''' Modal editor for one fact-find note. The constructor loads the note for the given reference and
''' sales info UID, strips the description heading and shows the rest under the description as the
''' title. Closing always writes the text back. On load the form turns read-only when the client or
''' the current sale is read-only, leaving the close button usable.
''' </summary>
Public Class ffNotes
    Inherits System.Windows.Forms.Form
    Private m_ClientData As crmDBA.Client
    Private m_notesRef As String
    Private m_description As String
    Private m_SalesInfoUID As String
    '/////////////////////////////////////////////////////////////////////////
    Public Sub New(ByRef ClientData As crmDBA.Client, ByVal notesRef As String, ByVal description As String, ByVal SalesInfoUID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        m_ClientData = ClientData
        m_notesRef = notesRef
        m_description = description
        m_SalesInfoUID = SalesInfoUID

        Dim noteText As String = ClientData.GetFactFindNote(notesRef, SalesInfoUID)
        ' The heading with its line break is tried first so the break goes too; for "Income" plus
        ' CRLF the length is 8, and "Income" CRLF "Salary" becomes "Salary".
        If Microsoft.VisualBasic.Left(noteText, Len(description + vbCrLf)) = description + vbCrLf Then
            noteText = Mid(noteText, Len(description + vbCrLf) + 1)
        ElseIf Microsoft.VisualBasic.Left(noteText, Len(description)) = description Then
            noteText = Mid(noteText, Len(description) + 1)
        End If
        Me.txtnotes.Text = noteText
        Me.Text = description
    End Sub

    Private Sub ffNotes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Runs on every close, including read-only mode, and passes the description so the store
        ' can handle the heading again.
        m_ClientData.SetFactFindNote(Me.txtnotes.Text, m_notesRef, m_SalesInfoUID, m_description)
    End Sub

    Private Sub ffNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ScreenToReadOnly()
    End Sub

    Private Function ScreenToReadOnly() As Boolean
        ' OrElse skips the sale check when the whole client is read-only.
        If m_ClientData.ClientReadOnly OrElse m_ClientData.IsCurrentSaleReadOnly() Then

            ScreenUtils.SetReadOnly(True, Me, New Control() {Me.btnClose})
        End If
    End Function
End Class
