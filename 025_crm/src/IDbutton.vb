''' <summary>
''' The "ID check" button of one applicant on the client contact screen. It opens the applicant's
''' identity and address verification and shows a tick once both have been verified, else a cross.
''' </summary>
Public Class IDbutton
    Inherits System.Windows.Forms.Button

    Private m_App As Integer = 1

    Public Sub New()
        MyBase.New()
        Me.Text = "ID Check"
        Me.TextImageRelation = TextImageRelation.ImageBeforeText
        Me.FlatStyle = FlatStyle.System
    End Sub

    ''' <summary>
    ''' The applicant checked: 1 or 2.
    ''' </summary>
    <System.ComponentModel.DefaultValue(1)> _
    Public Property App() As Integer
        Get
            Return m_App
        End Get
        Set(ByVal Value As Integer)
            m_App = Value
        End Set
    End Property

    ''' <summary>
    ''' Both the identity and the address need a verification date.
    ''' </summary>
    Private Function IsVerified() As Boolean
        If GlobalApp.ClientData Is Nothing OrElse GlobalApp.ClientData.DB.Client2.Rows.Count = 0 Then Return False
        Dim row As crmDBA.ClientDataSet.Client2Row = GlobalApp.ClientData.DB.Client2(0)
        Dim suffix As String = IIf(m_App = 1, "", "_2")
        Return Not IsDBNull(row("ID_Verified_Date" & suffix)) AndAlso Not IsDBNull(row("Address_Verified_Date" & suffix))
    End Function

    Private Sub ShowState()
        If Me.DesignMode OrElse GlobalApp.User Is Nothing Then Exit Sub
        Me.Image = IIf(IsVerified(), GlobalFunctions.GetTickIcon, GlobalFunctions.GetCrossIcon)
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ShowState()
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
        Using frm As New IDverification(m_App)
            frm.ShowDialog(Me.FindForm)
        End Using
        ShowState()
    End Sub

End Class
