''' <summary>
''' Shows the names and dates of birth of one or two clients, which of them holds the eNBS business,
''' and the application date, but saves back only the dates. A host sets Holder and
''' DateBusinessWritten, then calls LoadData with a client row; LoadData fills the controls,
''' validates, and clears the dirty flag. Any change to the three date pickers marks the control
''' dirty, revalidates and raises DataChanged. SaveData writes the dates of birth to the row and
''' copies the application date into DateBusinessWritten for the host to read. The two
''' ReadOnlyLoadData overloads fill the same controls from stored insurance or mortgage rows and
''' lock them.
''' </summary>
Public Class eNBSClientsNameAndDOB
    Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow)

    ''' <summary>
    ''' The entries of ComboBoxApplicant by index ("App1", "App2", "Both"), which is also the Holder
    ''' stored on the eNBS rows.
    ''' </summary>
    Public Enum enumApplicant
        Client_1 = 0
        Client_2 = 1
        Joint = 2
    End Enum

    ''' <summary>
    ''' Set by the date Changed handler and cleared at the end of LoadData, so loading by itself
    ''' never counts as an edit.
    ''' </summary>
    Private _isDirty As Boolean
    ''' <summary>
    ''' While true, isValid returns True and shows no error icons.
    ''' </summary>
    Private _readonly As Boolean
    Public Event DataChanged()
    ''' <summary>
    ''' Read by LoadData to choose the applicant entry, so it must be set before LoadData runs.
    ''' </summary>
    Private _holder As String
    ''' <summary>
    ''' When Nothing, LoadData leaves the application date picker as it was.
    ''' </summary>
    Private _datebusinesswritten As Nullable(Of DateTime)

    Public Property Holder() As String
        Get
            Return _holder
        End Get

        Set(ByVal Value As String)
            _holder = Value
        End Set
    End Property

    Public Property DateBusinessWritten() As Nullable(Of DateTime)
        Get
            Return _datebusinesswritten
        End Get

        Set(ByVal Value As Nullable(Of DateTime))
            _datebusinesswritten = Value
        End Set
    End Property

    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).isDirty
        Get
            Return _isDirty
        End Get
    End Property

    Public Sub LoadData(ByVal Data As crmDBA.ClientDataSet.ClientRow) Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).LoadData
        ' FindStringExact returns -1 when the title is not in the list, which leaves no title
        ' selected.
        Me.ComboBoxTitle1.SelectedIndex = Me.ComboBoxTitle1.FindStringExact(Data.Title_1)
        Me.TextBoxName1.Text = Data.FirstName_1
        Me.TextBoxSurname1.Text = Data.Surname_1
        If Not Data.IsDOB_1Null Then Me.DateLookup1.DateValue = Data.DOB_1 Else Me.DateLookup1.Clear()
        ' The second client's fields are filled only for joint clients; otherwise they keep
        ' whatever they already held.
        If GlobalApp.ClientData.isJoint = True Then
            Me.ComboBoxTitle2.SelectedIndex = Me.ComboBoxTitle2.FindStringExact(Data.Title_2)
            Me.TextBoxName2.Text = Data.FirstName_2
            Me.TextBoxSurname2.Text = Data.Surname_2
            If Not Data.IsDOB_2Null Then Me.DateLookup2.DateValue = Data.DOB_2 Else Me.DateLookup2.Clear()
        End If

        ' Maps the holder to one of the three combo entries; any other result leaves the combo
        ' text unchanged.
        Select Case GlobalApp.ClientData.GetHolderFromProduct(_holder)
            Case crmDBA.Applicant.App1
                ComboBoxApplicant.Text = "App1"
            Case crmDBA.Applicant.App2
                ComboBoxApplicant.Text = "App2"
            Case crmDBA.Applicant.Joint
                ComboBoxApplicant.Text = "Both"
        End Select

        If DateBusinessWritten IsNot Nothing Then
            DateLookupApplicationDate.DateValue = DateBusinessWritten.Value
        End If

        ' Validating before clearing the flag shows missing-value icons straight away without
        ' marking the control dirty.
        isValid()
        _isDirty = False
    End Sub

    Public Sub ReadOnlyLoadData(ByVal data As crmDBA.dsSesame.InsuranceDetailsRow)
        ' Set first, so any validation run while the controls are being filled skips the checks.
        _readonly = True

        Me.ComboBoxTitle1.Text = data.ClientTitle1
        Me.TextBoxName1.Text = data.ClientFirstName1
        Me.TextBoxSurname1.Text = data.ClientSurname1
        If Not data.IsClientDOB1Null Then Me.DateLookup1.DateValue = data.ClientDOB1

        Me.ComboBoxTitle2.Text = data.ClientTitle2
        Me.TextBoxName2.Text = data.ClientFirstName2
        Me.TextBoxSurname2.Text = data.ClientSurname2
        If Not data.IsClientDOB2Null Then Me.DateLookup2.DateValue = data.ClientDOB2

        ' Holder is used directly as the combo index: 0 App1, 1 App2, 2 Both.
        Me.ComboBoxApplicant.SelectedIndex = data.Holder
        ' For a single holder the second group's caption is blanked. For holder 1 the first group
        ' is retitled with the combo text "App2". For holder 2 both captions stay.
        Select Case data.Holder
            Case 0
                Me.GroupBox1App2.Text = ""
            Case 1
                Me.GroupBoxApp1.Text = Me.ComboBoxApplicant.Text
                Me.GroupBox1App2.Text = ""
        End Select

        Me.DateLookupApplicationDate.DateValue = data.DateBusinessWritten

        SetReadonly()
    End Sub

    ''' <summary>
    ''' Does the same work as the insurance overload, but sets the application date before adjusting
    ''' the captions.
    ''' </summary>
    Public Sub ReadOnlyLoadData(ByVal data As crmDBA.dsSesame.MortgageDetailsRow)
        _readonly = True

        Me.ComboBoxTitle1.Text = data.ClientTitle1
        Me.TextBoxName1.Text = data.ClientFirstName1
        Me.TextBoxSurname1.Text = data.ClientSurname1
        If Not data.IsClientDOB1Null Then Me.DateLookup1.DateValue = data.ClientDOB1

        Me.ComboBoxTitle2.Text = data.ClientTitle2
        Me.TextBoxName2.Text = data.ClientFirstName2
        Me.TextBoxSurname2.Text = data.ClientSurname2
        If Not data.IsClientDOB2Null Then Me.DateLookup2.DateValue = data.ClientDOB2

        Me.ComboBoxApplicant.SelectedIndex = data.Holder
        Me.DateLookupApplicationDate.DateValue = data.DateBusinessWritten

        Select Case data.Holder
            Case 0
                Me.GroupBox1App2.Text = ""
            Case 1
                Me.GroupBoxApp1.Text = Me.ComboBoxApplicant.Text
                Me.GroupBox1App2.Text = ""
        End Select

        SetReadonly()
    End Sub

    ''' <summary>
    ''' Setting True locks the controls; setting False only clears the flag and does not unlock
    ''' them.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).ReadOnly
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
            If value Then
                SetReadonly()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Titles and names are not written back, and DOB_2 is written only for joint clients. The
    ''' application date goes to the property, not to the row.
    ''' </summary>
    Public Sub SaveData(ByVal Data As crmDBA.ClientDataSet.ClientRow) Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).SaveData
        With Data
            .DOB_1 = Me.DateLookup1.DateValue
            If GlobalApp.ClientData.isJoint = True Then
                .DOB_2 = Me.DateLookup2.DateValue
            End If
            DateBusinessWritten = Me.DateLookupApplicationDate.DateValue
        End With
    End Sub

    ''' <summary>
    ''' One handler serves all three pickers, so a change to any of them has the same effect.
    ''' </summary>
    Private Sub DateLooks_Changed(ByVal sender As Object) Handles DateLookup1.Changed, _
        DateLookup2.Changed, DateLookupApplicationDate.Changed
        _isDirty = True
        isValid()
        RaiseEvent DataChanged()
    End Sub

    ''' <summary>
    ''' Only the date pickers and the applicant combo are locked; the title and name controls are
    ''' left as they are.
    ''' </summary>
    Private Sub SetReadonly()
        Me.DateLookup1.ReadOnly = True
        Me.DateLookup2.ReadOnly = True
        Me.DateLookupApplicationDate.ReadOnly = True
        Me.ComboBoxApplicant.Enabled = False
    End Sub

    Public Function isValid() As Boolean
        Dim _isValid As Boolean = True

        ' Clearing first removes icons left by an earlier run, even when read-only returns
        ' straight after.
        ErrorProvider.Clear()
        If _readonly Then Return True

        If Not DateLookup1.HasValue Then
            ErrorProvider.SetError(DateLookup1, "A value is required")
            _isValid = False
        End If
        If GlobalApp.ClientData.isJoint AndAlso Not DateLookup2.HasValue Then
            ErrorProvider.SetError(DateLookup2, "A value is required")
            _isValid = False
        End If

        If Not DateLookupApplicationDate.HasValue Then
            ErrorProvider.SetError(DateLookupApplicationDate, "A value is required")
            _isValid = False
        Else
            ' The comparison is against today's midnight, so today passes and any later day fails.
            If DateLookupApplicationDate.DateValue > New Date(Now.Year, Now.Month, Now.Day) Then
                ErrorProvider.SetError(DateLookupApplicationDate, "The Application date is not allowed in the future or more than 12 months in the past.")
                _isValid = False
            End If

            ' The lower bound is the same calendar day twelve months back, so that day passes and
            ' the day before fails. AddMonths moves a day the month lacks, such as 29 February, to
            ' the month's last day.
            If DateLookupApplicationDate.DateValue < New Date(Now.Year, Now.Month, Now.Day).AddMonths(-12) Then
                ErrorProvider.SetError(DateLookupApplicationDate, "The Application date is not allowed more than 12 months in the past or in the future.")
                _isValid = False
            End If
        End If

        ' When both range checks fail, the second SetError replaces the first message on the same
        ' control.
        Return _isValid
    End Function

End Class
