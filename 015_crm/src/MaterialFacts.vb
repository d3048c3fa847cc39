''' <summary>
''' Wraps the OptMore control: value reads, writes and the null check are passed straight to it. On
''' load it also gives OptMore the current sales info UID from the global client data.
''' </summary>
Public Class MaterialFacts
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Function GetValue() As Boolean
        Return OptMore.GetValue
    End Function

    Public Function IsNull() As Boolean
        Return OptMore.IsNull
    End Function

    Public Sub SetValue(ByVal Value As String)
        OptMore.SetValue(Value)
    End Sub

    Public Function GetValueString() As String
        Return OptMore.GetValueString
    End Function


    Private Sub MaterialFacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no client loaded, OptMore keeps whatever SalesInfoUID it already had.
        If Not GlobalApp.ClientData Is Nothing Then
            OptMore.SalesInfoUID = GlobalApp.ClientData.CurrentSalesInfoUID
        End If
    End Sub
End Class
