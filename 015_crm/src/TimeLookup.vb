' Provides a time-of-day entry control built from a date-time picker (dtp) that holds the value, a
' text box (txtBlanker) laid over it while no time is set, and a combo (cboTimes) offering
' half-hour times. Hours, Minutes, TimeOfDay, TimeString, typing, the combo and the Delete key all
' write the value into dtp, always on the fixed date 1 Jan 1900, and keep mTimeIsSet and the
' blanker's visibility in step. Each change ends in OnTimeChanged, raised either directly or by
' dtp_ValueChanged. When code writes dtp.Value and raises the event itself, it first sets
' mIgnoreNextValueChangedEvent so dtp_ValueChanged does not raise the event a second time.
Imports System.Windows.Forms

#Region " TimeLookup "

Public Class TimeLookup

#Region " Variables "

    ''' <summary>
    ''' False while the blanker covers the picker; getters then read midnight and TimeString reads
    ''' "".
    ''' </summary>
    Private mTimeIsSet As Boolean = False
    ''' <summary>
    ''' True only inside ShowDropDown, so that presetting the combo's text is not taken as the user
    ''' picking a time.
    ''' </summary>
    Private mShowingDropDown As Boolean
    ''' <summary>
    ''' Consumed and reset by the next dtp_ValueChanged.
    ''' </summary>
    Private mIgnoreNextValueChangedEvent As Boolean = False

#End Region

#Region " Events "

    Public Event OnTimeChanged()

#End Region

#Region " Event Handlers "

    Private Sub TimeLookup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' populate the combo
        cboTimes_Populate()

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Fills the combo with 48 "HH:MM" items, from "00:00" to "23:30" in 30-minute steps;
    ''' cboTimes_SelectedIndexChanged parses by these fixed positions.
    ''' </summary>
    Private Sub cboTimes_Populate()
        Dim Hrs As Integer
        Dim Mins As Integer

        With cboTimes.Items

            For Hrs = 0 To 23
                For Mins = 0 To 30 Step 30
                    .Add(String.Format("{0:00}:{1:00}", Hrs, Mins))
                Next
            Next

        End With
    End Sub

    Public ReadOnly Property TimeIsSet() As Boolean
        Get
            Return mTimeIsSet
        End Get
    End Property

    ''' <summary>
    ''' Sets dtp to midnight when no time is set, so the getters return 0 instead of a leftover
    ''' value.
    ''' </summary>
    Private Sub CheckTimeIsSet()
        If Not mTimeIsSet Then
            mIgnoreNextValueChangedEvent = True
            dtp.Value = New Date(1900, 1, 1, 0, 0, 0)
            mIgnoreNextValueChangedEvent = False
        End If
    End Sub

    Public Sub ClearTime()
        txtBlanker.Text = ""
        txtBlanker.Visible = True
        mTimeIsSet = False
        RaiseEvent OnTimeChanged()
    End Sub

    Public Property Hours() As Integer
        Get
            CheckTimeIsSet()
            Return dtp.Value.Hour
        End Get
        Set(ByVal Value As Integer)
            Try

                Dim mins As Integer = dtp.Value.Minute
                ' With no time set, the old minutes are dropped: setting Hours = 9 on a blank
                ' control gives 09:00.
                If Not mTimeIsSet Then mins = 0

                mIgnoreNextValueChangedEvent = True
                dtp.Value = New Date(1900, 1, 1, Value, mins, 0)

                txtBlanker.Visible = False
                mTimeIsSet = True
                RaiseEvent OnTimeChanged()

            Catch ex As Exception
                ' Out-of-range values such as 24 make the Date constructor fail, and that failure
                ' is rethrown with this message.
                Throw New Exception("Invalid hours")
            End Try
        End Set
    End Property

    Public Property Minutes() As Integer
        Get
            CheckTimeIsSet()
            Return dtp.Value.Minute
        End Get
        Set(ByVal Value As Integer)
            Try

                Dim hours As Integer = dtp.Value.Hour
                ' With no time set, setting Minutes = 15 gives 00:15.
                If Not mTimeIsSet Then hours = 0


                mIgnoreNextValueChangedEvent = True
                dtp.Value = New Date(1900, 1, 1, hours, Value, 0)

                txtBlanker.Visible = False
                mTimeIsSet = True
                RaiseEvent OnTimeChanged()

            Catch ex As Exception
                Throw New Exception("Invalid minutes")
            End Try
        End Set
    End Property

    Public Property TimeOfDay() As TimeSpan
        Get
            CheckTimeIsSet()
            Return dtp.Value.TimeOfDay
        End Get
        Set(ByVal Value As TimeSpan)
            Try

                mIgnoreNextValueChangedEvent = True
                ' Only hours and minutes are kept; seconds and any days in the TimeSpan are
                ' dropped.
                dtp.Value = New Date(1900, 1, 1, Value.Hours, Value.Minutes, 0)

                txtBlanker.Visible = False
                mTimeIsSet = True
                RaiseEvent OnTimeChanged()

            Catch ex As Exception
                Throw New Exception("Invalid time of day")
            End Try
        End Set
    End Property

    Public Property TimeString() As String ' in HH:MM format
        Get
            CheckTimeIsSet()
            If mTimeIsSet Then
                Return String.Format("{0:00}:{1:00}", dtp.Value.Hour, dtp.Value.Minute)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)

            Dim Hrs As Integer, Mins As Integer

            ' Blank or whitespace clears the control, and any other text must pass IsTime, for
            ' example "9:30" or "09.30".
            If Value.Trim = "" Then

                ClearTime()

            ElseIf IsTime(Value, Hrs, Mins) Then

                Try

                    mIgnoreNextValueChangedEvent = True
                    dtp.Value = New Date(1900, 1, 1, Hrs, Mins, 0)

                    txtBlanker.Visible = False
                    mTimeIsSet = True
                    RaiseEvent OnTimeChanged()

                Catch ex As Exception
                    Throw New Exception("Invalid time")
                End Try

            Else
                Throw New Exception("Invalid time")
            End If
        End Set
    End Property

#End Region

#Region " Handle key strokes to date time picker "

    Private Sub txtBlanker_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBlanker.KeyPress

        ' A digit uncovers the picker at midnight and forwards the keystroke to it with SendKeys
        ' once it has focus.
        If Char.IsNumber(e.KeyChar) Then
            dtp.Format = DateTimePickerFormat.Time
            dtp.Format = DateTimePickerFormat.Custom
            mIgnoreNextValueChangedEvent = True
            dtp.Value = New Date(1900, 1, 1, 0, 0, 0)
            dtp.Focus()

            SendKeys.Send(e.KeyChar)

            txtBlanker.Visible = False
            mTimeIsSet = True
        End If

        ' Every key, digit or not, is kept out of the blanker itself.
        e.Handled = True
    End Sub

    Private Sub txtBlanker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBlanker.KeyDown

        Select Case e.KeyCode

            Case Keys.F4 ' expand combo

                ShowDropDown(True)

        End Select

    End Sub

    Private Sub dtp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp.KeyDown

        Select Case e.KeyCode

            ' Clears the control as ClearTime does, and also returns focus to the blanker.
            Case Keys.Delete, Keys.Clear

                txtBlanker.Text = ""
                txtBlanker.Visible = True
                mTimeIsSet = False
                txtBlanker.Focus()

                RaiseEvent OnTimeChanged()

            Case Keys.F4 ' expand combo

                ShowDropDown(True)

        End Select
    End Sub

#End Region

#Region " Time drop down "

    Private Sub dtpDropdownTrigger_ShowDropDown(ByVal Show As Boolean) Handles dtpDropdownTrigger.ShowDropDown
        ShowDropDown(Show)
    End Sub

    ''' <summary>
    ''' Preselects the combo entry nearest the current time, shows the combo and opens its list only
    ''' when Show is True.
    ''' </summary>
    Private Sub ShowDropDown(ByVal Show As Boolean)

        mShowingDropDown = True

        ' setup the combo
        If mTimeIsSet Then

            ' round down minutes to half hour
            Dim RoundMin As Integer = (dtp.Value.Minute \ 30) * 30
            cboTimes.Text = String.Format("{0:00}:{1:00}", dtp.Value.Hour, RoundMin)

        Else

            ' no time set...if anything has been typed in, try find a match
            ' else select the first item
            If txtBlanker.Text.Trim = "" Then
                ' Index 0 is "00:00".
                cboTimes.SelectedIndex = 0
            Else
                ' Typed text selects an item only if it matches one.
                cboTimes.Text = txtBlanker.Text
            End If

        End If

        cboTimes.Visible = True
        cboTimes.Focus()
        cboTimes.DroppedDown = Show

        mShowingDropDown = False

    End Sub

#End Region

#Region " Handle time selection from drop down "

    Private Sub cboTimes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTimes.KeyDown
        Select Case e.KeyCode

            Case Keys.Escape

                ' Escape returns focus to whichever control is visible, and cboTimes_LostFocus
                ' then hides the combo.
                If mTimeIsSet Then
                    dtp.Focus()
                Else
                    txtBlanker.Focus()
                End If

        End Select
    End Sub

    Private Sub cboTimes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTimes.SelectedIndexChanged

        If Not mShowingDropDown Then

            ' Reads hours from characters 0-1 and minutes from 3-4 of the "HH:MM" items.
            Dim Hrs As Integer = CInt(cboTimes.Text.Substring(0, 2))
            Dim Mins As Integer = CInt(cboTimes.Text.Substring(3, 2))
            mIgnoreNextValueChangedEvent = True
            dtp.Value = New Date(1900, 1, 1, Hrs, Mins, 0)

            cboTimes.Visible = False
            txtBlanker.Visible = False
            mTimeIsSet = True

            dtp.Focus()

            RaiseEvent OnTimeChanged()

        End If

    End Sub

    Private Sub cboTimes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTimes.LostFocus
        cboTimes.Visible = False
    End Sub

#End Region

#Region " Manual time entry "

    Private Sub txtBlanker_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBlanker.TextChanged

        Dim Hrs As Integer, Mins As Integer

        ' Text that is not a full valid time is wiped at once, and the control stays unset.
        If IsTime(txtBlanker.Text, Hrs, Mins) Then

            mIgnoreNextValueChangedEvent = True
            dtp.Value = New Date(1900, 1, 1, Hrs, Mins, 0)
            cboTimes.Text = String.Format("{0:00}:{1:00}", Hrs, Mins)

        Else

            txtBlanker.Text = ""
            txtBlanker.Visible = True
            mTimeIsSet = False

        End If

    End Sub

    ''' <summary>
    ''' Accepts only H:MM, HH:MM, H.MM or HH.MM, with hours 0-23 and minutes 0-59; Hrs and Mins
    ''' receive the parsed numbers.
    ''' </summary>
    Private Function IsTime(ByVal Text As String, Optional ByRef Hrs As Integer = 0, Optional ByRef Mins As Integer = 0) As Boolean

        Dim sep As Integer

        Select Case True
            Case Text Like "#:##", Text Like "##:##"
                sep = Text.IndexOf(":")
            Case Text Like "#.##", Text Like "##.##"
                sep = Text.IndexOf(".")
        End Select

        ' sep keeps its default 0 when no pattern matched, and no accepted pattern has its
        ' separator at index 0.
        If sep = 0 Then Return False

        Hrs = CInt(Text.Substring(0, sep))
        Mins = CInt(Text.Substring(sep + 1))

        ' "9.45" gives sep = 1, Hrs = 9, Mins = 45 and True; "24:00" parses but returns False.
        Return (Hrs >= 0 And Hrs <= 23 And Mins >= 0 And Mins <= 59)

    End Function

#End Region

#Region " dtp Value Changed "

    ''' <summary>
    ''' Raises OnTimeChanged only for changes made inside the picker, because code paths raise it
    ''' themselves.
    ''' </summary>
    Private Sub dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp.ValueChanged
        If Not mIgnoreNextValueChangedEvent Then
            RaiseEvent OnTimeChanged()
        End If
        mIgnoreNextValueChangedEvent = False
    End Sub

#End Region

End Class

#End Region
