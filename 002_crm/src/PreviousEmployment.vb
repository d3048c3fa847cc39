' Edits up to three previous-employment records in a dialog: the constructor stores clones of the
' caller's records and fills the controls through BindData, and the change handlers then write
' each edit back into PrevEmp1, PrevEmp2 and PrevEmp3, which the caller reads after the dialog
' closes. Records two and three exist only while the start date of the record before them falls
' within the past year; otherwise their controls are cleared, disabled and the record is set to
' Nothing. When the form is not read-only, each edit reruns MandatoryExtender1 validation, and
' btnOk is enabled only while the extender reports the form valid.
Imports crmDBA
Imports crmCommon.MainForm

Public Class PreviousEmployment

    ''' <summary>
    ''' When True, the handlers and BindData leave control enabling and mandatory-field validation
    ''' alone, so btnOk keeps whatever state ScreenUtils.SetReadOnly gave it.
    ''' </summary>
    Private mReadOnly As Boolean = False

    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ScreenUtils.SetReadOnly(mReadOnly, Me, btnCancel)
        End Set
    End Property

    Dim _dtEmploymentStart As Date
    Dim _dtPreviousEmploymentStart As Date

    Public Sub New(ByVal pstrTitle As String, _
                   ByVal pobjPrevEmp1 As PreviousEmploymentRecord, _
                   ByVal pobjPrevEmp2 As PreviousEmploymentRecord, _
                   ByVal pobjPrevEmp3 As PreviousEmploymentRecord, _
                   ByVal [ReadOnly] As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Set before BindData runs, because BindData reads mReadOnly to decide whether to validate
        ' and enable btnOk.
        Me.[ReadOnly] = [ReadOnly]

        ' The caller's title is appended to the designer caption, e.g. a caption "Previous
        ' Employment" with title "Applicant" becomes "Previous Employment - Applicant".
        Me.Text = String.Format("{0} - {1}", Me.Text, pstrTitle)

        ' The form keeps the objects returned by Clone, not the ones passed in; a Nothing argument
        ' leaves that slot Nothing for BindData to handle.
        If (Not pobjPrevEmp1 Is Nothing) Then
            PrevEmp1 = pobjPrevEmp1.Clone
        End If
        If (Not pobjPrevEmp2 Is Nothing) Then
            PrevEmp2 = pobjPrevEmp2.Clone
        End If
        If (Not pobjPrevEmp3 Is Nothing) Then
            PrevEmp3 = pobjPrevEmp3.Clone
        End If
        BindData()

    End Sub

    Private _objPrevEmp1 As PreviousEmploymentRecord
    Private _objPrevEmp2 As PreviousEmploymentRecord
    Private _objPrevEmp3 As PreviousEmploymentRecord
    ''' <summary>
    ''' The setters are private, so only this form decides when a slot holds a record, an empty
    ''' record or Nothing.
    ''' </summary>
    Public Property PrevEmp1() As PreviousEmploymentRecord
        Get
            Return _objPrevEmp1
        End Get
        Private Set(ByVal pObj As PreviousEmploymentRecord)
            _objPrevEmp1 = pObj
        End Set
    End Property
    Public Property PrevEmp2() As PreviousEmploymentRecord
        Get
            Return _objPrevEmp2
        End Get
        Private Set(ByVal pobj As PreviousEmploymentRecord)
            _objPrevEmp2 = pobj
        End Set
    End Property
    Public Property PrevEmp3() As PreviousEmploymentRecord
        Get
            Return _objPrevEmp3
        End Get
        Private Set(ByVal pobj As PreviousEmploymentRecord)
            _objPrevEmp3 = pobj
        End Set
    End Property



    ''' <summary>
    ''' After this runs, PrevEmp1 is never Nothing, while PrevEmp2 and PrevEmp3 may be; the handlers
    ''' for section one rely on that and write to it without checking.
    ''' </summary>
    Private Sub BindData()

        ' First previous employment
        If Not (PrevEmp1 Is Nothing) Then
            txtMorePrevOcc1.Text = PrevEmp1.Occupation
            txtMorePreEmp1.Text = PrevEmp1.Employer
            dteMorePrevEmpStart1.Text = PrevEmp1.Started.ToString()
            dteMorePrevEmpLeft1.Text = PrevEmp1.Left.ToString()

        Else
            ' No first record was supplied, so an empty one is created for the section-one
            ' handlers to fill in.
            PrevEmp1 = New PreviousEmploymentRecord
        End If

        ' Second previous employment
        If Not (PrevEmp2 Is Nothing) Then
            txtMorePrevOcc2.Text = PrevEmp2.Occupation
            txtMorePreEmp2.Text = PrevEmp2.Employer
            dteMorePrevEmpStart2.Text = PrevEmp2.Started.ToString()
            dteMorePrevEmpLeft2.Text = PrevEmp2.Left.ToString()
        Else
            ' With no second record, its controls stay disabled until a recent start date in
            ' section one enables them.
            txtMorePrevOcc2.Enabled = False
            txtMorePreEmp2.Enabled = False
            dteMorePrevEmpStart2.Enabled = False
            dteMorePrevEmpLeft2.Enabled = False
        End If

        ' Third previous employment
        If Not (PrevEmp3 Is Nothing) Then
            txtMorePrevOcc3.Text = PrevEmp3.Occupation
            txtMorePreEmp3.Text = PrevEmp3.Employer
            dteMorePrevEmpStart3.Text = PrevEmp3.Started.ToString()
            dteMorePrevEmpLeft3.Text = PrevEmp3.Left.ToString()
        Else
            txtMorePrevOcc3.Enabled = False
            txtMorePreEmp3.Enabled = False
            dteMorePrevEmpStart3.Enabled = False
            dteMorePrevEmpLeft3.Enabled = False
        End If

        ' Runs validation once at load so btnOk reflects the bound values before the user edits
        ' anything.
        If Not mReadOnly Then

            MandatoryExtender1.ValidateAll()
            btnOk.Enabled = MandatoryExtender1.IsValid()

        End If

    End Sub


#Region " Change events "


    '  Return the date value to the caller
    Private Sub dteMorePrevEmpStart1_Changed(ByVal sender As System.Object) _
            Handles dteMorePrevEmpStart1.Changed

        ' Only a date the user has entered counts; a cleared control skips the section logic and
        ' just revalidates.
        If Me.dteMorePrevEmpStart1.HasValue Then
            PrevEmp1.Started = dteMorePrevEmpStart1.DateValue
            ' Are previous employment section needs to come into play ?
            If dteMorePrevEmpStart1.DateValue > Now.AddYears(-1) Then
                ' A start less than one year before now means sections two and three are needed,
                ' e.g. a start eight months ago creates empty records there, while a start two
                ' years ago takes the branch below.
                If PrevEmp2 Is Nothing Then PrevEmp2 = New PreviousEmploymentRecord()
                If PrevEmp3 Is Nothing Then PrevEmp3 = New PreviousEmploymentRecord()
            ElseIf dteMorePrevEmpStart1.DateValue <= Now.AddYears(-1) Then
                ' date > 1 year, clear the 2nd and 3rd branches
                txtMorePrevOcc2.Text = ""
                ' The controls are cleared before the records are set to Nothing, so handlers
                ' fired by the clearing still write into the old records rather than a missing
                ' one.
                txtMorePreEmp2.Text = ""
                dteMorePrevEmpStart2.Clear()
                dteMorePrevEmpLeft2.Clear()
                txtMorePrevOcc3.Text = ""
                txtMorePreEmp3.Text = ""
                dteMorePrevEmpStart3.Clear()
                dteMorePrevEmpLeft3.Clear()

                ' Dropping the records means the caller gets Nothing for these sections.
                PrevEmp2 = Nothing
                PrevEmp3 = Nothing

            End If

            ' The enabled state repeats the same one-year test, so sections two and three become
            ' editable exactly when their records exist.
            If Not (mReadOnly) Then
                ' Enable the prev employment 2 screen
                txtMorePrevOcc2.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)
                txtMorePreEmp2.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)
                dteMorePrevEmpStart2.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)
                dteMorePrevEmpLeft2.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)

                txtMorePrevOcc3.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)
                txtMorePreEmp3.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)
                dteMorePrevEmpStart3.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)
                dteMorePrevEmpLeft3.Enabled = dteMorePrevEmpStart1.DateValue > Now.AddYears(-1)
            End If
        End If


        ' Runs even when no date is present, so clearing the start date still updates the
        ' mandatory checks.
        If Not (mReadOnly) Then

            MandatoryExtender1.ValidateAll()
        End If

    End Sub


    Private Sub dteMorePrevEmpStart2_Changed(ByVal sender As System.Object) _
            Handles dteMorePrevEmpStart2.Changed

        ' Mirrors the section-one handler one level down, where only section three depends on this
        ' date.
        If Me.dteMorePrevEmpStart2.HasValue Then
            PrevEmp2.Started = dteMorePrevEmpStart2.DateValue


            ' A third record is created only if none exists yet, so data already typed into
            ' section three is kept.
            If dteMorePrevEmpStart2.DateValue > Now.AddYears(-1) And PrevEmp3 Is Nothing Then
                If PrevEmp3 Is Nothing Then
                    PrevEmp3 = New PreviousEmploymentRecord()
                End If
            ElseIf dteMorePrevEmpStart2.DateValue <= Now.AddYears(-1) Then
                ' date > 1 year, clear the 3rd branch
                txtMorePrevOcc3.Text = ""
                txtMorePreEmp3.Text = ""
                dteMorePrevEmpStart3.Clear()
                dteMorePrevEmpLeft3.Clear()

                ' A start of a year or more ago removes the third record entirely.
                PrevEmp3 = Nothing

            End If

            If Not (mReadOnly) Then
                ' Enable the prev employment 3 screen
                txtMorePrevOcc3.Enabled = dteMorePrevEmpStart2.DateValue > Now.AddYears(-1)
                txtMorePreEmp3.Enabled = dteMorePrevEmpStart2.DateValue > Now.AddYears(-1)
                dteMorePrevEmpStart3.Enabled = dteMorePrevEmpStart2.DateValue > Now.AddYears(-1)
                dteMorePrevEmpLeft3.Enabled = dteMorePrevEmpStart2.DateValue > Now.AddYears(-1)

            End If
        End If

        If Not mReadOnly Then
            MandatoryExtender1.ValidateAll()
        End If

    End Sub


    Private Sub dteMorePrevEmpStart3_Changed(ByVal sender As System.Object) _
    Handles dteMorePrevEmpStart3.Changed

        ' Section three is the last, so its start date only updates the record and triggers
        ' validation.
        If Me.dteMorePrevEmpStart3.HasValue Then
            PrevEmp3.Started = dteMorePrevEmpStart3.DateValue
            ' nothing to show anymore
        End If

        If Not mReadOnly Then
            MandatoryExtender1.ValidateAll()
        End If
    End Sub

    Private Sub dteMorePrevEmpLeft1_Changed(ByVal sender As System.Object) _
    Handles dteMorePrevEmpLeft1.Changed
        ' No Nothing check is needed here because BindData always leaves a first record in place.
        PrevEmp1.Left = dteMorePrevEmpLeft1.DateValue

    End Sub

    Private Sub dteMorePrevEmpLeft2_Changed(ByVal sender As System.Object) _
    Handles dteMorePrevEmpLeft2.Changed
        ' Section two may have been dropped by the one-year rule, so the date is stored only while
        ' a record exists.
        If Not IsNothing(PrevEmp2) Then
            PrevEmp2.Left = dteMorePrevEmpLeft2.DateValue
        End If

    End Sub

    Private Sub dteMorePrevEmpLeft3_Changed(ByVal sender As System.Object) _
    Handles dteMorePrevEmpLeft3.Changed

        If Not IsNothing(PrevEmp3) Then
            PrevEmp3.Left = dteMorePrevEmpLeft3.DateValue
        End If
    End Sub


    Private Sub txtMorePrevOcc1_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtMorePrevOcc1.TextChanged
        ' Text edits are copied straight into the record on every change, so the properties always
        ' hold the current text.
        PrevEmp1.Occupation = txtMorePrevOcc1.Text

    End Sub

    Private Sub txtMorePreEmp1_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtMorePreEmp1.TextChanged
        PrevEmp1.Employer = txtMorePreEmp1.Text
    End Sub

    Private Sub txtMorePrevOcc2_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtMorePrevOcc2.TextChanged
        PrevEmp2.Occupation = txtMorePrevOcc2.Text
    End Sub

    Private Sub txtMorePreEmp2_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtMorePreEmp2.TextChanged
        PrevEmp2.Employer = txtMorePreEmp2.Text

    End Sub
    Private Sub txtMorePrevOcc3_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtMorePrevOcc3.TextChanged
        PrevEmp3.Occupation = txtMorePrevOcc3.Text
    End Sub

    Private Sub txtMorePreEmp3_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtMorePreEmp3.TextChanged
        PrevEmp3.Employer = txtMorePreEmp3.Text

    End Sub


#End Region


    ''' <summary>
    ''' Raised while the extender validates a control; it keeps btnOk tied to the extender's overall
    ''' result after each check.
    ''' </summary>
    Private Sub MandatoryExtender1_ControlValidating() Handles MandatoryExtender1.ControlValidating
        If Not (mReadOnly) Then
            btnOk.Enabled = MandatoryExtender1.IsValid()
        End If
    End Sub

End Class
