' Shows one news item in a dialog and writes any edits back to the shared News table when the
' dialog closes. The constructor finds the row by UID, or adds a new row when the UID is empty,
' and Load fills the text boxes from that row.
Imports crmDBA

Public Class NewsDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal newsUID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_NewsUID = newsUID
        ' A new row is added to the table here, before the dialog is shown, so it exists when the
        ' caller reloads its list.
        If newsUID = "" Then
            m_NewRec = GlobalApp.User.db.News.NewNewsRow()
            m_NewRec.UID = crmDBA.DataAccess.uniqueKey()
            m_NewRec.Created_Date = Now
            GlobalApp.User.db.News.AddNewsRow(m_NewRec)
        Else
            Try
                ' If the lookup throws, m_NewRec stays Nothing; Load then shows empty fields and
                ' Closing saves nothing.
                m_NewRec = GlobalApp.User.db.News.FindByUID(newsUID)
            Catch ex As Exception
                LogError("Error opening news item, " & ex.Message, False, True)
            End Try
        End If
    End Sub

#End Region

    Dim m_NewsUID As String
    Dim m_NewRec As UserData.NewsRow

    Private Sub NewsDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Users without Edit_Settings get read-only fields and no Panel1.
        If GlobalApp.CurrentUser.Edit_Settings = False Then
            txtNews.ReadOnly = True
            txtTitle.ReadOnly = True
            Panel1.Visible = False
        End If

        If Not m_NewRec Is Nothing Then
            txtNews.Text = m_NewRec.NewsText
            txtTitle.Text = m_NewRec.NewsTitle
        Else
            txtNews.Text = ""
            txtTitle.Text = ""
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
    End Sub

    Private Sub NewsDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Both fields are written through DataAccess.updateString every time the dialog closes,
        ' whatever button closed it.
        If Not m_NewRec Is Nothing Then
            DataAccess.updateString(m_NewRec, "NewsText", txtNews.Text)
            DataAccess.updateString(m_NewRec, "NewsTitle", txtTitle.Text)
        End If
    End Sub
End Class
