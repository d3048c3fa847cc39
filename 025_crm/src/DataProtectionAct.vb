''' <summary>
''' Dialog for viewing and editing a client's eight contact-consent answers (email, mail, telephone
''' and SMS, each for the company itself and for other companies), held on the ClientRow passed to
''' it. The constructor keeps that row and fills the eight yes/no controls from it, resetting any
''' control whose column is null. It also loads the explanatory RTF text and the group caption from
''' the first SystemSettings row. Changes reach the row only when OK is clicked, which makes
''' SaveData copy each control's state back into its column through updateOption before the form
''' closes. isCompleted lets a caller check whether every answer has been given.
''' </summary>
Public Class DataProtectionAct

    Private _ClientRow As crmDBA.ClientDataSet.ClientRow

    Public Sub New(ByRef ClientRow As crmDBA.ClientDataSet.ClientRow)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ClientRow = ClientRow
        ' LoadData must run after InitializeComponent because it writes into the designer-created
        ' controls, and after the row is stored because it reads that row.
        LoadData()
    End Sub


    Private Sub SaveData()

        If Not _ClientRow Is Nothing Then

            ' Column names are passed as strings, so each must match a ClientRow column exactly or
            ' the DataRow indexer throws; they mirror the typed accessors LoadData reads.
            updateOption(_ClientRow, "DPA_CanContactBy_Email", OptionYesNoEmail.GetState)
            updateOption(_ClientRow, "DPA_CanContactBy_Mail", OptionYesNoMail.GetState)
            updateOption(_ClientRow, "DPA_CanContactBy_Telephone", OptionYesNoTelephone.GetState)
            updateOption(_ClientRow, "DPA_CanContactBy_Sms", OptionYesNoSms.GetState)

            updateOption(_ClientRow, "DPA_OthercompaniesCanContactBy_Email", OptionYesNoOCEmail.GetState)
            updateOption(_ClientRow, "DPA_OthercompaniesCanContactBy_Mail", OptionYesNoOcMail.GetState)
            updateOption(_ClientRow, "DPA_OthercompaniesCanContactBy_Telephone", OptionYesNoOCTelephone.GetState)
            updateOption(_ClientRow, "DPA_OthercompaniesCanContactBy_Sms", OptionYesNoOCSms.GetState)
        End If
    End Sub

    Private Sub LoadData()

        If Not _ClientRow Is Nothing Then

            ' A null column puts the control back into its unanswered state rather than a default
            ' yes or no, and isCompleted tests for that state.
            If _ClientRow.IsDPA_CanContactBy_EmailNull Then
                OptionYesNoEmail.Reset()
            Else
                OptionYesNoEmail.SetValue(_ClientRow.DPA_CanContactBy_Email)
            End If

            If _ClientRow.IsDPA_CanContactBy_MailNull Then
                OptionYesNoMail.Reset()
            Else
                OptionYesNoMail.SetValue(_ClientRow.DPA_CanContactBy_Mail)
            End If

            If _ClientRow.IsDPA_CanContactBy_TelephoneNull Then
                OptionYesNoTelephone.Reset()
            Else
                OptionYesNoTelephone.SetValue(_ClientRow.DPA_CanContactBy_Telephone)
            End If

            If _ClientRow.IsDPA_CanContactBy_SmsNull Then
                OptionYesNoSms.Reset()
            Else
                OptionYesNoSms.SetValue(_ClientRow.DPA_CanContactBy_Sms)
            End If

            If _ClientRow.IsDPA_OthercompaniesCanContactBy_EmailNull Then
                OptionYesNoOCEmail.Reset()
            Else
                OptionYesNoOCEmail.SetValue(_ClientRow.DPA_OthercompaniesCanContactBy_Email)
            End If

            If _ClientRow.IsDPA_OthercompaniesCanContactBy_MailNull Then
                OptionYesNoOcMail.Reset()
            Else
                OptionYesNoOcMail.SetValue(_ClientRow.DPA_OthercompaniesCanContactBy_Mail)
            End If

            If _ClientRow.IsDPA_OthercompaniesCanContactBy_TelephoneNull Then
                OptionYesNoOCTelephone.Reset()
            Else
                OptionYesNoOCTelephone.SetValue(_ClientRow.DPA_OthercompaniesCanContactBy_Telephone)
            End If

            If _ClientRow.IsDPA_OthercompaniesCanContactBy_SmsNull Then
                OptionYesNoOCSms.Reset()
            Else
                OptionYesNoOCSms.SetValue(_ClientRow.DPA_OthercompaniesCanContactBy_Sms)
            End If

            ' Only row 0 is used; if the SystemSettings table has no rows this indexing throws, so
            ' the form cannot load without a settings row.
            Dim SystemSettings As crmDBA.UserData.SystemSettingsRow = CType(GlobalApp.User.db.SystemSettings.Rows(0), crmDBA.UserData.SystemSettingsRow)

            ' The stored text is RTF markup, and when it is null the designer's text is left in
            ' place.
            If Not SystemSettings.IsDPAmainTextNull Then
                RichTextBoxmain.Rtf = SystemSettings.DPAmainText
            End If

            If Not SystemSettings.IsDPAfooterTextNull Then
                RichTextBoxFooter.Rtf = SystemSettings.DPAfooterText
            End If

            If Not SystemSettings.IsCompany_NameNull Then
                ' For a company name N, the caption becomes "Allow N To Contact By".
                GroupBoxCompanyName.Text = String.Format("Allow {0} To Contact By", SystemSettings.Company_Name)
            End If
        End If
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Saving comes before Close so the row already holds the new answers when the dialog
        ' returns to its caller.
        SaveData()
        Me.Close()
    End Sub

    Public Function isCompleted() As Boolean
        ' Returns True only when all eight controls hold an answer; one unanswered control is
        ' enough to make it False.
        If Not OptionYesNoEmail.IsNull _
               AndAlso Not OptionYesNoMail.IsNull _
               AndAlso Not OptionYesNoOCEmail.IsNull _
               AndAlso Not OptionYesNoOcMail.IsNull _
               AndAlso Not OptionYesNoOCSms.IsNull _
               AndAlso Not OptionYesNoOCTelephone.IsNull _
               AndAlso Not OptionYesNoSms.IsNull _
               AndAlso Not OptionYesNoTelephone.IsNull Then
            Return True
        End If
        Return False
    End Function

    Public Sub updateOption(ByRef dr As crmDBA.ClientDataSet.ClientRow, ByVal field As String, ByVal value As Object)
        ' A Nothing state is stored as DBNull.Value, which clears the column, so on the next load
        ' that control is reset to unanswered.
        If Not value Is Nothing Then
            dr(field) = value
        Else
            dr(field) = DBNull.Value
        End If
    End Sub


    Private Sub DataProtectionAct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
