' Date entry control in which a text box holds the value and a date picker and a today link write
' into it. Both write the text as dd/MM/yyyy HH:mm when DisplayTime is set, otherwise as a short
' date, then raise Changed. On validation the typed text is pushed into the picker and checked for
' length, parseability and the enabled rules: not in the past, not in the future, not more than a
' year ago. A failed check shows a message and cancels the focus change. The DateValue and
' DateString setters record m_OrigValue, so the past and future rules skip a value that was loaded
' and left unchanged.
Option Explicit On 
Public Class DateLookup
    Inherits System.Windows.Forms.UserControl
    Public Event Changed(ByVal sender As Object)
    Private m_bFutureDate As Boolean
    Private m_OrigValue As String
    Private m_DontAllowFutureDates As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set while validation copies the typed date into the picker, so the picker's ValueChanged
    ''' handler does not overwrite the text the user typed.
    ''' </summary>
    Private mIgnoreDateTimePicker1ValueChange As Boolean = False

    Private _DisplayTime As Boolean
    Public Property DisplayTime() As Boolean
        Get
            Return _DisplayTime
        End Get
        Set(ByVal Value As Boolean)
            _DisplayTime = Value
        End Set
    End Property

    Private _NotMoreThan12MonthsAgo As Boolean
    Public Property NotMoreThan12MonthsAgo() As Boolean
        Get
            Return _NotMoreThan12MonthsAgo
        End Get
        Set(ByVal Value As Boolean)
            _NotMoreThan12MonthsAgo = Value
        End Set
    End Property

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        If mIgnoreDateTimePicker1ValueChange Then Exit Sub

        ' The old text is compared only to decide focus; Changed is raised in Finally even when
        ' the text is unchanged or Focus throws.
        Dim savedString As String = txtDate.Text
        If Me.DisplayTime Then
            txtDate.Text = DateTimePicker1.Value.ToString("dd/MM/yyyy HH:mm")
        Else
            txtDate.Text = DateTimePicker1.Value.Date.ToShortDateString
        End If

        Try

            If savedString <> txtDate.Text Then
                txtDate.Focus()
            End If
        Catch ex As Exception
        Finally
            RaiseEvent Changed(Me)
        End Try

    End Sub

    Private Sub txtDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.LostFocus
        ' Passes the inner text box's loss of focus on as the control's own LostFocus, so that
        ' host forms see it.
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>
    ''' Handles the control's own Validating event, so it runs when focus leaves the whole control.
    ''' </summary>
    Private Sub txtDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
        Dim ex As Exception
        'strip out the time since date time picker only allows selection of date
        If IsDate(txtDate.Text) And Len(txtDate.Text) > 5 Then
            'only set value if going to change, to avoid cursor jumping to end of string
            If CDate(txtDate.Text) <> DateTimePicker1.Value Then
                'check date is not outside range in picker
                Try
                    ' The picker cannot hold dates outside this range, so such dates are rejected
                    ' before assignment; any conversion error is swallowed by the empty Catch.
                    If CDate(txtDate.Text) > CDate("01/01/1900") And _
                        CDate(txtDate.Text) < CDate("01/01/2150") Then
                        mIgnoreDateTimePicker1ValueChange = True
                        DateTimePicker1.Value = CDate(txtDate.Text)
                    Else
                        crmDBA.DataAccess.MsgBox("Please check date entered", vbInformation + vbOKOnly, "The Key")
                        e.Cancel = True
                        Exit Sub
                    End If
                Catch ex
                Finally
                    ' Runs on every exit path, including the Exit Sub in the Else branch, so the
                    ' flag never stays set.
                    mIgnoreDateTimePicker1ValueChange = False
                End Try
            End If
        End If
        ' Text of one to five characters is rejected as too short. Empty text passes every check
        ' below, so the date is optional.
        If txtDate.Text.Length > 0 And txtDate.Text.Length < 6 Then
            crmDBA.DataAccess.MsgBox("Please check date entered, the format should be dd/mm/yyyy", vbInformation + vbOKOnly, "The Key")
            e.Cancel = True
            Exit Sub
        End If

        ' Red marks unparseable text; it returns to black only once this check passes.
        If Not IsDate(txtDate.Text) And (txtDate.Text <> "") Then
            txtDate.ForeColor = Drawing.Color.Red
            crmDBA.DataAccess.MsgBox("Please check date entered, the format should be dd/mm/yyyy", vbInformation + vbOKOnly, "The Key")
            e.Cancel = True
            Exit Sub
        End If

        txtDate.ForeColor = Drawing.Color.Black

        ' A missing or unparseable AllowApplicationDateInPast setting leaves allowPastDate False.
        ' Text equal to m_OrigValue is skipped, so a past date loaded by code can be kept.
        If m_bFutureDate And txtDate.Text <> "" Then
            If txtDate.Text <> m_OrigValue Then
                Dim allowPastDate As Boolean
                Boolean.TryParse(GlobalApp.User.GetValue("AllowApplicationDateInPast", "False"), allowPastDate)
                ' Today is midnight, so a time later today is not treated as past.
                If CDate(txtDate.Text) < Today Then
                    If Not allowPastDate Then
                        crmDBA.DataAccess.MsgBox("Please check date entered, date should not be in the past", vbInformation + vbOKOnly, "The Key")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If
        If m_DontAllowFutureDates And txtDate.Text <> "" Then
            If txtDate.Text <> m_OrigValue Then
                ' Only the date part is compared, so a time later today is allowed.
                If CDate(txtDate.Text).Date > Today Then
                    crmDBA.DataAccess.MsgBox("Please check date entered, date should not be in the future", vbInformation + vbOKOnly, "The Key")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Measured from one year before Now. TimeSpan.Days truncates toward zero, so only a gap of
        ' a whole day fails. At 10:00, the date one year ago today is 10 hours before the cutoff,
        ' Days is 0, and it is accepted. A day earlier is 34 hours before, Days is -1, and it is
        ' rejected. This check ignores m_OrigValue.
        If _NotMoreThan12MonthsAgo And txtDate.Text <> "" Then
            Dim Date1 As Date = CDate(txtDate.Text)
            Dim Date2 As Date = Now
            Dim DateDiff As TimeSpan = Date1.Subtract(Date2.AddYears(-1))
            If DateDiff.Days < 0 Then
                crmDBA.DataAccess.MsgBox("Please check date entered, date can not be more than 12 months ago", vbInformation + vbOKOnly, "The Key")
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Raised only when every check has passed.
        RaiseEvent Changed(Me)

    End Sub

    Private Sub DateLookup_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Validated
        ' Normalises accepted input to the same format the setters write.
        If IsDate(txtDate.Text) Then
            If Me.DisplayTime Then
                txtDate.Text = CDate(Me.txtDate.Text).ToString("dd/MM/yyyy HH:mm")
            Else
                txtDate.Text = CDate(txtDate.Text).ToShortDateString
            End If
        End If
    End Sub

    Public Property DontAllowFutureDates() As Boolean
        Get
            Return m_DontAllowFutureDates
        End Get
        Set(ByVal Value As Boolean)
            m_DontAllowFutureDates = Value
        End Set
    End Property

    Public Property FutureDate() As Boolean
        Get
            Return m_bFutureDate
        End Get
        Set(ByVal Value As Boolean)
            m_bFutureDate = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DateValue() As DateTime
        Get
            ' Returns the DateTime default when the text is empty or unparseable, so callers
            ' should test HasValue.
            If txtDate.Text = String.Empty Or CheckDate() = False Then
                Return Nothing
            Else
                Return CDate(txtDate.Text)
            End If
        End Get
        Set(ByVal Value As DateTime)
            Try
                If Me.DisplayTime Then
                    txtDate.Text = Value.ToString("dd/MM/yyyy HH:mm")
                Else
                    txtDate.Text = Value.Date.ToShortDateString
                End If
                ' Records the loaded text so that validation treats it as unchanged.
                m_OrigValue = txtDate.Text
                RaiseEvent Changed(Me)
            Catch ex As Exception
                crmDBA.DataAccess.MsgBox(ex.ToString, vbInformation + vbOKOnly, "The Key")
            End Try
        End Set
    End Property

    Public Property DateString() As String
        Get
            Return txtDate.Text
        End Get
        Set(ByVal Value As String)
            Try
                ' A non-date value, including an empty string, is ignored: the text, m_OrigValue
                ' and events stay untouched. Use Clear to empty the control.
                If IsDate(Value) Then
                    If Me.DisplayTime Then
                        txtDate.Text = CDate(Value).ToString("dd/MM/yyyy HH:mm")
                    Else
                        txtDate.Text = CDate(Value).ToShortDateString
                    End If
                    m_OrigValue = txtDate.Text
                    RaiseEvent Changed(Me)
                End If
            Catch ex As Exception
                crmDBA.DataAccess.MsgBox(ex.ToString, vbInformation + vbOKOnly, "The Key")
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Routes Text through DateString, so it follows the same parsing and formatting rules.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return Me.DateString
        End Get
        Set(ByVal Value As String)
            Me.DateString = Value
        End Set
    End Property

    'Verifica si el formato de fecha es correcto
    Public Function CheckDate() As Boolean
        ' IsDate parses with the current culture settings.
        CheckDate = IsDate(txtDate.Text)
    End Function

    Private Sub lnkToday_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkToday.LinkClicked
        If Me.DisplayTime Then
            ' Does not update m_OrigValue, so the past and future checks still apply to this
            ' value.
            txtDate.Text = Now.ToString("dd/MM/yyyy HH:mm")
        Else
            txtDate.Text = Now.Date.ToShortDateString
        End If
        Try
            txtDate.Focus()
        Catch ex As Exception
        Finally
            RaiseEvent Changed(Me)
        End Try

    End Sub

    Private Sub DateLookup_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Below this width the text box fills the control; the today link takes a tab stop only if
        ' its left edge lies within the width.
        If Me.Width < 104 Then
            txtDate.Dock = DockStyle.Fill
        Else
            txtDate.Dock = DockStyle.None
        End If
        lnkToday.TabStop = (Me.Width > lnkToday.Left)
    End Sub

    Public Sub Clear()
        txtDate.Text = Nothing
        ' Resetting the original to empty keeps later edits comparable to the cleared state.
        m_OrigValue = txtDate.Text
        RaiseEvent Changed(Me)
    End Sub

    Public ReadOnly Property HasValue() As Boolean
        Get
            Return IsDate(Me.Text)
        End Get
    End Property


    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Blocks user input only; the DateValue, DateString and Clear members still change the
            ' text.
            mReadOnly = Value
            txtDate.ReadOnly = mReadOnly
            DateTimePicker1.Enabled = Not mReadOnly
            lnkToday.Enabled = Not mReadOnly
        End Set
    End Property

End Class
