' Lets the user resolve a report-name clash for one report type. The form opens collapsed, showing
' only the explanation and the choice buttons. Choosing a new name expands it to reveal the name
' box and OK button. OK closes with DialogResult.OK only when the trimmed name is non-empty and
' not already used for that type; Cancel closes with DialogResult.Cancel.
Imports crmReports.KeyReporting

Public Class DialogGetString

    Private _type As ReportType
    Public Sub New(ByVal type As ReportType)

        ' This call is required by the designer.
        InitializeComponent()
        ' The type is stored so that the OK handler checks for duplicates only among reports of
        ' this same type.
        _type = type
        Me.Text = "A (" & type.ToString & " report) with this name already exists"
        labelDescription.Text = "There is already a report of this name in the " & type.ToString & " Reports. Would you like to rename this one or cancel the operation ?"

    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The duplicate check runs before the empty check, so a blank entry is looked up as a name
        ' before it is rejected.
        If Report.DoesNameAlreadyExist(TextBoxValue.Text.Trim, _type) = True Then
            MsgBox("This name already exists please choose another. ", MsgBoxStyle.Information, "AdHock Reports")
        ElseIf String.IsNullOrEmpty(TextBoxValue.Text.Trim) Then
            MsgBox("A report name is required.", MsgBoxStyle.Information, "AdHock Reports")
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub


    Private Sub ButtonChoseNewName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChoseNewName.Click
        TextBoxValue.Visible = True
        LabelReportName.Visible = True
        ' Expands the form from its load height of 114 so the name box and OK button become
        ' visible. Disabling the button stops a second expansion.
        Me.Height = 200
        OK_Button.Visible = True
        ButtonChoseNewName.Enabled = False

    End Sub


    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub DialogGetString_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Collapses the form so that the name box and OK button, whose visibility the rename
        ' button later turns on, fall outside the visible area.
        Me.Height = 114
    End Sub


    Private Sub labelDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labelDescription.Click

    End Sub
End Class
