' Collects monthly cost figures, keeps a running total of them and opens a merged summary document
' from a user-chosen template. On load it reads the template reference from user settings, enables
' the second applicant's term assurance field only for joint clients, and hides the summary button
' for the Lanvalor CD version. Each figure edit recalculates the total first and then decides
' whether the summary button is usable, because that decision reads the total.
Imports Microsoft.VisualBasic.CompilerServices
Public Class MonthlyCosts

    Private _summaryTemplateDocRef As String
    Private Sub MonthlyCosts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        _summaryTemplateDocRef = GlobalApp.User.GetValue("RecommendationSummaryTemplate", "")
        Me.TermAssuranceApp2.Enabled = GlobalApp.ClientData.isJoint()
        Me.ViewSummary.Visible = (GlobalApp.User.UserSettings().GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        EnableViewSummary()
    End Sub
    ''' <summary>
    ''' The button is usable only when a template reference is set and the total is at least 1, so a
    ''' total of 0.50 still leaves it disabled.
    ''' </summary>
    Private Sub EnableViewSummary()
        Dim bOK As Boolean = True
        If _summaryTemplateDocRef Is Nothing OrElse _summaryTemplateDocRef.Length = 0 Then
            bOK = False
        End If
        If Me.Total.ValueAsDouble < 1 Then
            bOK = False
        End If
        Me.ViewSummary.Enabled = bOK
    End Sub
    Private Sub ViewSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewSummary.Click
        Dim doc As crmDBA.UserData.DocTemplatesRow
        doc = GlobalApp.User.FindDocByDocRef(_summaryTemplateDocRef)
        If doc Is Nothing Then
            GlobalFunctions.MsgBox("Please select a template within the Setup General/Other Documents tab", _
            MsgBoxStyle.Information, "The Key", False)
        Else
            ' The merge runs only when getDoc returns True.
            If Not GlobalApp.User.getDoc(doc) Then
            Else
                Dim sTempFile As String
                Dim ds As System.Data.DataSet
                sTempFile = GlobalApp.DBsettings.TempFilePath & doc.DocRef & "." & doc.Ext
                ' The print data comes from the first client product, so at least one
                ' ClientProducts row must exist.
                ds = _
                GlobalApp.ClientData.getDataSetForPrint(GlobalApp.ClientData.DB.ClientProducts(0).ID, GlobalApp.User)
                Dim frmMe As New WordView(ds, WordView.RunMode.PRINT_DOCUMENT, sTempFile, doc.Description, GlobalApp.ClientData.DB.ClientProducts(0).ID, "", "", False, doc._ReadOnly)
                frmMe.CleanNotUsed = False
                frmMe.Show()
                frmMe.Highlight()
                ' The form is shown so the merge can run, hidden, then reopened modally for the
                ' user and disposed once closed.
                frmMe.DoMerge()
                frmMe.Hide()
                frmMe.ShowDialog()
                frmMe.Dispose()
            End If
        End If
    End Sub
    Private Sub FigureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MortgagePayment.TextChanged, _
    ASUPremium.TextChanged, BuildingsAndContentsPremium.TextChanged, TermAssuranceApp1.TextChanged, _
    TermAssuranceApp2.TextChanged
        UpdateTotal()
        EnableViewSummary()
    End Sub
    Private Sub UpdateTotal()
        Me.Total.Value = _
            Val( _
                MortgagePayment.ValueAsDouble + _
                TermAssuranceApp1.ValueAsDouble + _
                TermAssuranceApp2.ValueAsDouble + _
                ASUPremium.ValueAsDouble + _
                BuildingsAndContentsPremium.ValueAsDouble)
        ' A zero total stays as 0 when any field holds a value, such as all fields entered as 0,
        ' and is cleared only when every field is empty.
        If Me.Total.ValueAsDouble = 0 Then
            If Me.MortgagePayment.HasValue Or _
            Me.TermAssuranceApp1.HasValue Or _
            Me.TermAssuranceApp2.HasValue Or _
            Me.ASUPremium.HasValue Or _
            Me.BuildingsAndContentsPremium.HasValue Then
                'nop
            Else
                Me.Total.Value = Nothing
            End If
        End If
    End Sub
End Class
