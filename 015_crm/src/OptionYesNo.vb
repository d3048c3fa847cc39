''' <summary>
''' A user control that joins two Checked controls, cboYes and cboNo, into a yes/no choice that may
''' also be unset, and maps it to Boolean, DBNull or the strings "Yes" and "No". The SetValue
''' overloads write the choice; the Get methods, IsNull and Text read it; and SaveValue copies its
''' string into a DataRow only when the stored value differs. The reversed overloads swap "Yes" and
''' "No". ValueChanged is raised from the two checked-changed handlers unless BeginInit has been
''' called without a matching EndInit.
''' </summary>
Public Class OptionYesNo

    Public Event ValueChanged(ByVal sender As Object, ByVal value As Boolean)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' _eventRaised alternates on each handled checked-changed event, so of two consecutive events
    ''' only the first raises ValueChanged. When one switch checks one control and clears the other,
    ''' both handlers run and a single event results. _init suppresses events entirely.
    ''' </summary>
    Private _eventRaised As Boolean, _init As Boolean
    Private Const _YES As String = "Yes"
    Private Const _NO As String = "No"
    ''' <summary>
    ''' Returns DBNull.Value when neither control is checked, so the result can be stored in a data
    ''' field directly.
    ''' </summary>
    Public Function GetState() As Object
        If cboYes.Checked Then
            Return True
        ElseIf cboNo.Checked Then
            Return False
        Else
            Return DBNull.Value
        End If
    End Function
    ''' <summary>
    ''' When neither control is checked, the function falls through and returns the Boolean default,
    ''' False.
    ''' </summary>
    Public Function GetValue() As Boolean
        If cboYes.Checked Then
            Return True
        ElseIf cboNo.Checked Then
            Return False
        End If
    End Function
    Public Function GetValueString() As String
        Return GetValueString(False)
    End Function
    ''' <summary>
    ''' Reversed swaps the strings, so a checked Yes saves as "No"; an unset choice gives an empty
    ''' string either way.
    ''' </summary>
    Public Function GetValueString(ByVal reversed As Boolean) As String
        If reversed Then
            If cboYes.Checked Then
                Return _NO
            ElseIf cboNo.Checked Then
                Return _YES
            Else
                Return String.Empty
            End If
        Else
            If cboYes.Checked Then
                Return _YES
            ElseIf cboNo.Checked Then
                Return _NO
            Else
                Return String.Empty
            End If
        End If
    End Function
    Public Function GetYesString() As String
        Return _YES
    End Function
    Public Function GetNoString() As String
        Return _NO
    End Function
    ''' <summary>
    ''' The getter returns the choice string; assignments are ignored.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return Me.GetValueString
        End Get
        Set(ByVal Value As String)

        End Set
    End Property
    ''' <summary>
    ''' Nothing is written when the field and the choice are both null. An unset choice over a
    ''' stored value compares the value with "", so the field becomes an empty string.
    ''' </summary>
    Public Sub SaveValue(ByRef dr As DataRow, ByVal field As String)
        If (dr.Item(field) Is DBNull.Value And Me.IsNull) Then

        ElseIf (dr.Item(field) Is DBNull.Value And Not IsNull()) Then
            dr.Item(field) = GetValueString()
        ElseIf dr.Item(field) <> GetValueString() Then
            dr.Item(field) = GetValueString()
        End If
    End Sub
    Public Sub SaveValue(ByRef dr As DataRow, ByVal field As String, ByVal reversed As Boolean)
        If (dr.Item(field) Is DBNull.Value And Me.IsNull) Then

        ElseIf (dr.Item(field) Is DBNull.Value And Not IsNull()) Then
            dr.Item(field) = GetValueString(reversed)
        ElseIf dr.Item(field) <> GetValueString(reversed) Then
            dr.Item(field) = GetValueString(reversed)
        End If
    End Sub
    Public Function IsNull() As Boolean
        If cboYes.Checked Then
            Return False
        ElseIf cboNo.Checked Then
            Return False
        End If
        Return True
    End Function
    Public Sub SetValue(ByVal Value As String)
        SetValue(Value, False)
    End Sub
    Public Sub SetValue(ByVal Value As String, ByVal reversed As Boolean)
        ' An empty string leaves the current choice untouched; any value other than "Yes", such as
        ' "no" or "Y", selects No.
        If Value = "" Then Exit Sub
        If reversed Then
            If Value = _YES Then
                Me.cboNo.Checked = True
            Else
                Me.cboYes.Checked = True
            End If
        Else
            If Value = _YES Then
                Me.cboYes.Checked = True
            Else
                Me.cboNo.Checked = True
            End If
        End If
    End Sub
    Public Sub SetValue(ByVal Value As Boolean)
        If Value Then
            Me.cboYes.Checked = True
        Else
            Me.cboNo.Checked = True
        End If
    End Sub
    Private Sub cboNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNo.CheckedChanged
        If _init Then Exit Sub
        If Not _eventRaised Then
            _eventRaised = True
            RaiseEvent ValueChanged(Me, Me.GetValue)
        Else
            _eventRaised = False
        End If
    End Sub
    Private Sub cboYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYes.CheckedChanged
        If _init Then Exit Sub
        If Not _eventRaised Then
            _eventRaised = True
            RaiseEvent ValueChanged(Me, Me.GetValue)
        Else
            _eventRaised = False
        End If
    End Sub
    ''' <summary>
    ''' Clearing both controls can raise ValueChanged with False unless BeginInit is in effect.
    ''' </summary>
    Public Sub Reset()
        cboYes.Checked = False
        cboNo.Checked = False
    End Sub
    ''' <summary>
    ''' Events stay suppressed until EndInit; _eventRaised is not reset by either call.
    ''' </summary>
    Public Sub BeginInit()
        _init = True
    End Sub
    Public Sub EndInit()
        _init = False
    End Sub
    Private Sub OptionYesNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' The single border acts as the focus cue and is removed again on LostFocus.
        Me.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub OptionYesNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.BorderStyle = BorderStyle.None
    End Sub
End Class
