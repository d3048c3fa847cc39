Imports crmDBA

''' <summary>
''' Maintains the system's document templates: the letter templates (Setup) or, with Adverts set,
''' the advert files (Marketing). Files are added, opened for editing, given their settings and
''' deleted here; every change is saved to the system data at once.
''' </summary>
Partial Public Class Templates

    Private m_Adverts As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' True lists the advert files instead of the letter templates. RefreshDocs must follow.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property Adverts() As Boolean
        Get
            Return m_Adverts
        End Get
        Set(ByVal Value As Boolean)
            m_Adverts = Value
            btnMergeFields.Visible = Not m_Adverts
        End Set
    End Property

    ''' <summary>
    ''' Lists the templates this user may edit, in description order.
    ''' </summary>
    Public Sub RefreshDocs()
        If GlobalApp.User Is Nothing OrElse GlobalApp.CurrentUser Is Nothing Then Return
        Dim ds As DataSet = GlobalApp.User.GetTemplates(m_Adverts, False, GlobalApp.CurrentUser.UserRef, True)
        TemplateGrid.DataSource = ds.Tables(0)
        EnableButtons()
    End Sub

    Private Sub EnableButtons()
        Dim hasRow As Boolean = SelectedTemplate() IsNot Nothing
        btnOpen.Enabled = hasRow
        btnProperties.Enabled = hasRow
        btnDelete.Enabled = hasRow
    End Sub

    ''' <summary>
    ''' The grid holds a copy, so the system data's own row is found by DocRef.
    ''' </summary>
    Private Function SelectedTemplate() As UserData.DocTemplatesRow
        If TemplateGrid.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(TemplateGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        Return GlobalApp.User.FindDocByDocRef(DataAccess.dbnonull(drv("DocRef")))
    End Function

    Private Sub SaveAndRefresh()
        GlobalApp.SaveSystemData()
        RefreshDocs()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        If OpenFileDialog1.ShowDialog(Me.FindForm) <> DialogResult.OK Then Return
        Using frm As New AddDocument
            frm.Text = IIf(m_Adverts, "Add Advert", "Add Template")
            frm.Description.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
            frm.Notify.Visible = False
            If frm.ShowDialog(Me.FindForm) <> DialogResult.OK Then Return
            If GlobalApp.User.ImportDoc(OpenFileDialog1.FileName, frm.Description.Text, m_Adverts) Then
                SaveAndRefresh()
            Else
                GlobalFunctions.LogError("Unable to add " & OpenFileDialog1.FileName, False, True)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Word letter templates open in the template editor with the merge fields; other files open
    ''' in their own program, and a changed file is stamped so the save uploads it.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim row As UserData.DocTemplatesRow = SelectedTemplate()
        If row Is Nothing Then Return
        If Not GlobalApp.User.getDoc(row) Then
            GlobalFunctions.LogError("Error loading template " & row.Description & " " & GlobalApp.User.m_lastError, False, True)
            Return
        End If

        Dim ext As String = row.Ext.ToUpper
        If Not m_Adverts AndAlso (ext = "DOC" Or ext = "DOCX") Then
            GlobalFunctions.EditTemplate(row, GlobalFunctions.GetWordMergeFields(), False)
        Else
            Dim fileName As String = GlobalApp.GetTempPath() & row.DocRef & "." & row.Ext
            Dim fileSize As Long = FileLen(fileName)
            Dim fileDate As Date = FileDateTime(fileName)
            DataAccess.ShellandWait(fileName, "")
            If System.IO.File.Exists(fileName) AndAlso (fileSize <> FileLen(fileName) Or fileDate <> FileDateTime(fileName)) Then
                row("Last_Modified_Date") = Now
            End If
        End If
        SaveAndRefresh()
    End Sub

    Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click
        Dim row As UserData.DocTemplatesRow = SelectedTemplate()
        If row Is Nothing Then Return
        If m_Adverts Then
            Using frm As New AdvertDetal(row)
                frm.ShowDialog(Me.FindForm)
            End Using
        Else
            Using frm As New TemplateSettings(row)
                frm.ShowDialog(Me.FindForm)
            End Using
        End If
        SaveAndRefresh()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim row As UserData.DocTemplatesRow = SelectedTemplate()
        If row Is Nothing Then Return
        If GlobalFunctions.MsgBox("Delete " & row.Description & "?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            row.Delete()
            SaveAndRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Shows the merge fields a letter template can use.
    ''' </summary>
    Private Sub btnMergeFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMergeFields.Click
        Using frm As New RuleEdit
            frm.ShowDialog(Me.FindForm)
        End Using
    End Sub

    Private Sub TemplateGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateGrid.SelectionChanged
        EnableButtons()
    End Sub

    Private Sub TemplateGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TemplateGrid.CellDoubleClick
        If e.RowIndex >= 0 Then btnProperties_Click(sender, e)
    End Sub

End Class
