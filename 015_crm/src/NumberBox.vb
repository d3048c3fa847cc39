' A right-aligned text box that holds a nullable Double and shows it in a plain input format while
' focused and editable, and in a grouped display format otherwise. The KeyPress handler screens
' each keystroke by building the would-be text with TextBox_GetNewNext, and refuses keys that
' would leave an unparseable number or too many decimals. Text changes reach SetValue through
' TextChanged or the Text setter; SetValue is the only place mValue is assigned after
' construction, and it decides whether ValueChanged fires. DecimalPlaces and LostFocusFormat
' together rebuild both format strings, while Validating and LostFocus apply the zero and maximum
' rules.
Imports System.ComponentModel
Imports System.drawing

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Public Class NumberBox
    Inherits System.Windows.Forms.TextBox

    Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Input format used while focused; DecimalPlaces replaces it with "0." followed by one zero
    ''' per decimal place.
    ''' </summary>
    Const FORMAT_GOTFOCUS As String = "0"
    Const FORMAT_LOSTFOCUS As String = "#,##0"

    ''' <summary>
    ''' mLostFocusFormat is the effective display format including decimals, built from
    ''' mLostFocusFormatProperty, which holds only the integer part. mHasFocus is set by the focus
    ''' handlers and read by the Value setter.
    ''' </summary>
    Private mLostFocusFormat As String = FORMAT_LOSTFOCUS, mHasFocus As Boolean
    Private mLostFocusFormatProperty As String = FORMAT_LOSTFOCUS
    Private mDecimalPlaces As Integer = 0
    Private mFormatOnInput As String = FORMAT_GOTFOCUS
    Private mAllowNegative As Boolean = False
    Private mAllowZero As Boolean = True
    Private mZeroValueMessage As String = "Please enter a value greater than 0"

    ''' <summary>
    ''' Nothing whenever the text is empty or does not parse as a Double.
    ''' </summary>
    Private mValue As Nullable(Of Double) = Nothing

    Public Sub New()
        MyBase.New()

        ' Alignment is fixed to Right here, and the shadowed TextAlign property keeps it that way.
        MyBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' Backing field for MaxValue; 0 turns the maximum check off.
    ''' </summary>
    Private _maxvalue As Decimal
    <DefaultValue("#,##0"), Description("The display format excluding decimal places")> _
    Public Property LostFocusFormat() As String
        Get
            Return mLostFocusFormatProperty
        End Get
        Set(ByVal Value As String)
            ' Any decimal part is cut off, so "#,##0.00" is stored as "#,##0"; the decimals always
            ' come from DecimalPlaces.
            Dim idx As Integer = Value.IndexOf(".")
            If idx >= 0 Then
                mLostFocusFormatProperty = Strings.Left(Value, idx)
            Else
                mLostFocusFormatProperty = Value
            End If
            ' A blank format falls back to the default. Reassigning DecimalPlaces afterwards
            ' rebuilds mLostFocusFormat and re-renders the text.
            If mLostFocusFormatProperty.Trim.Length = 0 Then _
                mLostFocusFormatProperty = FORMAT_LOSTFOCUS

            ' reset decimal places to ensure lostfocusformat is consistent
            Me.DecimalPlaces = Me.mDecimalPlaces
        End Set
    End Property

    <Description("The number of decimal places accepted and displayed")> _
    <DefaultValue(0)> _
    Public Property DecimalPlaces() As Integer
        Get
            Return mDecimalPlaces
        End Get
        Set(ByVal Value As Integer)
            Dim iDecimalPlaces As Integer = Value
            ' The range is checked before any field changes, so a rejected value leaves the box
            ' unchanged.
            If iDecimalPlaces < 0 OrElse iDecimalPlaces > 6 Then
                Throw New Exception("Decimal places must be 0 to 6")
            End If
            mDecimalPlaces = Value
            If mDecimalPlaces > 0 Then
                ' With 2 places and the default integer format, this gives "0.00" for input and
                ' "#,##0.00" for display.
                mFormatOnInput = "0." & New String("0", Value)
                mLostFocusFormat = mLostFocusFormatProperty & "." & New String("0", Value)
            Else
                mFormatOnInput = "0"
                mLostFocusFormat = mLostFocusFormatProperty
            End If
            ' Reassigning the current value re-renders the text in the new format, or clears it
            ' when there is no value.
            Me.Value = mValue
        End Set
    End Property
    <DefaultValue(False)> _
    Public Property AllowNegative() As Boolean
        Get
            Return mAllowNegative
        End Get
        Set(ByVal Value As Boolean)
            mAllowNegative = Value
        End Set
    End Property
    <DefaultValue(True)> _
    Public Property AllowZero() As Boolean
        Get
            Return mAllowZero
        End Get
        Set(ByVal Value As Boolean)
            mAllowZero = Value
        End Set
    End Property
    <DefaultValue("Please enter a value greater than 0")> _
    Public Property ZeroValueMessage() As String
        Get
            Return mZeroValueMessage
        End Get
        Set(ByVal Value As String)
            mZeroValueMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter never stores mValue itself. Writing MyBase.Text raises TextChanged, and that
    ''' handler parses the text back into mValue, so the stored value is the formatted one. For
    ''' example, with 2 places and focus, setting 1.239 shows "1.24" and mValue becomes 1.24.
    ''' </summary>
    Public Property Value() As Nullable(Of Double)
        Get
            Return Me.mValue
        End Get
        Set(ByVal Value As Nullable(Of Double))
            If Value.HasValue Then
                ' The input format is used only while focused and editable; a read-only box keeps
                ' the display format even with focus.
                MyBase.Text = Value.Value.ToString(IIf(mHasFocus And Not Me.ReadOnly, mFormatOnInput, mLostFocusFormat))
            Else
                MyBase.Text = ""
            End If
        End Set
    End Property
    <Browsable(False)> _
    Public ReadOnly Property HasValue() As Boolean
        Get
            Return Me.mValue.HasValue
        End Get
    End Property
    ''' <summary>
    ''' Parses the displayed text with commas removed rather than reading mValue; empty or
    ''' unparseable text yields 0.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property ValueAsDecimal() As Decimal
        Get
            Dim d As Decimal

            If Decimal.TryParse(Me.Text.Replace(",", String.Empty), d) Then
                Return d
            Else
                Return 0D
            End If
        End Get
    End Property
    Public Function GetDecimal() As Decimal
        Return Me.ValueAsDecimal
    End Function
    <Browsable(False)> _
    Public ReadOnly Property ValueAsDouble() As Double
        Get
            ' Reads mValue directly, with no value mapped to 0.
            If mValue.HasValue Then
                Return mValue.Value
            Else
                Return 0D
            End If
        End Get
    End Property
    Public Function GetDouble() As Double
        Return Me.ValueAsDouble
    End Function
    <Browsable(False)> _
    Public ReadOnly Property ValueAsInteger() As Integer
        Get
            Dim i As Integer
            ' Integer.TryParse fails on text containing a decimal point, so "12.50" yields 0 here.
            If Integer.TryParse(Me.Text.Replace(",", String.Empty), i) Then
                Return i
            Else
                Return 0
            End If
        End Get
    End Property
    Public Function GetInteger() As Integer
        Return Me.ValueAsInteger
    End Function
    <Browsable(False)> _
    Public ReadOnly Property ValueAsText() As String
        Get
            ' Uses the default Double ToString, not the display format, and returns an empty
            ' string when there is no value.
            If mValue.HasValue Then
                Return mValue.Value.ToString
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary>
    ''' Decides per key whether WinForms may insert it (e.Handled False). Some keys are applied
    ''' directly to MyBase.Text and then swallowed.
    ''' </summary>
    Private Sub NumberBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim PeriodLocation As Integer
        Dim NewNextText As String
        Dim dTest As Double
        Dim dNewNext As Double
        Dim SS As Integer
        ' NewNextText is the text as it would read if the key replaced the current selection.
        NewNextText = Me.TextBox_GetNewNext(sender, e.KeyChar)
        ' PeriodLocation is 1-based from InStr, so 0 means there is no period yet.
        PeriodLocation = InStr(Me.Text, ".")

        'Make sure we are editing the text which is set as number
        If Me.Text = "" OrElse Double.TryParse(Me.Text, dTest) Then
            ' The per-key rules run only when the current text is empty or numeric; otherwise only
            ' the final check below applies.
            Select Case True
                ' Control keys such as Ctrl+C or Enter pass through unchanged.
                Case Char.IsControl(e.KeyChar)
                    'pass key
                    'Key was period
                Case e.KeyChar = "."
                    'If Decimal Places = 0 then don't let a period be entered
                    If Me.mDecimalPlaces > 0 Then
                        'If there is already a period then select the whole thing
                        If PeriodLocation > 0 Then
                            'If text is selected, deselect
                            Me.SelectionLength = 0
                            'Put the cursor behind period
                            Me.SelectionStart = PeriodLocation
                            'Select through the ends of the decimal places
                            Me.SelectionLength = mDecimalPlaces
                            'Don't let weird behavior happen
                            e.Handled = True
                        Else
                            ' A lone "." becomes "0." so it can parse. The text is reformatted
                            ' with the input format and the decimal digits are selected for
                            ' overtyping: with 2 places, "12" plus "." parses to 12, is shown as
                            ' "12.00", and the caret lands after the period with "00" selected.
                            If NewNextText = "." Then
                                NewNextText = "0."
                            End If
                            dTest = 0
                            If Double.TryParse(NewNextText, dTest) Then
                                MyBase.Text = dTest.ToString(mFormatOnInput)
                                ' The 1-based InStr result equals the 0-based index just after the
                                ' period.
                                Me.SelectionStart = InStr(Me.Text, ".")
                                Me.SelectionLength = mDecimalPlaces
                            End If
                            e.Handled = True
                        End If
                    Else
                        ' With no decimal places allowed, a period is never accepted.
                        e.Handled = True
                    End If
                    'Key was Digit
                Case Char.IsDigit(e.KeyChar)
                    ' When MaxLength is set and there is no period yet, integer digits are capped
                    ' to leave room for the period and the decimals. With MaxLength 10 and 2
                    ' places, text longer than 7 characters is refused.
                    If mDecimalPlaces > 0 AndAlso Me.MaxLength > 0 AndAlso PeriodLocation = 0 AndAlso NewNextText.Length > Me.MaxLength - mDecimalPlaces - 1 Then
                        e.Handled = True
                    ElseIf PeriodLocation > 0 AndAlso Me.SelectionStart >= PeriodLocation Then
                        'if location is > 0 and maxlength not reached AND Selectionstart > Period
                        If Me.SelectionStart < Me.Text.Length Then
                            'Cursor is not at end of Num
                            'If the beginning of the editiing text -to the - decimal place is greater than the allowanbled decimal places
                            If NewNextText.Length - PeriodLocation > mDecimalPlaces Then
                                'Ensure that text is not selectedmm
                                If Me.SelectedText = "" Then
                                    'Set the selection length of 1 (first digit out of decimal place)
                                    Me.SelectionLength = 1
                                End If
                            End If
                        Else
                            ' At the end of the text, a digit beyond the allowed decimals is
                            ' refused: "1.25" with 2 places gives "1.253", and 5 - 2 = 3 > 2. In
                            ' the middle of the decimals, the branch above instead selects one
                            ' digit, so the key overwrites it rather than lengthening the text.
                            If NewNextText.Length - PeriodLocation > mDecimalPlaces Then
                                e.Handled = True
                            End If
                        End If
                    End If
                ' "+" is never inserted; it removes a leading minus and moves the caret back one
                ' so it stays beside the same digit.
                Case e.KeyChar = "+"
                    If mAllowNegative Then
                        If Strings.Left(Me.Text, 1) = "-" Then
                            SS = Me.SelectionStart
                            MyBase.Text = Mid(Me.Text, 2)
                            Me.SelectionStart = Math.Max(SS - 1, 0)
                        End If
                        e.Handled = True
                    Else
                        e.Handled = True
                    End If
                Case e.KeyChar = "-"
                    ' If the current text parses and some text is selected, the key is left
                    ' unhandled so the minus replaces the selection. Otherwise a minus is
                    ' prefixed, the caret moves one right, and the key itself is swallowed.
                    If mAllowNegative Then
                        If Strings.Left(Me.Text, 1) = "-" Then
                            ' don't permit key
                            e.Handled = True
                        ElseIf Double.TryParse(NewNextText, dTest) And Me.SelectedText <> "" Then
                            ' don't permit key
                        Else
                            SS = Me.SelectionStart
                            MyBase.Text = "-" & Me.Text
                            Me.SelectionStart = SS + 1
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                ' Backspace is allowed through; the final check below sees the unchanged text
                ' because TextBox_GetNewNext does not model deletion.
                Case e.KeyChar = vbBack
                ' Letters and all other symbols are refused.
                Case Else
                    e.Handled = True
            End Select
        End If

        'this validation is very similar to validating event
        Select Case True
            ' The final check applies to every key. An empty result is allowed so the box can be
            ' cleared, and a letter typed into "12" gives "12a", which fails to parse and is
            ' refused.
            Case NewNextText.Trim = String.Empty
                'Do nothing, not validating
            Case Double.TryParse(NewNextText, dNewNext)
                'Legal, don't do anything
            Case Else
                e.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' Joins the text before the selection, the key, and the text after the selection. For "1234"
    ''' with SelectionStart 1 and SelectionLength 2, typing "9" gives "1" &amp; "9" &amp;
    ''' Mid("1234", 4) = "194". Keys other than letters, digits and "." return the text unchanged.
    ''' </summary>
    Private Function TextBox_GetNewNext(ByVal txt As TextBox, ByVal KeyChar As Char) As String
        If Char.IsLetterOrDigit(KeyChar) OrElse KeyChar = "." Then
            Dim nextS As Integer
            Dim sTextBefore As String
            Dim sTextAfter As String
            sTextBefore = Strings.Left(txt.Text, txt.SelectionStart)
            nextS = txt.SelectionStart + txt.SelectionLength + 1
            sTextAfter = ""
            If nextS > 0 Then
                sTextAfter = Mid(txt.Text, nextS)
            End If
            Return sTextBefore & KeyChar & sTextAfter
        Else
            Return txt.Text
        End If
    End Function

    ''' <summary>
    ''' Hidden from the designer. Text is written when SetValue reports a changed value, or when
    ''' there is still no value, so unparseable text can be cleared. The TextChanged that follows
    ''' then sees no change, so ValueChanged fires once.
    ''' </summary>
    <Browsable(False)> _
    Public Overloads Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            'Hiding the textbox properties lets us override them with the numeric properties instead.
            If SetValue(Value) Then
                MyBase.Text = Value
                RaiseEvent ValueChanged(Me, New System.EventArgs)
            ElseIf Not mValue.HasValue Then
                MyBase.Text = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shadows ReadOnly to grey the text when read-only. The grey lasts only until the next text
    ''' change, when SetValue sets the colour to black or red.
    ''' </summary>
    <Browsable(True)> _
    Public Overloads Property [Readonly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            MyBase.ReadOnly = Value
            MyBase.ForeColor = IIf(Value, SystemColors.GrayText, SystemColors.WindowText)
        End Set
    End Property

    ''' <summary>
    ''' Any assigned alignment is ignored and Right is applied.
    ''' </summary>
    <Browsable(False)> _
    Public Overloads Property TextAlign() As System.Windows.Forms.HorizontalAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal value As System.Windows.Forms.HorizontalAlignment)
            MyBase.TextAlign = Windows.Forms.HorizontalAlignment.Right
        End Set
    End Property

    ''' <summary>
    ''' Re-renders the parsed text in the input format for editing, for example "1,234.50" becomes
    ''' "1234.50" in cultures that group with commas. A read-only box keeps the display format, and
    ''' unparseable text is cleared.
    ''' </summary>
    Private Sub NumberBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        mHasFocus = True
        If Not Me.Text = "" Then
            Dim t As Double = 0
            If Double.TryParse(Text, t) Then
                MyBase.Text = t.ToString(IIf(Not Me.ReadOnly, mFormatOnInput, mLostFocusFormat))
            Else
                MyBase.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' When isLessThanMaxValue fails, it has already cleared the text and refocused the box, so
    ''' formatting is skipped.
    ''' </summary>
    Private Sub NumberBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        mHasFocus = False
        If Not Me.Text = "" AndAlso isLessThanMaxValue() Then
            Dim t As Double = 0
            If Double.TryParse(Text, t) Then
                MyBase.Text = t.ToString(mLostFocusFormat)
            Else
                MyBase.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every text change, whether typed or written from code, goes through SetValue.
    ''' </summary>
    Private Sub NumberBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        'Check for empty textbox!    
        If SetValue(Me.Text) Then
            RaiseEvent ValueChanged(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the parsed value differs from the stored one, or when the box moves
    ''' between having and not having a value. Parsing 5 over a stored 5 returns False; failing to
    ''' parse over a stored value clears it and returns True. Empty text also fails to parse, and
    ''' red marks the failure.
    ''' </summary>
    Private Function SetValue(ByVal Text As String) As Boolean
        Dim dTest As Double = 0
        If Double.TryParse(Text, dTest) Then
            Dim ret As Boolean
            If mValue.HasValue Then
                ret = Not (dTest = mValue.Value)
            Else
                ret = True
            End If
            mValue = CType(dTest, Double?)
            MyBase.ForeColor = Color.Black
            Return ret
        Else
            Dim ret As Boolean = mValue.HasValue
            mValue = Nothing
            MyBase.ForeColor = Color.Red
            Return ret
        End If
    End Function


    ''' <summary>
    ''' When AllowZero is False, editable text that evaluates to zero, such as "0.00", shows the
    ''' message, clears the box and keeps the focus through e.Cancel.
    ''' </summary>
    Private Sub NumberBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

        If Not mAllowZero AndAlso Me.Text <> String.Empty AndAlso IsNumeric(Me.Text) AndAlso Me.ReadOnly = False AndAlso Val(Me.Text) = 0 Then
            crmDBA.DataAccess.MsgBox(mZeroValueMessage, MsgBoxStyle.Information, "The Key")
            MyBase.Text = ""
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Checked only when focus leaves; 0, the default, means no limit.
    ''' </summary>
    <Description("Sets a maximum value for the text box")> _
    <DefaultValue(0)> _
    Public Property MaxValue() As Decimal
        Get
            Return _maxvalue
        End Get
        Set(ByVal value As Decimal)
            _maxvalue = value
        End Set
    End Property

    ''' <summary>
    ''' Values equal to MaxValue pass. Text that fails to parse leaves amount at 0 and is compared
    ''' as 0. On failure it shows a message, clears the text and refocuses the box.
    ''' </summary>
    Private Function isLessThanMaxValue() As Boolean

        If MaxValue = 0 Then Return True

        Dim amount As Decimal
        Decimal.TryParse(Me.Text, amount)

        If amount > MaxValue Then
            MessageBox.Show(String.Format("{0} is greater than the maximum allowed value of {1}.", amount.ToString("#,##.##"), MaxValue.ToString("#,##.##")), "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            MyBase.Text = ""
            Me.Focus()

            Return False
        End If

        Return True

    End Function

End Class
