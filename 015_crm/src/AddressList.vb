' Shows a client's previous addresses in a list with a "Select address" placeholder at index 0 and
' returns the row behind the chosen entry. Each entry is labelled with the flat number, else the
' house number, else the house name, followed by the street.
Option Strict On

Public Class AddressList

    Private _clientAddresses As List(Of crmDBA.ClientDataSet.ClientAddressRow)

    Public Sub LoadAddresses(ByVal forClient As Integer)
        Addresses.Items.Clear()
        Addresses.Items.Add("Select address")
        Addresses.SelectedIndex = 0

        Dim addressRows() As crmDBA.ClientDataSet.ClientAddressRow
        addressRows = CType(GlobalApp.ClientData.DB.ClientAddress.Select("Client = " + forClient.ToString), crmDBA.ClientDataSet.ClientAddressRow())
        ' If there are no rows, only the placeholder is left, so SelectedClientAddress can return
        ' only Nothing.
        If addressRows.Length = 0 Then Exit Sub

        _clientAddresses = GlobalApp.ClientData.GetAddressList(crmDBA.AddressTypes.Previous_Address, CType(forClient, crmDBA.Applicant))
        
        For Each address As crmDBA.ClientDataSet.ClientAddressRow In _clientAddresses
            Dim flatHouseNumber As String
            If Not address.IsFlatNumberNull() Then
                flatHouseNumber = address.FlatNumber
            ElseIf Not address.IsHouseNumberNull() Then
                flatHouseNumber = address.HouseNumber
            Else
                flatHouseNumber = address.HouseName
            End If
            Addresses.Items.Add(flatHouseNumber + " " + address.Street)
        Next
    End Sub

    Public ReadOnly Property SelectedClientAddress() As crmDBA.ClientDataSet.ClientAddressRow
        Get
            If Addresses.SelectedIndex > 0 Then
                ' Entries were added in the same order as _clientAddresses, so index 3 maps to
                ' element 2.
                Return _clientAddresses(Addresses.SelectedIndex - 1)
            End If
            Return Nothing
        End Get
    End Property

    Private Sub Addresses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Addresses.SelectedIndexChanged

    End Sub
End Class
