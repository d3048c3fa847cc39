' Decides whether a TelbeRel illustration's status change may be submitted, and submits it. The
' constructor runs both checks once, in order: the status-transition rule first, then form
' validation only if that rule passed, so error markers appear only for a permitted change. The
' public query functions just report those stored flags, so after the form changes a new Submitter
' is needed. PostData copies the form's status into the product row and calls the client data
' submission.
Namespace CorporateProductDetail.TelbeRel
Public Class Submitter
    Private _data As ProductInfo

    Private isCriteriaCorrectFlag As Boolean
    Private isValidFlag As Boolean

    Public Sub New(ByVal data As ProductInfo)
        _data = data

        ' _data must be set before this call, because both checks read the form and rows through
        ' it.
        isCriteriaCorrectFlag = _IsCriteriaCorrect()

        If (isCriteriaCorrectFlag = False) Then
            isValidFlag = False
        Else
            isValidFlag = _IsValid()
        End If
        
    End Sub

    Public Function IsOkToPost() As Boolean
        ' Both flags are already computed, so the non-short-circuit And costs nothing; isValidFlag
        ' is False whenever the criteria fail.
        Return isCriteriaCorrectFlag And isValidFlag
    End Function

    Public Function IsValid() As Boolean
        Return isValidFlag
    End Function

    Public Function IsCriteriaCorrect() As Boolean
        Return isCriteriaCorrectFlag
    End Function

    Private Function _IsCriteriaCorrect() As Boolean
        Dim illustratioStatus = _data.CurrentInstanceOfForm.StatusList.Text.ToLower()
        Dim productStatus = _data.ProductRecord.Status.ToLower()

        ' The comparison ignores case, so a form status of "Submitted" against a record status of
        ' "submitted" counts as no change and is refused.
        If (illustratioStatus = productStatus) Then
            Return False
        End If

        ' Covers when there is no status or anything else other than what is listed
        If illustratioStatus = "waiting for start date" _
            Or illustratioStatus = "submitted" _
            Or illustratioStatus = "exchanged" _
            Or illustratioStatus = "completed" _
            Or illustratioStatus = "in force" Then
            Return True
        End If

        ' Example: the form status "not proceeded with" passes when the record status is "waiting
        ' for start date" or "submitted"; with a record status of "in force" it reaches the final
        ' Return False.
        If illustratioStatus = "not proceeded with" _
            And productStatus = "waiting for start date" Then
            Return True
        End If

        If illustratioStatus = "not proceeded with" _
            And productStatus = "submitted" Then
            Return True
        End If

        Return False
    End Function

    Public Function PostData() As Boolean
        Try
            ' The form text is stored with its original casing, and the row keeps this new status
            ' even if the submission below throws. On an exception the function ends without a
            ' Return and so yields False.
            _data.ProductRecord.Status = _data.CurrentInstanceOfForm.StatusList.Text
            Return GlobalApp.ClientData.SubmitTelbeRelIllustrationData(_data.ProductRecord.ID)
        Catch ex As Exception
            Dim errorMsg = String.Format("TelbeRel Illustration clientref [{0}] productid [{1}]{2}{3}", _data.ProductRecord.ClientRef, _data.ProductRecord.ID, Environment.NewLine, ex.ToString)
            GlobalFunctions.LogError(errorMsg, False, True)
            GlobalApp.AddMIerror(errorMsg, "")
        End Try
    End Function

    Private Function _IsValid() As Boolean
        Dim valid As Boolean = True

        Dim appDate As Date? = Nothing

        ' Takes the form's AppDate when a mortgage row exists and the InsSum summary's AppDate
        ' otherwise; with no date, no field checks run and the result stays True.
        If (Not _data.MortageRecord Is Nothing) Then
            If (_data.CurrentInstanceOfForm.AppDate.HasValue) Then
                appDate = _data.CurrentInstanceOfForm.AppDate.DateValue
            End If
        ElseIf (_data.CurrentInstanceOfForm.InsSum.AppDate.HasValue) Then
            appDate = _data.CurrentInstanceOfForm.InsSum.AppDate.DateValue
        End If

        If (appDate.HasValue) Then
            Dim corporateControl As UserControl = _data.CurrentInstanceOfForm.CorporateSpecificControl

            ' Both checks always run, so the product type error and the provider error can be
            ' shown together.
            If (corporateControl.IsValid() = False) Then
                valid = False
            End If

            If (String.IsNullOrEmpty(_data.CurrentInstanceOfForm.Provider.Text.Trim())) Then
                _data.CurrentInstanceOfForm.ErrorProv.SetError(_data.CurrentInstanceOfForm.Provider, "When you have an application date then the Provider Name is required.")
                valid = False
            End If
        End If

        Return valid
    End Function
End Class
End Namespace
