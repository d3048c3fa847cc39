''' <summary>
''' Supplies a fixed list of six client position names, along with lookups that tell whether a
''' position needs a status, needs purchase options, or is buy-to-let.
''' </summary>
Public Class LanvalorData

    Public Shared Function GetClientPositions() As String()
        Return {"Homemover", "Remortgage", "First Time Buyer", "BTL - purchase", "BTL - remortgage", "Protection Only"}
    End Function


    ''' <summary>
    ''' Returns True for Homemover, First Time Buyer and BTL - purchase. A name outside the list
    ''' matches no Case and falls through to the Boolean default, False.
    ''' </summary>
    Public Shared Function ClientPositionRequiresStatus(ByVal ClientPosition As String) As Boolean
        Select Case ClientPosition
            Case "Homemover" : Return True
            Case "Remortgage" : Return False
            Case "First Time Buyer" : Return True
            Case "BTL - purchase" : Return True
            Case "BTL - remortgage" : Return False
            Case "Protection Only" : Return False
        End Select
    End Function
    ''' <summary>
    ''' Gives the same answers as ClientPositionRequiresStatus for every listed name.
    ''' </summary>
    Public Shared Function ClientPositionRequiresPurchaseOptions(ByVal ClientPosition As String) As Boolean
        Select Case ClientPosition
            Case "Homemover" : Return True
            Case "Remortgage" : Return False
            Case "First Time Buyer" : Return True
            Case "BTL - purchase" : Return True
            Case "BTL - remortgage" : Return False
            Case "Protection Only" : Return False
        End Select
    End Function

    ''' <summary>
    ''' Only the two BTL names return True, and unlisted names return False.
    ''' </summary>
    Public Shared Function ClientPositionIsBuyToLet(ByVal ClientPosition As String) As Boolean
        Select Case ClientPosition
            Case "Homemover" : Return False
            Case "Remortgage" : Return False
            Case "First Time Buyer" : Return False
            Case "BTL - purchase" : Return True
            Case "BTL - remortgage" : Return True
            Case "Protection Only" : Return False
        End Select
    End Function

End Class
