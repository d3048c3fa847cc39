' A three-way answer control offering Yes, No and Don't Know, stored as the strings "Yes", "No"
' and "Dno", or an empty string when nothing is chosen. GetValueString and SetValue convert
' between the checked controls and those strings, SaveValue writes the string into a DataRow
' column, and IsNull and GetState report whether any choice is made. It shadows the base
' ValueChanged and ValueStringChanged events and raises its own from the three CheckedChanged
' handlers. Those handlers share one flag so that a switch between choices is reported once.
Option Explicit On 

Imports System.ComponentModel

Partial Public Class OptionYesNoDontKnow
    Inherits crm.OptionYesNo

    ''' <summary>
    ''' Shared by all three CheckedChanged handlers and flipped on each call, so every other
    ''' notification is swallowed. When one choice is unchecked as another is checked, only the
    ''' first of the two events is reported.
    ''' </summary>
    Private _eventRaised As Boolean = False

    Public Shadows Event ValueChanged(ByVal sender As Object, ByVal bChangedValue As Boolean)
    Public Shadows Event ValueStringChanged(ByVal sender As Object, ByVal sValue As String)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub SaveValue(ByRef dr As DataRow, ByVal field As String)
        If Not dr Is Nothing Then
            ' There are three cases. A DB null with nothing chosen leaves the row untouched, and a
            ' DB null with a choice writes the string. Otherwise the string is written only when
            ' it differs: a column holding "No" with Yes checked becomes "Yes", and a cleared
            ' control writes an empty string rather than DBNull.
            If dr(field) Is System.DBNull.Value And IsNull() Then
            ElseIf dr(field) Is System.DBNull.Value And _
                    Not IsNull() Then
                dr(field) = GetValueString()

            ElseIf Not GetValueString().Equals(dr(field)) Then
                dr(field) = GetValueString()
            End If
        End If
    End Sub

    Public Function IsNull() As Boolean
        Return Not (cboYes.Checked Or cboNo.Checked Or optDontKnow.Checked)
    End Function

    Public Function GetValueString() As String

        If cboYes.Checked Then
            Return "Yes"
        ElseIf cboNo.Checked Then
            Return "No"
        ElseIf optDontKnow.Checked Then
            Return "Dno"
        Else
            Return ""
        End If
    End Function

    Public Sub SetValue(ByVal Value As String)
        ' An empty or unrecognised value returns without unchecking anything, so a previous choice
        ' stays selected; call Reset to clear.
        If Value = "" Then
        ElseIf Value = "Yes" Then
            cboYes.Checked = True
        ElseIf Value = "No" Then
            cboNo.Checked = True
        ElseIf Value = "Dno" Then
            optDontKnow.Checked = True
        End If
    End Sub

    Public Function GetState() As Object

        If cboYes.Checked OrElse cboNo.Checked OrElse optDontKnow.Checked Then
            Return (True)
        Else
            Return System.DBNull.Value
        End If
    End Function

    Private Sub optDontKnow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDontKnow.CheckedChanged
        If _eventRaised = False Then
            _eventRaised = True
            ' The Boolean passed is the Checked state of whichever control fired first, which may
            ' be False if that control was the one being unchecked.
            RaiseEvent ValueChanged(Me, optDontKnow.Checked)
            RaiseEvent ValueStringChanged(Me, GetValueString())
        Else
            _eventRaised = False
        End If
    End Sub

    Private Sub cboNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNo.CheckedChanged
        If _eventRaised = False Then
            _eventRaised = True
            RaiseEvent ValueChanged(Me, cboNo.Checked)
            RaiseEvent ValueStringChanged(Me, GetValueString())
        Else
            _eventRaised = False
        End If
    End Sub

    Private Sub cboYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYes.CheckedChanged
        If _eventRaised = False Then
            _eventRaised = True
            RaiseEvent ValueChanged(Me, cboYes.Checked)
            RaiseEvent ValueStringChanged(Me, GetValueString())
        Else
            _eventRaised = False
        End If
    End Sub

    Public Overrides Property Text() As String
        Get
            Return Me.GetValueString()
        End Get
        Set(ByVal value As String)
            'Nothing
        End Set
    End Property

    Private Sub OptionYesNoDontKnow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        RaiseEvent ValueStringChanged(sender, GetValueString())

    End Sub

    <System.ComponentModel.DefaultValue("0")> _
    Public Property HideDontKnowOption() As Boolean
        Get
            Return Not optDontKnow.Visible
        End Get
        Set(ByVal value As Boolean)
            optDontKnow.Visible = Not value
            optDontKnow.Enabled = Not value
        End Set
    End Property

    Public Sub Reset()
        cboYes.Checked = False
        cboNo.Checked = False
        optDontKnow.Checked = False
        RaiseEvent ValueStringChanged(Me, GetValueString())
    End Sub

    Private Sub OptionYesNoDontKnow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub OptionYesNoDontKnow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.BorderStyle = BorderStyle.None
    End Sub
End Class
