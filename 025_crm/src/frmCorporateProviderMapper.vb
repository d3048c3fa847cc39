''' <summary>
''' Modal dialog that maps a sourcing system provider to a corporate provider, through a
''' ControllerDetailEdit bound to SSProviderDetail and EditStrip. Add builds a detached row,
''' optionally seeded from a corporate provider. Edit loads an existing row only when its corporate
''' provider is active, and both show the form modally. Choosing a provider in CorporateProviderList
''' writes its ID into the row and, while description tracking is on, copies its description too.
''' The three flags let that copying stop once the user types their own description during an add,
''' and saving runs through the controller's SaveData event, which rejects duplicates before calling
''' the data layer.
''' </summary>
Public Class frmCorporateProviderMapper
    Inherits System.Windows.Forms.Form

#Region " Local Variables"
    Private WithEvents mController As ControllerDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow)
#End Region

#Region " Form Level Variables"
    ''' <summary>
    ''' Set to True only by Add after its row is loaded; Edit never sets it, so tracking can change
    ''' only while adding.
    ''' </summary>
    Private mAdding As Boolean = False
    ''' <summary>
    ''' While True, each provider selection overwrites the sourcing description with the selected
    ''' provider's description.
    ''' </summary>
    Private mTrackProviderDescription As Boolean = False
    ''' <summary>
    ''' True while OnRowSelected writes into the row, so EditActivity raised during that write is
    ''' not taken as a user edit.
    ''' </summary>
    Private mRowChanging As Boolean = False
#End Region

#Region " Event Handlers"
    Private Sub frmCorporateProviderMapper_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' setup response to enter and escape keys
        Me.AcceptButton = Me.EditStrip.btnSave
        Me.CancelButton = Me.EditStrip.btnCancel
    End Sub
    ''' <summary>
    ''' Hands the detail control the shared dataset's sourcing system table when it asks for its
    ''' list data.
    ''' </summary>
    Private Sub SSProviderDetail_LoadSourcingSystemData(ByRef Data As crmDBA.dsCorporate.SourcingSystemDataTable) Handles SSProviderDetail.LoadSourcingSystemData
        Data = crmDBA.CorporateData.DataSet.SourcingSystem
    End Sub
    Private Sub EditStrip_OnCancelClick() Handles EditStrip.OnCancelClick
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Success is only set False here; a successful save sets DialogResult to OK, which closes the
    ''' modal form.
    ''' </summary>
    Private Sub mController_SaveData(ByRef Data As crmDBA.dsCorporate.SourcingSystemProviderRow, ByRef Success As Boolean) Handles mController.SaveData
        If crmDBA.CorporateData.SourcingSystemProvider_Exists(Data) Then
            MessageBox.Show(String.Format("Mapping to '{0}' cannot be saved because one already exists.", Data.SourcingProviderCode), _
                            "Cannot Add Duplicate Mapping", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Success = False
        Else
            If crmDBA.CorporateData.SourcingSystemProvider_Save(Data) Then
                ' everything worked out - return
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("An unexpected error occurred when saving sourcing system provider record.", _
                                "Saving Sourcing System Provider", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Success = False
            End If
        End If
    End Sub
    Private Sub CorporateProviderList_OnRowSelected() Handles CorporateProviderList.OnRowSelected
        mRowChanging = True
        If mTrackProviderDescription Then
            ' Refresh follows the write so the control shows the copied description.
            SSProviderDetail.Data.SourcingProviderDescription = CorporateProviderList.SelectedRow.Description
            SSProviderDetail.Refresh()
        End If
        ' The ID is written on every selection, whether or not tracking is on.
        SSProviderDetail.Data.CorporateProviderID = CorporateProviderList.SelectedRow.ID
        mRowChanging = False
    End Sub
    Private Sub SSProviderDetail_EditActivity() Handles SSProviderDetail.EditActivity
        If mAdding Then
            If Not mRowChanging Then
                ' Example: during an add the user clears the description, so tracking turns on and
                ' the next selection copies the provider's description; typing any text turns it
                ' off, and later selections keep that text.
                mTrackProviderDescription = (SSProviderDetail.Data.SourcingProviderDescription = String.Empty)
            End If
        End If
    End Sub
#End Region

#Region " Public Methods"
    ''' <summary>
    ''' Adds a new row to the corporate provider code table.
    ''' </summary>
    ''' <param name="Data">The row to use as the initilization state.</param>
    Public Function Add(Optional ByVal Data As crmDBA.dsCorporate.CorporateProviderRow = Nothing) As crmDBA.dsCorporate.SourcingSystemProviderRow
        Me.Text = "New Mapping"

        mController = New ControllerDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow) _
                                        (Me.SSProviderDetail, Me.EditStrip)

        ' The row comes from a new, separate table rather than from the shared dataset, and it is
        ' returned to the caller after OK.
        Dim CurrentRow As crmDBA.dsCorporate.SourcingSystemProviderRow = New crmDBA.dsCorporate.SourcingSystemProviderDataTable().NewSourcingSystemProviderRow()
        Me.CorporateProviderList.Data = crmDBA.CorporateData.DataSet.CorporateProvider
        ' Only active corporate providers are offered for a new mapping.
        Me.CorporateProviderList.Filter = "Active=1"
        If Not Data Is Nothing Then
            Me.CorporateProviderList.SelectedRow = Data
            ' With a seed provider, the row starts pointing at it and takes its description;
            ' without one, the new row's own values stay.
            CurrentRow.ID = 0
            CurrentRow.CorporateProviderID = Data.ID
            CurrentRow.SourcingProviderDescription = Data.Description
        End If

        mController.LoadData(CurrentRow, True)
        ' These flags are set after LoadData, so edit events raised during the load do not change
        ' tracking. mRowChanging starts False so the user's own edits change tracking at once.
        mAdding = True
        mRowChanging = False
        mTrackProviderDescription = True

        ' CurrentRow is returned rather than mController.Data, and Nothing comes back on cancel.
        If Me.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return CurrentRow
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Edits the given sourcing system provider table row.
    ''' </summary>
    ''' <param name="Data">A reference to the provider record to edit.</param>
    Public Function Edit(ByRef Data As crmDBA.dsCorporate.SourcingSystemProviderRow) As Boolean
        Me.Text = "Edit Mapping"

        Dim retVal As Boolean = False

        If Not Data Is Nothing Then
            ' The list is disabled so the corporate provider of an existing mapping cannot be
            ' changed here.
            Me.CorporateProviderList.Enabled = False
            Me.CorporateProviderList.Data = crmDBA.CorporateData.DataSet.CorporateProvider
            Me.CorporateProviderList.SelectedRow = crmDBA.CorporateData.DataSet.CorporateProvider.FindByID(Data.CorporateProviderID)
            ' only edit active mapped providers
            If Me.CorporateProviderList.SelectedRow.Active Then
                mController = New ControllerDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow) _
                                       (Me.SSProviderDetail, Me.EditStrip)

                mController.LoadData(Data)

                retVal = (Me.ShowDialog() = Windows.Forms.DialogResult.OK)
            Else
                MessageBox.Show("The selected mapping relates to an inactive provider code." & ControlChars.CrLf & ControlChars.CrLf & _
                                "Activate the provider before attempting to edit this mapping.", "Cannot Edit Inactive Mapping", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        ' False when Data is Nothing, the provider is inactive, or the dialog was cancelled.
        Return retVal
    End Function
#End Region
End Class
