''' <summary>
''' Base of the screens that Main.MoveToScreen shows, one at a time, docked in the main menu's
''' panel. Before a screen is replaced it is asked to save; True from SaveScreen keeps it open.
''' </summary>
Public Class BaseScreen
    Inherits System.Windows.Forms.UserControl

    Private mReadOnly As Boolean = False

    ''' <summary>
    ''' Saves the screen's data before it is closed. True means the screen must stay open (its
    ''' data is not complete); a screen with nothing to save has no reason to stay.
    ''' </summary>
    Public Overridable Function SaveScreen() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Locks or unlocks every input of the screen.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

End Class
