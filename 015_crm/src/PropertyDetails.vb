' Edits a property's address and details on a user control and moves them between the control and
' the client data in GlobalApp.ClientData. On load, the client's mortgage and insurance products
' fill the CopyPropFrom list, and m_propID keeps their IDs in the same order so that a selection
' can find that product's address row. Copying to the present address follows a fixed order: an
' input check, a cancelable PropertyAddressUpdating event, a user confirmation, the data update,
' then PropertyAddressUpdated. A host reads and checks the entered values through
' GetPropertyDetails and DataCompleted, and validation from the mandatory extender and the address
' control is relayed as FactFindControlValidating.
Imports crmDBA

Public Class PropertyDetails

    ''' <summary>
    ''' Product IDs kept in step with the CopyPropFrom items, so slot i holds the ID of list item i.
    ''' </summary>
    Dim m_propID() As String

#Region "Events"
    Public Event TypeChanged(ByVal newType As String)


#Region "Property Address Events"
    Public Event PropertyAddressUpdated As EventHandler
    ''' <summary>
    ''' Raised before the present address is overwritten; a handler that sets Cancel stops the
    ''' update before the user is asked to confirm.
    ''' </summary>
    Public Event PropertyAddressUpdating As EventHandler(Of PropertyAddressUpdatingEventArgs)
#End Region
#End Region


    Private Sub CopyAddressToPresent_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CopyAddressToPresent.LinkClicked


        'Check for empty address
        If pAddress.Line1.Text.Length = 0 OrElse pAddress.PostCode.Length = 0 Then
            MessageBox.Show("Please enter a valid address", "Input Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        'Give the client / special user the opportunity to cancel the program given
        'current loading properties.
        Dim arg As New PropertyAddressUpdatingEventArgs()
        ' Raised after the input check but before the confirmation prompt, so a listener can stop
        ' the update without the user seeing the prompt.
        RaiseEvent PropertyAddressUpdating(Me, arg)
        If arg.Cancel Then
            Exit Sub
        End If


        'Ask if sure...
        If MessageBox.Show("Are you sure you wish to update the current address with these new details?", _
                            "Update Address", MessageBoxButtons.YesNo, _
                             MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        With pAddress

            'Update details in dba
            GlobalApp.ClientData.UpdatePresentAddress(.Line1.Text, .Line2.Text, .Line3.Text, .Line4.Text, .PostCode)

        End With

        'Refresh details in underlying controls.
        RaiseEvent PropertyAddressUpdated(Me, System.EventArgs.Empty)


    End Sub

    Public Sub HideCopyOptions()
        Me.LabelCopyAddress.Visible = False
        Me.CopyPropFrom.Visible = False
    End Sub

    Private Sub CopyAddressFromPresent_LinkClicked_1(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CopyAddressFromPresent.LinkClicked
        With pAddress

            'Transfer address details to underlying controls.
            .Line1.Text = GlobalApp.ClientData.DB.Client(0).PresentAddress_Line1_1
            .Line2.Text = GlobalApp.ClientData.DB.Client(0).PresentAddress_Line2_1
            .Line3.Text = GlobalApp.ClientData.DB.Client(0).PresentAddress_Line3_1
            .Line4.Text = GlobalApp.ClientData.DB.Client(0).PresentAddress_Line4_1
            .PostCode = GlobalApp.ClientData.DB.Client(0).PresentAddress_PostCode_1

        End With
    End Sub

    Private Sub PropertyDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Get list of mortgage products to use as copy reference
        If GlobalApp.ClientData Is Nothing Then Exit Sub
        ' Sized from the whole ClientProducts row count, so it has room even though only some rows
        ' are stored; for example, 5 products of which 2 match fill only slots 0 and 1.
        ReDim m_propID(GlobalApp.ClientData.DB.ClientProducts.Rows.Count)
        Dim i As Integer = 0
        For Each row As ClientDataSet.ClientProductsRow In GlobalApp.ClientData.DB.ClientProducts.Select()
            ' The index i advances only for these two types, which keeps m_propID aligned with the
            ' list indexes.
            If row.Type = "Mortgage" Or row.Type = "Insurance" Then
                Me.CopyPropFrom.Items.Add(row.Type & ", " & row.Provider & ", " & row.Status)
                m_propID(i) = row.ID
                i += 1
            End If
        Next


    End Sub

    Private Sub CopyPropFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyPropFrom.SelectedIndexChanged
        If Me.CopyPropFrom.SelectedIndex = -1 Then Exit Sub
        Dim row As DataRow
        ' Each item's text begins with the product type, so a "Mortgage, ..." entry uses
        ' MortgageDetails and any other entry uses InsuranceDetails.
        If Me.CopyPropFrom.Text.StartsWith("Mortg") Then
            row = GlobalApp.ClientData.DB.MortgageDetails.FindByClientRefID(GlobalApp.ClientData.ClientRef, m_propID(Me.CopyPropFrom.SelectedIndex))
        Else
            row = GlobalApp.ClientData.DB.InsuranceDetails.FindByClientRefID(GlobalApp.ClientData.ClientRef, m_propID(Me.CopyPropFrom.SelectedIndex))
        End If

        ' With no details row for this client and product ID, the fields keep their current
        ' values.
        If row Is Nothing Then
            crmDBA.DataAccess.MsgBox("No property infomation entered on this product", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If


        Me.pAddress.Line1.Text = crmDBA.DataAccess.dbnonull(row("Address_Line1"))
        Me.pAddress.Line2.Text = crmDBA.DataAccess.dbnonull(row("Address_Line2"))
        Me.pAddress.Line3.Text = crmDBA.DataAccess.dbnonull(row("Address_Line3"))
        Me.pAddress.Line4.Text = crmDBA.DataAccess.dbnonull(row("Address_Line4"))
        Me.pAddress.PostCode = crmDBA.DataAccess.dbnonull(row("Address_PostCode"))
        Me.YearBuilt.Text = crmDBA.DataAccess.dbnonull(row("YearHouseBuilt"))
        Me.Bedrooms.Text = crmDBA.DataAccess.dbnonull(row("NumberOfBedrooms"))
        Me.PropType.Text = crmDBA.DataAccess.dbnonull(row("Property_Type"))

    End Sub

    Public Function GetPropertyDetails() As crmDBA.PropertyDetails
        Dim prp As New crmDBA.PropertyDetails
        prp.Addr1 = Me.pAddress.Line1.Text
        prp.Addr2 = Me.pAddress.Line2.Text
        prp.Addr3 = Me.pAddress.Line3.Text
        prp.Addr4 = Me.pAddress.Line4.Text
        prp.AddrPC = Me.pAddress.PostCode
        prp.ConstructionYear = Me.YearBuilt.ValueAsInteger
        prp.NumberBedrooms = Me.Bedrooms.ValueAsInteger
        prp.PropertyType = Me.PropType.Text
        Return prp

    End Function

    Public Function DataCompleted() As Boolean
        'Check data amount...
        Select Case False
            Case Me.pAddress.PostCode <> ""

            Case Me.pAddress.Line1.Text <> ""
            ' The year must be above 1000, so a blank field or 0 fails.
            Case Me.YearBuilt.ValueAsInteger > 1000
            ' The integer converts to Boolean, so 0 bedrooms counts as False and fails, while any
            ' non-zero count passes.
            Case Me.Bedrooms.ValueAsInteger
            Case Else
                Return True
        End Select


    End Function

    Private Sub PropType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropType.SelectedIndexChanged
        'Raise later event to allow listeners to reflect any other info
        'relative to this.
        '(Stamp duty & interest only workings)
        RaiseEvent TypeChanged(Me.PropType.Text)
    End Sub

    ''' <summary>
    ''' Puts the alert icon on the right, limits the rule to the given version, ties the control to
    ''' this container and sets whether it is mandatory.
    ''' </summary>
    Public Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pblnMandatory As Boolean, ByVal oVersion As crmDBA.SystemInfo.UserSettings.eCDversion)
        mandatoryExtenderProperty.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        mandatoryExtenderProperty.SetClients(pobjControl, New crmDBA.SystemInfo.UserSettings.eCDversion() {oVersion})
        mandatoryExtenderProperty.SetContainer(pobjControl, Me)
        mandatoryExtenderProperty.SetMandatory(pobjControl, pblnMandatory)
    End Sub

    Private Sub mandatoryExtenderProperty_ControlValidating() Handles mandatoryExtenderProperty.ControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

    Public Event FactFindControlValidating()

    ''' <summary>
    ''' The address control's own validation is relayed the same way, so a host has only one event
    ''' to handle.
    ''' </summary>
    Private Sub pAddress_FactFindControlValidating() Handles pAddress.FactFindControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub
End Class

#Region "Event Args"
Public Class PropertyAddressUpdatingEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Set to True by a PropertyAddressUpdating handler to stop the present-address update.
    ''' </summary>
    Public Cancel As Boolean
End Class

#End Region
