Imports System.Text

Public Class MBUSubmission
    Inherits BaseScreen
    Const _FAILED As String = "Failed..."
    Dim _isValid As Boolean


    Private Sub MBUSubmission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ValidateForMBUSubmission()
        ' Validation runs once, on load, so changes made after load are not reflected until the
        ' screen reloads.
        SubmitCase.Enabled = _isValid
    End Sub

    Private Sub ValidateForMBUSubmission()
        _isValid = True

        ''//Check to see that no MBU submission has already occured (rather than quietly reporting that there are 
        ''//no records at status for MBU Submission, we can be more informative...)
        Dim prodAtSubStatus = GlobalApp.ClientData.GetProductsByStatus("Ready for submission", True)
        Dim prodSubmitted = GlobalApp.ClientData.GetProductsByStatus("Submitted to MBU", True)

        ' A case counts as already submitted only when nothing is still at "Ready for submission".
        ' If any product is ready, the checks below run as normal.
        If prodSubmitted.Length > 0 AndAlso prodAtSubStatus.Length = 0 Then
            Dim sb As New StringBuilder()
            sb.AppendLine("This case has already been submitted to the MBU.").AppendLine()
            sb.Append("Submission References : ")
            For Each p In prodSubmitted
                sb.Append(p.Type + " (" + p.CorporateReference + "), ")
            Next

            ' Safe because the block only runs when prodSubmitted has at least one row; this trims
            ' the trailing ", " after the last reference.
            sb.Remove(sb.Length - 2, 2)
            sb.AppendLine.AppendLine()
            sb.Append("Please complete an Amendment Form to notify MBU of any changes made to this case. An Amendment form is available on the Key.")

            MBUCheckResultMsg.Text = sb.ToString
            _isValid = False
            Return
        End If

        ' Expects at least one Client2 row; indexing an empty table throws.
        Dim client2 = GlobalApp.ClientData.DB.Client2.Item(0)

        ''//Perform basic checks to assure a legitimate validity for an MBU Submission
        ''//1. Fact Find completed?
        If Not GlobalApp.ClientData.FactFindCompleted Then
            FactFindCheckResult.Text = _FAILED
            FactFindCheckResult.ForeColor = Drawing.Color.Red
            FactFindCheckErrorMsg.Visible = True
            _isValid = False
        End If
        ' A "looking" status fails this row whatever the fact find state. Otherwise an incomplete
        ' fact find fails both this row and the first row.
        If Not client2.IsInitialPropertyStatusNull AndAlso String.Compare(client2.InitialPropertyStatus, "looking", True) = 0 Then
            ShortFactFindCheckResult.Text = _FAILED
            ShortFactFindCheckResult.ForeColor = Drawing.Color.Red
            ShortFactFindCheckErrorMsg.Visible = True
            _isValid = False
        Else
            ''//2. Non looking clients must also have a completed fact find
            If Not GlobalApp.ClientData.FactFindCompleted Then
                ShortFactFindCheckResult.Text = _FAILED
                ShortFactFindCheckResult.ForeColor = Drawing.Color.Red
                ShortFactFindCheckErrorMsg.Visible = True
                _isValid = False
            End If
        End If

        ''//3. IDD produced?
        Dim iddProduced = GlobalApp.ClientData.IDDProduced
        ' Only the presence of a value is tested, not the value itself.
        If Not iddProduced.HasValue Then
            IDDCheckResult.Text = _FAILED
            IDDCheckResult.ForeColor = Drawing.Color.Red
            IDDCheckErrorMsg.Visible = True
            _isValid = False
        End If

        ''//4. RWL Produced?
        If client2.IsRWLcompletedNull Then
            RWLCheckResult.Text = _FAILED
            RWLCheckResult.ForeColor = Drawing.Color.Red
            RWLCheckErrorMsg.Visible = True
            _isValid = False
        End If

        ''//5. Does a contact history with meeting outcomes of Sign Up exist?
        Dim signupMtgFound As Boolean = False
        ''//DB.ContactHistory is a client child and will get the correct client automatically, no need to use GetChild()
        For Each contactHistory As crmDBA.ClientDataSet.ContactHistoryRow In GlobalApp.ClientData.DB.ContactHistory
            If String.Compare(contactHistory.MeetingOutcome, "Sign Up", True) = 0 Then
                signupMtgFound = True
                Exit For
            End If
        Next

        If Not signupMtgFound Then
            ContactHistoryCheckResult.Text = _FAILED
            ContactHistoryCheckResult.ForeColor = Drawing.Color.Red
            ContactHistoryCheckErrorMsg.Visible = True
            _isValid = False
        End If

        ''//6. Finally then, check to see if any records exist that might be sett to Submitted to MBU (one mortgage and one maximum insurance)
        ''//Mortgage
        Dim productList = prodAtSubStatus

        ' Each early return leaves its own message and skips the general message at the end. The
        ' online check is reached only when the product checks pass.
        If productList.Length = 0 Then
            MBUCheckResultMsg.Text = "There are no product records associated with this case that are at the status for submission."
            _isValid = False
            Return
        End If

        If HasMultipleProductsByTypeWithStatus(productList, "Mortgage", Nothing, "Ready for submission") Then
            MBUCheckResultMsg.Text = "Only one mortgage product can be submitted." & vbCrLf & vbCrLf & "Please ensure the status of any additional records are set appropriately."
            _isValid = False
            Return
        End If

        ''//Insurance
        If HasMultipleProductsByTypeWithStatus(productList, "Insurance", "ASU", "Ready for submission") Then
            MBUCheckResultMsg.Text = "Only one ASU product can be submitted." & vbCrLf & vbCrLf & "Please ensure the status of any additional records are set appropriately."
            _isValid = False
            Return
        End If

        If HasMultipleProductsByTypeWithStatus(productList, "Insurance", "Buildings/Contents", "Ready for submission") Then
            MBUCheckResultMsg.Text = "Only one B&&C product can be submitted." & vbCrLf & vbCrLf & "Please ensure the status of any additional records are set appropriately."
            _isValid = False
            Return
        End If


        ''//7. ensure we are online...
        If GlobalApp.WorkingOffline Then
            MBUCheckResultMsg.Text = "You must be working on-line before you can submit the case to the MBU"
            _isValid = False
            Return
        End If

        ''//If we get here, and the case is not valid (various checks)
        If Not _isValid Then
            MBUCheckResultMsg.Text = "Please review the check list above and correct the problems reported"
        End If

    End Sub

    ''' <summary>
    ''' True when more than one row matches type and status, case-insensitively, and also Basis when
    ''' a subType is given.
    ''' </summary>
    Private Shared Function HasMultipleProductsByTypeWithStatus(ByVal products() As crmDBA.ClientDataSet.ClientProductsRow, ByVal type As String, ByVal subType As String, ByVal status As String) As Boolean
        Dim count As Int32 = 0

        For Each p In products
            'NOTE: the null and length checks handle if a subtype is or is not passed
            If String.Compare(p.Type, type, True) = 0 AndAlso String.Compare(p.Status, status, True) = 0 Then
                ' A row with no Basis, or a call with no subType, counts for any subtype. A
                ' product with a null Basis therefore counts toward both the ASU and the B&C
                ' limits.
                If p.IsBasisNull OrElse subType Is Nothing OrElse subType.Length = 0 Then
                    count = count + 1
                ElseIf String.Compare(p.Basis, subType, True) = 0 Then
                    count = count + 1
                End If
            End If
        Next

        ' Zero or one match passes; only two or more fail.
        Return count > 1
    End Function

    Private Sub SubmitCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitCase.Click
        If Not _isValid Then Return

        Dim submitURL As String = GlobalApp.User.GetValue("ExternalSubmissionURL", "")
        ' With no configured URL the click does nothing and shows no message.
        If submitURL.Length = 0 Then Return

        Dim clientref = GlobalApp.ClientData.ClientRef
        Dim companyRef = GlobalApp.User.GetValue("CompanyRef", "")

        ''//Save the client data
        If Not GlobalApp.ClientData.Save(True, "", True) Then
            MessageBox.Show("Error saving client data", "Error Saving Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ''//Display the submission tool page
        Dim form As New ExternalWebInputForm
        ' Values are appended as they stand. ClientRef "C1" with an empty CompanyRef gives
        ' "?ClientRef=C1&CompanyRef=".
        form.WebBrowser.Navigate(submitURL + "?ClientRef=" + clientref + "&CompanyRef=" + companyRef)


        ''//If we get here, we're assuming the submission tool and saving were both successful. Therefore
        ''//closing the tab for the case is the natural completion of the process. Unfortunately we cannot 
        ''//automatically close the screen, as it's synchronous
        form.ShowDialog()
        form.Dispose()
        Dim errors As String = Nothing
        ' Runs only after the dialog closes. A failed load shows the error text and stays on this
        ' screen.
        If Not GlobalApp.ClientData.Load(clientref, errors) Then
            MessageBox.Show(errors, "Error Loading Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Main.MoveToScreen("ClientContact", "")
    End Sub
End Class
