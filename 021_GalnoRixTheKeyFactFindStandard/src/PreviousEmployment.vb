''' <summary>
''' Lets the user view or edit up to three previous employment records, each with an occupation,
''' employer, start date and leave date. The constructor stores the Clone of each record it is
''' given, sets the read-only state and calls BindData to fill the controls. After that, each change
''' handler writes its control's value back into the matching record. The start dates drive the
''' slots: a start date later than one year before now opens the next slots, and an older one clears
''' and removes them. MandatoryExtender1 then decides whether OK is enabled, but only while the form
''' is editable.
''' </summary>
Public Class PreviousEmployment

#Region "Declarations"
    Private _dtEmploymentStart As Date
    Private _dtPreviousEmploymentStart As Date

    Private _objPrevEmp1 As PreviousEmploymentRecord
    Private _objPrevEmp2 As PreviousEmploymentRecord
    Private _objPrevEmp3 As PreviousEmploymentRecord
#End Region

#Region "Properties"
    Private mReadOnly As Boolean = False
    Public Property [ReadOnly] As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ' Besides storing the flag, this passes the form and btnCancel to the shared screen
            ' helper, which applies the read-only state to the controls.
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me, btnCancel)
        End Set
    End Property
#End Region

#Region "Constructors"
    Public Sub New(ByVal pstrTitle As String, _
                   ByVal pobjPrevEmp1 As PreviousEmploymentRecord, ByVal pobjPrevEmp2 As PreviousEmploymentRecord, _
                   ByVal pobjPrevEmp3 As PreviousEmploymentRecord, ByVal [ReadOnly] As Boolean)
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' This is set before BindData runs, because BindData and every handler check mReadOnly to
        ' decide whether to touch Enabled states and validation.
        Me.ReadOnly = [ReadOnly]
        'Add any initialization after the InitializeComponent() call.
        Me.Text = String.Format("{0} - {1}", Me.Text, pstrTitle)
        If Not pobjPrevEmp1 Is Nothing Then
            ' The form stores and edits the objects returned by Clone, not the objects the caller
            ' passed in.
            Me.PrevEmp1 = pobjPrevEmp1.Clone
        End If
        If Not pobjPrevEmp2 Is Nothing Then
            Me.PrevEmp2 = pobjPrevEmp2.Clone
        End If
        If Not pobjPrevEmp3 Is Nothing Then
            Me.PrevEmp3 = pobjPrevEmp3.Clone
        End If
        Me.BindData()
    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' Callers can read each slot, but only the form replaces it. Slots 2 and 3 can still be
    ''' Nothing when read, for example after an older start date in an earlier slot removed them.
    ''' </summary>
    Public Property PrevEmp1() As PreviousEmploymentRecord
        Get
            Return _objPrevEmp1
        End Get
        Private Set(ByVal value As PreviousEmploymentRecord)
            _objPrevEmp1 = value
        End Set
    End Property
    Public Property PrevEmp2() As PreviousEmploymentRecord
        Get
            Return _objPrevEmp2
        End Get
        Private Set(ByVal value As PreviousEmploymentRecord)
            _objPrevEmp2 = value
        End Set
    End Property
    Public Property PrevEmp3() As PreviousEmploymentRecord
        Get
            Return _objPrevEmp3
        End Get
        Private Set(ByVal value As PreviousEmploymentRecord)
            _objPrevEmp3 = value
        End Set
    End Property
#End Region

#Region "Methods"
    'Binds the data into the form
    Private Sub BindData()
        'Prev Employment 1
        If Not Me.PrevEmp1 Is Nothing Then
            Me.txtMorePrevOcc1.Text = Me.PrevEmp1.Occupation
            Me.txtMorePreEmp1.Text = Me.PrevEmp1.Employer
            Me.dteMorePrevEmpStart1.Text = Me.PrevEmp1.Started.ToString
            Me.dteMorePrevEmpLeft1.Text = Me.PrevEmp1.Left.ToString
        Else
            ' After binding, slot 1 always has a record, so its handlers have something to write
            ' to. Slots 2 and 3 are left Nothing and their controls are disabled until a recent
            ' start date creates them.
            Me.PrevEmp1 = New PreviousEmploymentRecord
        End If

        'Prev Employment 2
        If Not Me.PrevEmp2 Is Nothing Then
            Me.txtMorePrevOcc2.Text = Me.PrevEmp2.Occupation
            Me.txtMorePreEmp2.Text = Me.PrevEmp2.Employer
            Me.dteMorePrevEmpStart2.Text = Me.PrevEmp2.Started.ToString
            Me.dteMorePrevEmpLeft2.Text = Me.PrevEmp2.Left.ToString
        Else
            Me.txtMorePrevOcc2.Enabled = False
            Me.txtMorePreEmp2.Enabled = False
            Me.dteMorePrevEmpStart2.Enabled = False
            Me.dteMorePrevEmpLeft2.Enabled = False
        End If

        'Prev Employment 3
        If Not Me.PrevEmp3 Is Nothing Then
            Me.txtMorePrevOcc3.Text = Me.PrevEmp3.Occupation
            Me.txtMorePreEmp3.Text = Me.PrevEmp3.Employer
            Me.dteMorePrevEmpStart3.Text = Me.PrevEmp3.Started.ToString
            Me.dteMorePrevEmpLeft3.Text = Me.PrevEmp3.Left.ToString
        Else
            Me.txtMorePrevOcc3.Enabled = False
            Me.txtMorePreEmp3.Enabled = False
            Me.dteMorePrevEmpStart3.Enabled = False
            Me.dteMorePrevEmpLeft3.Enabled = False
        End If
        ' Validating right after binding sets OK's first state from the loaded values. In
        ' read-only mode both validation and the OK state are left alone.
        If Not Me.mReadOnly Then
            Me.MandatoryExtender1.ValidateAll()
            Me.btnOk.Enabled = Me.MandatoryExtender1.IsValid()
        End If
    End Sub

#End Region

#Region "Events"
    Private Sub dteMorePrevEmpStart1_Changed(ByVal sender As Object) Handles dteMorePrevEmpStart1.Changed
        If Me.dteMorePrevEmpStart1.HasValue Then
            Me.PrevEmp1.Started = Me.dteMorePrevEmpStart1.DateValue
            ' Example: a start date 8 months ago is later than Now.AddYears(-1), so slots 2 and 3
            ' get new records if they lack one. A date 14 months ago takes the ElseIf branch
            ' instead. Existing records are kept, along with their data.
            If Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1) Then
                If Me.PrevEmp2 Is Nothing Then Me.PrevEmp2 = New PreviousEmploymentRecord
                If Me.PrevEmp3 Is Nothing Then Me.PrevEmp3 = New PreviousEmploymentRecord
            ElseIf Me.dteMorePrevEmpStart1.DateValue <= DateAndTime.Now.AddYears(-1) Then
                ' The controls are cleared while PrevEmp2 and PrevEmp3 still exist, so any change
                ' events the clearing raises still have a record to write into. Only then are the
                ' records set to Nothing.
                Me.txtMorePrevOcc2.Text = ""
                Me.txtMorePreEmp2.Text = ""
                Me.dteMorePrevEmpStart2.Clear()
                Me.dteMorePrevEmpLeft2.Clear()
                Me.txtMorePrevOcc3.Text = ""
                Me.txtMorePreEmp3.Text = ""
                Me.dteMorePrevEmpStart3.Clear()
                Me.dteMorePrevEmpLeft3.Clear()
                Me.PrevEmp2 = Nothing
                Me.PrevEmp3 = Nothing
            End If
            If Not Me.mReadOnly Then
                ' All eight slot 2 and slot 3 controls use the same one-year test as the branch
                ' above. Controls are enabled exactly when their records were kept or created. In
                ' read-only mode the Enabled states are not changed.
                Me.txtMorePrevOcc2.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)
                Me.txtMorePreEmp2.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)
                Me.dteMorePrevEmpStart2.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)
                Me.dteMorePrevEmpLeft2.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)

                Me.txtMorePrevOcc3.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)
                Me.txtMorePreEmp3.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)
                Me.dteMorePrevEmpStart3.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)
                Me.dteMorePrevEmpLeft3.Enabled = Me.dteMorePrevEmpStart1.DateValue > DateAndTime.Now.AddYears(-1)

            End If
        End If
        ' This runs even when the picker has no value, so clearing slot 1's start date still
        ' revalidates the form.
        If Not Me.mReadOnly Then
            Me.MandatoryExtender1.ValidateAll()
        End If
    End Sub
    Private Sub dteMorePrevEmpStart2_Changed(ByVal sender As Object) Handles dteMorePrevEmpStart2.Changed
        If Me.dteMorePrevEmpStart2.HasValue Then
            Me.PrevEmp2.Started = Me.dteMorePrevEmpStart2.DateValue
            ' This is the same rule one level down: a recent slot 2 start opens slot 3 and creates
            ' its record only if it is missing. A start date a year old or older clears slot 3 and
            ' removes it.
            If Me.dteMorePrevEmpStart2.DateValue > DateAndTime.Now.AddYears(-1) And Me.PrevEmp3 Is Nothing Then
                Me.PrevEmp3 = New PreviousEmploymentRecord
            ElseIf Me.dteMorePrevEmpStart2.DateValue <= DateAndTime.Now.AddYears(-1) Then
                ' Slot 3's controls are cleared before PrevEmp3 is set to Nothing, for the same
                ' reason as in slot 1's handler.
                Me.txtMorePrevOcc3.Text = ""
                Me.txtMorePreEmp3.Text = ""
                Me.dteMorePrevEmpStart3.Clear()
                Me.dteMorePrevEmpLeft3.Clear()
                Me.PrevEmp3 = Nothing
            End If
            If Not Me.mReadOnly Then
                ' The enabled state of slot 3 follows slot 2's date alone, even if slot 1's date
                ' would have opened it.
                Me.txtMorePrevOcc3.Enabled = Me.dteMorePrevEmpStart2.DateValue > DateAndTime.Now.AddYears(-1)
                Me.txtMorePreEmp3.Enabled = Me.dteMorePrevEmpStart2.DateValue > DateAndTime.Now.AddYears(-1)
                Me.dteMorePrevEmpStart3.Enabled = Me.dteMorePrevEmpStart2.DateValue > DateAndTime.Now.AddYears(-1)
                Me.dteMorePrevEmpLeft3.Enabled = Me.dteMorePrevEmpStart2.DateValue > DateAndTime.Now.AddYears(-1)
            End If
        End If
        If Not Me.mReadOnly Then
            Me.MandatoryExtender1.ValidateAll()
        End If
    End Sub
    Private Sub dteMorePrevEmpStart3_Changed(ByVal sender As Object) Handles dteMorePrevEmpStart3.Changed
        If Me.dteMorePrevEmpStart3.HasValue Then
            ' Slot 3 is the last slot, so its start date only updates the record and revalidates.
            ' No other slot depends on it.
            Me.PrevEmp3.Started = Me.dteMorePrevEmpStart3.DateValue
        End If
        If Not Me.mReadOnly Then
            Me.MandatoryExtender1.ValidateAll()
        End If
    End Sub
    Private Sub dteMorePrevEmpLeft1_Changed(ByVal sender As Object) Handles dteMorePrevEmpLeft1.Changed
        ' The leave-date handlers, unlike the start-date handlers, store DateValue without
        ' checking HasValue and do not call ValidateAll.
        Me.PrevEmp1.Left = Me.dteMorePrevEmpLeft1.DateValue
    End Sub
    Private Sub dteMorePrevEmpLeft2_Changed(ByVal sender As Object) Handles dteMorePrevEmpLeft2.Changed
        Me.PrevEmp2.Left = Me.dteMorePrevEmpLeft2.DateValue
    End Sub
    Private Sub dteMorePrevEmpLeft3_Changed(ByVal sender As Object) Handles dteMorePrevEmpLeft3.Changed
        Me.PrevEmp3.Left = Me.dteMorePrevEmpLeft3.DateValue
    End Sub
    ''' <summary>
    ''' Each text handler copies the control's text into the matching record field as it changes.
    ''' The slot 2 and slot 3 handlers rely on their record existing whenever the text changes.
    ''' </summary>
    Private Sub txtMorePrevOcc1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMorePrevOcc1.TextChanged
        Me.PrevEmp1.Occupation = Me.txtMorePrevOcc1.Text
    End Sub
    Private Sub txtMorePreEmp1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMorePreEmp1.TextChanged
        Me.PrevEmp1.Employer = Me.txtMorePreEmp1.Text
    End Sub
    Private Sub txtMorePrevOcc2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMorePrevOcc2.TextChanged
        Me.PrevEmp2.Occupation = Me.txtMorePrevOcc2.Text
    End Sub
    Private Sub txtMorePreEmp2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMorePreEmp2.TextChanged
        Me.PrevEmp2.Employer = Me.txtMorePreEmp2.Text
    End Sub
    Private Sub txtMorePrevOcc3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMorePrevOcc3.TextChanged
        Me.PrevEmp3.Occupation = Me.txtMorePrevOcc3.Text
    End Sub
    Private Sub txtMorePreEmp3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMorePreEmp3.TextChanged
        Me.PrevEmp3.Employer = Me.txtMorePreEmp3.Text
    End Sub
    ''' <summary>
    ''' The extender raises this while it validates. Recomputing IsValid here keeps OK enabled only
    ''' while all mandatory fields pass, and only while the form is editable.
    ''' </summary>
    Private Sub MandatoryExtender1_ControlValidating() Handles MandatoryExtender1.ControlValidating
        If Not Me.mReadOnly Then
            Me.btnOk.Enabled = Me.MandatoryExtender1.IsValid
        End If
    End Sub
#End Region
End Class
