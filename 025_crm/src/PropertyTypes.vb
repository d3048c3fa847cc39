''' <summary>
''' Fixed display strings for residential property types, shared as constants so every caller stores
''' and compares identical text.
''' </summary>
Public Class PropertyTypes
    Public Const Detached As String = "House Detached"
    Public Const Semi_Detached As String = "House Semi-Detached"
    Public Const Terraced As String = "House Terraced"
    Public Const Flat As String = "Flat"
    Public Const Bungalow As String = "Bungalow"
    Public Const Maisonette As String = "Maisonette"
End Class
