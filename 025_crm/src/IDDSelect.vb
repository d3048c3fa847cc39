''' <summary>
''' On load, fills IDDlist with the saved names IDDName1 to IDDName3 and then the user's global
''' template descriptions, dropping blanks and duplicates, and preselects the first entry.
''' </summary>
Public Class IDDSelect

    Private Sub IDDSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 1
        Dim sTemplateName As String

        Do

            sTemplateName = GlobalApp.User.GetValue("IDDName" & i, "")

            If sTemplateName <> "" Then

                If Not IDDlist.Items.Contains(sTemplateName) Then IDDlist.Items.Add(sTemplateName)
            End If

            i = i + 1
        Loop Until i > 3

        'Set up list of templates from user allocated SBS global templates
        Dim data As DataSet = GlobalApp.User.GetTemplates(False, True, GlobalApp.CurrentUser.UserRef, False)
        Dim dr As crmDBA.UserData.DocTemplatesRow
        For Each dr In data.Tables(0).Rows
            If Not IDDlist.Items.Contains(dr.Description) Then IDDlist.Items.Add(dr.Description)
        Next

        ' An empty list is left with no selection, because index 0 would not exist.
        If IDDlist.Items.Count > 0 Then IDDlist.SelectedIndex = 0

    End Sub
End Class
