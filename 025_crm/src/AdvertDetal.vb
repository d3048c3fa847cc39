' A dialog that edits one document-template row's description, expiry and compliance fields, and
' opens the stored document for viewing. Load copies the row's values into the controls, and
' Closing writes every control back into the same row, whether or not anything changed. cmdView
' fetches the document into the temp folder and opens it. It then compares the file's size and
' timestamp from before and after opening to decide whether the file was edited.
Imports System.IO

Public Class AdvertDetal

    ''' <summary>
    ''' The row passed to the constructor, which Load reads from and Closing writes back into.
    ''' </summary>
    Private m_drow As crmDBA.UserData.DocTemplatesRow

    Public Sub New(ByRef row As crmDBA.UserData.DocTemplatesRow)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        m_drow = row

    End Sub


    Private Sub AdvertDetal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Compliance.Enabled = GlobalApp.CurrentUser.View_Complance
        With m_drow
            ' Contains is a case-sensitive substring test, so "docx" shows the checkbox but "DOC"
            ' does not.
            If m_drow.Ext.Contains("doc") Then
                Me.CheckBoxUseAsMailShotTemplate.Visible = True
            Else
                Me.CheckBoxUseAsMailShotTemplate.Visible = False
            End If
            Description.Text = .Description
            ComplianceCheckedBy.Text = .Compliance_signedoffUserRef
            GlobalApp.User.FillCombo(cboRequestedBy, False, .Compliance_RequestedByUserRef, False, False, False, False, False)
            txtActionReq.Text = .Compliance_Action
            ' Null date columns are skipped, so those controls keep their designer defaults.
            If Not .IsCompliance_Action_RequestedNull Then dteActionRequestDate.DateValue = .Compliance_Action_Requested
            If Not .IsCompliance_Action_CompleteNull Then dteActionComplete.DateValue = .Compliance_Action_Complete
            If Not .IsExpiresNull Then ExpiryDate.DateString = .Expires.Date
            If Not .IsCompliance_signedoffDateNull Then CheckDate.DateString = .Compliance_signedoffDate.Date
        End With
    End Sub

    Private Sub AdvertDetal_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        With m_drow
            crmDBA.DataAccess.updateString(m_drow, "Description", Description.Text)
            crmDBA.DataAccess.updateString(m_drow, "Compliance_signedoffUserRef", ComplianceCheckedBy.Text)
            crmDBA.DataAccess.updateString(m_drow, "Compliance_Action", txtActionReq.Text)
            ' The combo shows a user name, so it is mapped back to a user reference before being
            ' stored.
            crmDBA.DataAccess.updateString(m_drow, "Compliance_RequestedByUserRef", GlobalApp.User.FindUserByName(cboRequestedBy.Text))
            crmDBA.DataAccess.updateDate(m_drow, "Expires", ExpiryDate.DateString)
            crmDBA.DataAccess.updateDate(m_drow, "Compliance_signedoffDate", CheckDate.DateString)
            crmDBA.DataAccess.updateDate(m_drow, "Compliance_Action_Complete", dteActionComplete.DateString)
            crmDBA.DataAccess.updateDate(m_drow, "Compliance_Action_Requested", dteActionRequestDate.DateString)
        End With
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        ' The expiry warning is only advisory, and the document is still opened afterwards.
        If ExpiryDate.CheckDate() Then
            If ExpiryDate.DateValue < Now Then GlobalFunctions.MsgBox("This advert has expired and should not be used.", MsgBoxStyle.Information, "The Key", False)
        End If
        Dim sPath As String
        Dim part As String
        Dim FileSize As Long
        Dim FileDat As Date

        If GlobalApp.User.getDoc(m_drow) = True Then
            part = crm.GlobalApp.GetTempPath()
            ' getDoc is expected to have written the file here; for example, DocRef "A1" and Ext
            ' "pdf" give the temp path followed by "A1.pdf".
            sPath = part & m_drow.DocRef & "." & m_drow.Ext
            ' Size and timestamp are captured before opening so they can be compared once the
            ' viewer returns.
            FileSize = FileLen(sPath)
            FileDat = FileDateTime(sPath)
            If GlobalApp.CurrentUser.View_Complance = False Then
                GlobalFunctions.MsgBox("You will not be able to save changes to this file", MsgBoxStyle.Information, "The Key", False)
                ' Making the file read-only stops users without compliance rights from saving over
                ' it.
                File.SetAttributes(sPath, FileAttributes.ReadOnly)
            End If
            ' Only an exact uppercase "DOC" goes through Word, and every other extension goes to
            ' ShellandWait.
            Select Case m_drow.Ext
                Case "DOC"
                    MSWordModule.MSWordFunc(sPath, False)
                Case Else
                    crmDBA.DataAccess.ShellandWait(sPath, "")
            End Select
            'Will be in buffer so wait 1.2 seconds
            Threading.Thread.Sleep(1200)

            ' A change in either size or write time counts as an edit, and then the temp file is
            ' kept.
            If Not (FileSize = FileLen(sPath)) Or Not (FileDat = FileDateTime(sPath)) Then
                m_drow("Last_Modified_Date") = Now
            Else
                ' no changes was made
                'Remove the read-only temp file
                File.SetAttributes(sPath, FileAttributes.Normal)
                Kill(sPath)
            End If

        Else
            ' getDoc failed, so its stored error is logged instead.
            GlobalFunctions.LogError(GlobalApp.User.m_lastError, False, True)
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
