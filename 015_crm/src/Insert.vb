' Holds a display label and separate text; ToString returns the label only.
Imports GalnoRix.TheKey.Client.UI.UserControls

Public Class Insert
    Public DisplayText As String
    Public Text As String

    Public Overrides Function ToString() As String
        Return DisplayText
    End Function
End Class
