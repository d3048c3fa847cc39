''' <summary>
''' Shows a screen that, on load, builds a controller over its sales-info list, detail view, action
''' strip and notes, and passes the read-only flag and Next clicks to it. The read-only flag may be
''' set before the controller exists, so it is kept in a field and copied across once Load creates
''' the controller.
''' </summary>
Public Class ClientFactFindSelector
    Inherits BaseScreen

    Private WithEvents mController As ControllerFactFindSelector

    ''' <summary>
    ''' Holds the flag until Load creates the controller, which then receives it.
    ''' </summary>
    Private mReadOnly As Boolean = False


    Private Sub FactFindSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mController = New ControllerFactFindSelector(Me.ViewSalesInfoList1, Me.ViewSalesInfoDetail1, Me.ViewSalesActionStrip1, Me.FFNotes)
        mController.ReadOnly = mReadOnly
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The setter can run before Load, when there is no controller yet; Load copies the
            ' stored value later.
            If Not mController Is Nothing Then
                mController.ReadOnly = mReadOnly
            End If
        End Set
    End Property

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        mController.MoveToNextScreen()
    End Sub

    Public Overrides Function SaveScreen() As Boolean
        FFNotes.SaveNotesSettings()

    End Function

    Private Sub ClientFactFindSelector_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Stretches the notes panel down to the screen's bottom, leaving 15 pixels, e.g. screen
        ' height 500 and panel top 100 give a height of 385.
        NotesPanel.Height = Me.Height - NotesPanel.Top - 15
    End Sub

End Class
