''' <summary>
''' Code to help handle numbers in Text Boxes
'''     Create and input variable from 
''' </summary>
''' <remarks></remarks>
Friend Class NumericHandler

#Region "Class Level variables"
    Private WithEvents m_TextBox As TextBox
    Private m_format As String
    Private m_Value As Double
#End Region

#Region "Numeric Handler Intialize"
    ''' <summary>
    ''' Only Constructor allowed for this Class, internal as created by the Property on the main Entry Class
    ''' Automatically sets up event handlers to get rid of unwanted characters
    ''' </summary>
    ''' <param name="TextControl">the Control this handler is controlling</param>
    ''' <param name="Format">The prefered format for a number i.e. ##,###.##</param>
    ''' <remarks></remarks>
    Protected Friend Sub New(ByVal TextControl As TextBox, ByVal Format As String)
        ' Assigning this WithEvents field hooks up the Leave, KeyPress and Enter handlers for the
        ' box.
        m_TextBox = TextControl
        m_format = Format
    End Sub
#End Region


#Region "Numeric Class Properties"
    ''' <summary>
    ''' Allows byRef Setting of Control
    ''' </summary>
    ''' <value>TextBox control</value>
    ''' <returns>TextBox</returns>
    ''' <remarks></remarks>
    Public Property TextControl() As TextBox
        Get
            Return m_TextBox
        End Get
        Set(ByVal value As TextBox)
            ' Replacing the box moves the event handlers to the new control.
            m_TextBox = value
        End Set
    End Property

    ''' <summary>
    ''' Sets and Gets as Double the value in the control
    ''' Does a base check to ensure value is numeric and only contains a single decimal point
    ''' BY DEFAULT 2 places
    ''' </summary>
    ''' <value>Double value</value>
    ''' <returns>Double</returns>
    ''' <remarks></remarks>
    Public Property Value() As Double
        Get
            Return m_Value
        End Get
        Set(ByVal value As Double)
            m_Value = value
            m_TextBox.Text = FormatAmount(value)
        End Set
    End Property
    ''' <summary>
    ''' Sets the format for String to take in Number of format String(0.00)
    ''' </summary>
    ''' <value>String Format</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property Format() As String
        Get
            Return m_format
        End Get
        Set(ByVal value As String)
            m_format = value
        End Set
    End Property

    ''' <summary>
    ''' Formats a Value for
    ''' </summary>
    ''' <param name="nValue">the number to format</param>
    ''' <returns>String formatted ie. 1,234.45</returns>
    ''' <remarks></remarks>
    Private Function FormatAmount(ByVal nValue As Double) As String
        If IsNumeric(nValue) Then
            ' With a format of "#,##0.00", 1234.5 shows as "1,234.50". The separators follow the
            ' current culture.
            Return nValue.ToString(Format)
        End If
        Return "0".ToString(Format)
    End Function
#End Region

#Region "Event handlers to make control more user friendly"
    ''' <summary>
    ''' put value into number with 2 decimal places when leaving textbox
    ''' </summary>
    ''' <param name="sender">the textbox</param>
    ''' <param name="e">System.EventArgs</param>
    ''' <remarks Default_Value="0.00"></remarks>
    Private Sub m_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_TextBox.Leave
        Dim oBox As TextBox = CType(sender, TextBox)
        ' In Visual Basic an empty string equals Nothing, so an empty box becomes 0 and is shown
        ' formatted.
        If oBox.Text = Nothing Then
            oBox.Text = "0"
        End If

        ' Conversion to Double after removing the £ sign; text that will not convert,
        ' such as a lone "-" or "1.2.3", is taken as 0.
        If Not Double.TryParse(Replace(oBox.Text, "£", Nothing), m_Value) Then m_Value = 0
        oBox.Text = FormatAmount(m_Value)
        oBox = Nothing
    End Sub
    ''' <summary>
    ''' Only accept numbers and point characters in box
    ''' </summary>
    ''' <param name="sender">the textbox</param>
    ''' <param name="e">System.Windows.Forms.KeyPressEventArgs</param>
    ''' <remarks></remarks>
    Private Sub m_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_TextBox.KeyPress
        ' Backspace is accepted. Digits, "." and "-" are the only other characters accepted, and
        ' every other key press is swallowed.
        If (Not Char.IsDigit(e.KeyChar) And e.KeyChar.ToString <> "." And e.KeyChar.ToString <> ControlChars.Back And e.KeyChar.ToString <> "-") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' remove the £ sign so we can edit the textbox
    ''' </summary>
    ''' <param name="sender">the textbox</param>
    ''' <param name="e">System.EventArgs</param>
    ''' <remarks></remarks>
    Private Sub m_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_TextBox.Enter
        ' The £ sign is removed on entry so that the text can be edited and then parsed on Leave.
        Me.m_TextBox.Text = m_TextBox.Text.Replace("£", Nothing)
    End Sub
#End Region

   
End Class

Partial Public Class AppointmentContactHistoryDialog
    Inherits System.Windows.Forms.Form


    Public Property AppointmentDescription() As String
        Get
            Return Label2.Text
        End Get
        Set(ByVal value As String)
            Dim firstLine As String
            Dim length As Integer
            ' Only a CrLf pair splits the text, and a Nothing value throws here.
            If value.IndexOf(vbNewLine) > -1 Then
                firstLine = value.Substring(0, value.IndexOf(vbNewLine))
            Else
                firstLine = value
            End If
            ' Capped at 70 characters so Substring never runs past the end: a 100-character line
            ' shows 70, a 20-character line shows all 20.
            length = 70
            If length > firstLine.Length Then length = firstLine.Length

            Label2.Text = firstLine.Substring(0, length)
        End Set
    End Property

    Public Property OccuredDateTime() As DateTime
        Get
            Dim dt As DateTime
            ' Parses the label text back in the current culture; text that cannot be parsed gives
            ' DateTime.MinValue.
            If DateTime.TryParse(Label3.Text, dt) = True Then
                Return dt
            Else
                Return DateTime.MinValue
            End If
        End Get
        Set(ByVal value As DateTime)
            Label3.Text = value.ToString()
        End Set
    End Property

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal appointmentDesc As String, ByVal occuredAt As DateTime)
        InitializeComponent()
        AppointmentDescription = appointmentDesc
        OccuredDateTime = occuredAt
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' "No To All" returns Abort, which keeps it distinct from Button2's No. Esc also gives No
        ' because Button2 is the CancelButton.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub
End Class
