' Edits one sourcing-system provider row through a combo of sourcing systems and two text boxes.
' Assigning Data raises LoadSourcingSystemData so the host can hand back the systems table by
' reference, rebuilds the combo from it, stores the row and calls Refresh to copy the row into the
' controls. Reading Data copies the controls back into that same row. At design time, detected
' through LicenseManager, both directions skip the controls. Control changes raise EditActivity
' only while EditMode is on, and IsValid checks the entries.
Imports System.ComponentModel

Public Class ViewSourcingSystemProviderDetailEdit
    Implements IViewDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow)


    Private mDR As crmDBA.dsCorporate.SourcingSystemProviderRow
    Private mSourcingSystemItems As ComboBoxItems = Nothing

    Public Event EditActivity() Implements IViewDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow).EditActivity
    Public Event LoadSourcingSystemData(ByRef Data As crmDBA.dsCorporate.SourcingSystemDataTable)

    Public Property Data() As crmDBA.dsCorporate.SourcingSystemProviderRow Implements IViewDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow).Data
        Get
            ' With no row assigned, a new row is created from a fresh table so callers always get
            ' a row; it is detached, belonging to that table without being added to it.
            If mDR Is Nothing Then mDR = CType(New crmDBA.dsCorporate.SourcingSystemProviderDataTable().NewRow(), crmDBA.dsCorporate.SourcingSystemProviderRow)

            If (LicenseManager.UsageMode = LicenseUsageMode.Runtime) Then
                With mDR

                    If Not mSourcingSystemItems Is Nothing Then
                        ' The system Id is only overwritten when an item is selected; otherwise
                        ' the row keeps the Id it already had.
                        If Not mSourcingSystemItems.SelectedItem Is Nothing Then .SourcingSystemID = mSourcingSystemItems.SelectedItem.Id
                    End If

                    ' Every read writes the trimmed text into the stored row, so the row object
                    ' the host assigned is changed in place.
                    .SourcingProviderCode = txtProviderCode.Text.Trim
                    .SourcingProviderDescription = txtProviderDescription.Text.Trim

                End With
            End If

            Return mDR
        End Get
        Set(ByVal value As crmDBA.dsCorporate.SourcingSystemProviderRow)
            If (LicenseManager.UsageMode = LicenseUsageMode.Runtime) Then

                Dim SourcingSystems As crmDBA.dsCorporate.SourcingSystemDataTable = Nothing
                ' The handler fills SourcingSystems through ByRef; if no handler is attached or it
                ' leaves Nothing, the combo keeps its previous items or stays unloaded, and an
                ' unloaded combo makes IsValid fail.
                RaiseEvent LoadSourcingSystemData(SourcingSystems)
                If Not SourcingSystems Is Nothing Then
                    mSourcingSystemItems = New ComboBoxItems(cboSourcingSystem)
                    With mSourcingSystemItems
                        .Clear()
                        For Each SS As crmDBA.dsCorporate.SourcingSystemRow In SourcingSystems
                            .Add(New ComboBoxItem(SS.ID, SS.Description))
                        Next
                    End With
                End If

                ' The row is stored only after the combo is filled so that Refresh can select its
                ' system; assigning Nothing makes Refresh clear the controls.
                mDR = value

                Refresh()

            End If
        End Set
    End Property

    Public Property EditMode() As Boolean Implements IViewDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow).EditMode
        Get
            ' Edit mode has no field of its own; it is read back from the description box's
            ' ReadOnly state.
            Return Not txtProviderDescription.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            cboSourcingSystem.Enabled = value

            txtProviderDescription.ReadOnly = Not value
            txtProviderCode.ReadOnly = Not value

            If value Then
                cboSourcingSystem.Focus()
            End If
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IViewDetailEdit(Of crmDBA.dsCorporate.SourcingSystemProviderRow).IsValid
        Get

            ' A valid entry needs both text fields non-empty once trimmed, as Data stores them, and
            ' a selected system whose Id is above zero.
            If txtProviderDescription.Text.Trim.Length <= 0 Then Return False
            If txtProviderCode.Text.Trim.Length <= 0 Then Return False
            ' Without a loaded combo no system can be chosen.
            If mSourcingSystemItems Is Nothing Then Return False
            If (mSourcingSystemItems.SelectedItem Is Nothing) OrElse (mSourcingSystemItems.SelectedItem.Id <= 0) Then Return False

            Return True

        End Get
    End Property

    Private Sub DataChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProviderDescription.TextChanged, txtProviderCode.TextChanged, cboSourcingSystem.SelectedIndexChanged
        ' Refresh sets the text boxes and combo as well, which raises these events; outside edit
        ' mode they are ignored, so loading a row does not count as an edit.
        If Not EditMode Then Exit Sub

        RaiseEvent EditActivity()
    End Sub

    Public Overrides Sub Refresh()
        MyBase.Refresh()

        If Not mDR Is Nothing Then
            With mDR
                If Not mSourcingSystemItems Is Nothing Then
                    ' The selection follows the row's SourcingSystemID by looking it up among the
                    ' loaded items with Find.
                    mSourcingSystemItems.SelectedItem = mSourcingSystemItems.Find(.SourcingSystemID)
                End If

                txtProviderDescription.Text = .SourcingProviderDescription
                txtProviderCode.Text = .SourcingProviderCode
            End With
        Else
            If Not mSourcingSystemItems Is Nothing Then
                mSourcingSystemItems.SelectedItem = Nothing
            End If

            txtProviderDescription.Text = String.Empty
            txtProviderCode.Text = String.Empty
        End If
    End Sub
End Class
