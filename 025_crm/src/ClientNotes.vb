''' <summary>
''' Screen showing the current client's notes on load; setting ReadOnly applies the flag to the
''' screen and its client summary, and saving stores the notes control's settings.
''' </summary>
Public Class ClientNotes
    Inherits crm.BaseScreen

    Private Sub ClientNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Notes1.LoadNotes(GlobalApp.ClientData, "")
    End Sub

    Private mReadOnly As Boolean = False

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value

            ' Runs on every assignment, so the stored flag and the controls' state stay in step.
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me, Me.ClientSummary1)
        End Set
    End Property


    Public Overrides Function SaveScreen() As Boolean
        Notes1.SaveNotesSettings()
    End Function
End Class
