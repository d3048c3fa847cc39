' A yes/no option control with a More button (btnCommits) that is enabled or disabled as the
' answer changes. Clicking the button opens a notes view through FormValidate.ShowNotes, using the
' notes reference, description and sales info UID the host sets through properties. It then raises
' MoreClicked so the host can react too. ShowMoreOnNo flips which answer enables the button.
Option Explicit On 

Imports System.ComponentModel

Partial Public Class OptMore
    Inherits crm.OptionYesNo

    Public Event MoreClicked()
    Dim m_NotesRef As String
    Dim m_NotesDesc As String
    Dim m_SalesInfoUID As String
    Dim _blnShowMoreOnNo As Boolean

    Public Sub New()
        MyBase.New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _blnShowMoreOnNo = False
    End Sub

    Dim mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The flag is stored first so the getter reports the new value, then passed with this
            ' control and the More button to ScreenUtils.SetReadOnly.
            ScreenUtils.SetReadOnly(mReadOnly, Me, btnCommits)
        End Set
    End Property

    <System.ComponentModel.Description("Notes Reference"), System.ComponentModel.Category("CRM")> _
    Public Property NotesRef() As String
        Get
            Return m_NotesRef
        End Get
        Set(ByVal Value As String)
            m_NotesRef = Value
        End Set
    End Property

    <System.ComponentModel.Description("Notes Description"), System.ComponentModel.Category("CRM")> _
    Public Property NotesDescription() As String
        Get
            Return m_NotesDesc
        End Get
        Set(ByVal Value As String)
            m_NotesDesc = Value
        End Set
    End Property

    <System.ComponentModel.Description("Notes SalesInfoUID"), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Category("CRM")> _
    Public Property SalesInfoUID() As String
        Get
            Return m_SalesInfoUID
        End Get
        Set(ByVal Value As String)
            m_SalesInfoUID = Value
        End Set
    End Property

    <System.ComponentModel.Description("More button enabled on selection of No."), _
    System.ComponentModel.Category("CRM"), _
    System.ComponentModel.DefaultValue(False)> _
    Public Property ShowMoreOnNo() As Boolean
        Get
            Return _blnShowMoreOnNo
        End Get
        Set(ByVal Value As Boolean)
            _blnShowMoreOnNo = Value
        End Set
    End Property

    ''' <summary>
    ''' Keeps the More button tied to the answer. With ShowMoreOnNo False, choosing Yes (value True)
    ''' enables it and No disables it; with ShowMoreOnNo True the result is inverted, so No enables
    ''' it.
    ''' </summary>
    Private Sub OptMore_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles Me.ValueChanged
        If value = True Then
            btnCommits.Enabled = Not ShowMoreOnNo
        Else
            btnCommits.Enabled = ShowMoreOnNo
        End If
    End Sub

    Private Sub btnCommits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCommits.Click
        ' An unset reference (Nothing) compares equal to an empty string in VB, so ShowNotes is
        ' skipped, but MoreClicked below is still raised either way.
        If m_NotesRef <> "" Then
            Call FormValidate.ShowNotes(FormValidate.g_ffClientData, m_NotesRef, m_NotesDesc, m_SalesInfoUID)
        End If
        RaiseEvent MoreClicked()
    End Sub

End Class
