' Lets the user choose a document template and create a document from it. Setup stores the viewer,
' product and task that the click handler later uses, so it must run first.
Imports System.Windows.Forms


Partial Public Class CreateDocBox

    Private m_docViewer As DocView
    Private m_ProductID As String
    Private m_TaskID As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()


    End Sub

    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Keeps the flag, then applies it to this control through ScreenUtils.
            Call ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

    Public Sub Setup(ByRef docview As DocView, Optional ByVal ProductID As String = "", Optional ByVal TaskID As String = "", Optional ByVal DefaultDocRef As String = "")
        m_docViewer = docview
        m_ProductID = ProductID
        m_TaskID = TaskID
        ' Without a current user the template combo stays unfilled.
        If GlobalApp.User IsNot Nothing Then
            Call GlobalApp.User.FillTemplateCombo(TemplateList, DefaultDocRef)
        End If

    End Sub
    Private Sub CreateDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateDoc.Click
        If TemplateList.Text = "" Then
            GlobalFunctions.MsgBox("Please select a template", MsgBoxStyle.Information, "The Key", False)
        Else
            Dim templateRow As crmDBA.UserData.DocTemplatesRow = GlobalApp.User.FindDocByDescription(TemplateList.Text)
            ' Catches combo text that matches no template's description.
            If templateRow Is Nothing Then
                GlobalFunctions.MsgBox("Please select a template", MsgBoxStyle.Information, "The Key", False)
            Else
                ' The template's own read-only flag goes to the new document, and the viewer is
                ' then refreshed so it lists it.
                Call GlobalApp.CreateDoc(TemplateList.Text, m_ProductID, templateRow._ReadOnly, m_TaskID)
                Call m_docViewer.RefreshDocs()

                ' Print data is written to WordFields.xml only when Setup was given a product ID.
                If m_ProductID.Length > 0 Then
                    Dim ds As DataSet = GlobalApp.ClientData.getDataSetForPrint(m_ProductID, GlobalApp.User)
                    crmDBA.DataAccess.SaveClass(FileLocations.ConfigFilePath & "WordFields.xml", ds)
                End If
            End If
        End If

    End Sub
End Class
