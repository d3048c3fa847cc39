#Region "Imports"

#End Region

Public Class globalVar
#Region "ProductType"
    Structure ProductType
        Public Name As String
        Public SubType As String()
        Public Status As String()
        Public Function Exists(ByVal sType As String) As Boolean
            ' The match is ordinal and case-sensitive, and the search stops at the first equal
            ' subtype.
            For Each s As String In SubType
                If (s.Equals(sType)) Then Return True
            Next
            Return False
        End Function

    End Structure

#End Region 'ProductType

    ''' <summary>
    ''' Products must be assigned before any method below runs, since each one calls GetUpperBound
    ''' on it.
    ''' </summary>
    Public Products() As ProductType

    Public Function FindProductName(ByVal Name As String) As Integer
        For i As Integer = 0 To Products.GetUpperBound(0)
            ' If names repeat, the first matching index wins.
            If Products(i).Name = Name Then Return i
        Next
        Return -1
    End Function

    Public Function ProductExists(ByVal Name As String, ByVal basis As String) As Boolean

        For i As Integer = 0 To Products.GetUpperBound(0)
            ' Only the first product with this name is checked. A later product with the same name
            ' is never consulted.
            If Products(i).Name = Name Then Return Products(i).Exists(basis)
        Next
        Return False
    End Function

    Public Function ProductTypeArray() As String()
        ' The names array has the same length and order as Products.
        Dim Prod(Products.GetUpperBound(0)) As String
        For i As Integer = 0 To Products.GetUpperBound(0)
            Prod(i) = Products(i).Name
        Next
        Return Prod
    End Function

    Public Function ProductTypeStatusArray(ByVal name As String) As String()
        Dim i As Integer = FindProductName(name)

        ' An unknown name gives an empty array rather than Nothing. A known name returns the
        ' product's own Status array.
        If (i = -1) Then Return New String() {}
        Return Products(i).Status
    End Function

End Class
