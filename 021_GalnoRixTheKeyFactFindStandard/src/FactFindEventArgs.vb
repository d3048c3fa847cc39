''' <summary>
''' Carries nothing beyond its sender: a fact-find page's answers have changed and the fact find
''' should check them again.
''' </summary>
Public Class FactFindEventArgs
    Inherits EventArgs
End Class
