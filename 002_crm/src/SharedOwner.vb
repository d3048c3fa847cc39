' A dialog edits the shared-ownership fields of a property row. LoadData copies the row's percent,
' rent, body and improvement values into the controls. Closing writes them back through
' DataAccess, and Load hides the improvement panel for one CD version. LoadData must run before
' the form closes, because the closing handler writes to the stored row.
Option Strict Off
Option Explicit On

Imports crmDBA
Public Class SharedOwner
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row given to LoadData; the closing handler writes the edited values back into this same row.
    ''' </summary>
    Private m_ffProp As ClientDataSet.ffPropertyRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> Public Property [ReadOnly]() As Boolean
        Get
            Return (Me.mReadOnly)
        End Get
        Set(ByVal Value As Boolean)
            Me.mReadOnly = Value
            ScreenUtils.SetReadOnly(Me.mReadOnly, Me, New Control() {btnClose})
        End Set
    End Property
    Public Sub LoadData(ByRef ffProp As ClientDataSet.ffPropertyRow)
        Me.m_ffProp = ffProp

        ' Typed-dataset columns throw when read while DBNull, so null numeric columns leave their
        ' boxes at the control default.
        If Not Me.m_ffProp.IsShared_Ownership_PercentNull Then
            txtPercent.Value = m_ffProp.Shared_Ownership_Percent
        End If

        If Not Me.m_ffProp.IsShared_Ownership_RentNull Then
            txtRent.Value = m_ffProp.Shared_Ownership_Rent
        End If

        txtBody.Text = Me.m_ffProp.Shared_Ownership_Body
        txtImprove.Text = Me.m_ffProp.Shared_Ownership_Improve

    End Sub

    Private Sub SharedOwner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Text that is not numeric, such as blank or "abc", is skipped, so the row keeps its
        ' previous value.
        If IsNumeric(txtPercent.Text) Then
            DataAccess.updateNumeric(m_ffProp, "Shared_Ownership_Percent", txtPercent.Text)
        End If
        If IsNumeric(txtRent.Text) Then
            DataAccess.updateNumeric(m_ffProp, "Shared_Ownership_Rent", txtRent.Text)
        End If
        DataAccess.updateString(m_ffProp, "Shared_Ownership_Body", txtBody.Text)
        DataAccess.updateString(m_ffProp, "Shared_Ownership_Improve", txtImprove.Text)
    End Sub

    Private Sub SharedOwner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Improvement details are not shown when the user's CD version is Sesame.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            PanelHomeImprove.Visible = False
        End If

    End Sub
End Class
