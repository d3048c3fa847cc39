' A user control that shows and edits the sales milestone dates of one SalesInfo row. Data moves
' from the row into the date controls through SetData, and back through GetData, which the Data
' getter calls before it returns the row. The visibility of the IDD, RWL and CID controls, and
' which of them are read-only, depend on user settings and on the eCDversion. Under
' eCDversion.Sesame the "has issued IDD" answer is also loaded and saved through
' GlobalApp.ClientData, and it decides whether the IDD date and button can be used. Each field
' edit raises EditActivity for the host.
Imports crmDBA

Public Class ViewSalesInfoDetail
    Inherits System.Windows.Forms.UserControl
    Implements IViewDetailEdit(Of ClientDataSet.SalesInfoRow)

    Public Event EditActivity() Implements IViewDetailEdit(Of crmDBA.ClientDataSet.SalesInfoRow).EditActivity
    Public Event OnCreateCID()
    Public Event OnCreateIDD()
    Public Event OnCreateReasonWhyLetter()

    ''' <summary>
    ''' The row being edited. While it is Nothing, SetData and GetData do nothing and Data returns
    ''' Nothing.
    ''' </summary>
    Private mDataRow As ClientDataSet.SalesInfoRow = Nothing
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' The defaults (edit mode on, read-only off) agree with each other, because the EditMode
    ''' setter keeps ReadOnly equal to Not EditMode.
    ''' </summary>
    Private mEditMode As Boolean = True

    Private Sub ViewSalesInfoDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The button is shown only when the setting, trimmed and lower-cased, is exactly "true"; a
        ' missing setting reads as "" and hides it.
        btnCreateIDD.Visible = (Not GlobalApp.User Is Nothing AndAlso GlobalApp.User.GetValue("IDDShowOnNewClient", "").Trim.ToLower = "true")

        If Not GlobalApp.User Is Nothing Then
            Dim rwlShow As Boolean
            ' If the setting does not parse as a Boolean, TryParse leaves rwlShow False, so the
            ' button stays hidden.
            Boolean.TryParse(GlobalApp.User.GetValue("RWLShow", "False"), rwlShow)

            Dim rwlDisabled As Boolean = GlobalApp.User.GetValue("DiasableRWLForSale", "false").Trim.ToLower = "true"

            ' The disable setting always wins over RWLShow: the button is hidden even when RWLShow
            ' is "True".
            If rwlDisabled = True Then
                rwlShow = False
            End If

            btnCreateReasonWhyLetter.Visible = rwlShow

            ' Only Sesame asks whether the IDD was issued.
            If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
                Label9.Visible = True
                HasIssuedIDD.Visible = True
            End If

        End If

        ConfigureByCorporate()
    End Sub

    ''' <summary>
    ''' Applies the layout for the current eCDversion. It does nothing when there is no user, so the
    ''' controls keep whatever state they had.
    ''' </summary>
    Private Sub ConfigureByCorporate()
        If GlobalApp.User IsNot Nothing Then
            Dim cdVersion As crmDBA.SystemInfo.UserSettings.eCDversion = GlobalApp.User.UserSettings.GetCDversion()
            If cdVersion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
                pnlCID.Visible = True
                ' The control is taller when pnlCID is shown (195 against 172), which leaves room
                ' for that panel.
                Height = 195
                dtlProduceCID.ReadOnly = True
                dtlProduceIDD.ReadOnly = True
                dtlFactFind.ReadOnly = True
                dtlRWL.ReadOnly = True
            Else
                pnlCID.Visible = False
                Height = 172
                dtlProduceCID.ReadOnly = mReadOnly
                ' The IDD date also follows the IDD answer, as EnableIDDControls sets it.
                EnableIDDControls()
                dtlFactFind.ReadOnly = mReadOnly
                dtlRWL.ReadOnly = mReadOnly
            End If

        End If
    End Sub

    <System.ComponentModel.DefaultValue(True)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' The stored flag is also read by ConfigureByCorporate and EnableIDDControls, so it
            ' has to be assigned before those two calls.
            mReadOnly = Value
            dtlInitialContactMade.ReadOnly = mReadOnly
            dtlProduceCID.ReadOnly = mReadOnly
            dtlFactFind.ReadOnly = mReadOnly
            dtlSourceSelect.ReadOnly = mReadOnly
            dtlProduceKFI.ReadOnly = mReadOnly
            dtlRWL.ReadOnly = mReadOnly
            btnCreateCID.Enabled = Not mReadOnly

            EnableIDDControls()

            ' This runs last so that in Lanvalor the CID, IDD, Fact Find and RWL dates stay
            ' read-only. If it ran before EnableIDDControls, the IDD date would follow mReadOnly
            ' again.
            ConfigureByCorporate()
        End Set
    End Property

    Public Property Data() As ClientDataSet.SalesInfoRow Implements IViewDetailEdit(Of crmDBA.ClientDataSet.SalesInfoRow).Data
        Get
            ' At design time the row is never read or written, so the designer gets Nothing and
            ' does not touch the data row.
            If ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Runtime Then
                ' Reading Data first copies the current control values into the row, so callers
                ' always get the edits made on screen.
                GetData()
            End If
            Return mDataRow
        End Get
        Set(ByVal Value As ClientDataSet.SalesInfoRow)
            If ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Runtime Then
                mDataRow = Value
                SetData()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Pushes the row back into the controls. Any edit in a control that has not yet been copied to
    ''' the row by GetData is replaced.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        SetData()
    End Sub

    ''' <summary>
    ''' For each date column, a null in the row clears its control and a value sets it. Because of
    ''' this, loading a new row leaves no old dates behind.
    ''' </summary>
    Friend Sub SetData()
        If Not mDataRow Is Nothing Then
            With mDataRow
                If .IsInitialContactMadeNull = False Then
                    dtlInitialContactMade.DateValue = .InitialContactMade
                Else
                    dtlInitialContactMade.Clear()
                End If

                If .IsCIDProducedNull = False Then
                    dtlProduceCID.DateValue = .CIDProduced
                Else
                    dtlProduceCID.Clear()
                End If

                If .IsIDDProducedNull = False Then
                    dtlProduceIDD.DateValue = .IDDProduced
                Else
                    dtlProduceIDD.Clear()
                End If

                If .IsFactFindCompleteNull = False Then
                    dtlFactFind.DateValue = .FactFindComplete
                Else
                    dtlFactFind.Clear()
                End If

                If .IsSourceSelectNull = False Then
                    dtlSourceSelect.DateValue = .SourceSelect
                Else
                    dtlSourceSelect.Clear()
                End If

                If .IsKFICompletedNull = False Then
                    dtlProduceKFI.DateValue = .KFICompleted
                Else
                    dtlProduceKFI.Clear()
                End If

                If .IsRWLcompletedNull = False Then
                    dtlRWL.DateValue = .RWLcompleted
                Else
                    dtlRWL.Clear()
                End If

                If Not .IsAppCompletedNull Then txtCompletedApplication.Text = .AppCompleted Else txtCompletedApplication.Text = String.Empty

                ' This branch requires GlobalApp.User to be set, since it is read here without a
                ' check.
                If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

                    ' A non-empty value means the answer is still stored in the older per-client
                    ' location. It is shown, that location is cleared and the value is copied into
                    ' the sales relation, so the next load takes the else branch.
                    Dim value As String = GlobalApp.ClientData.GetDataValue("HasIssuedIDD")
                    HasIssuedIDD.BeginInit()
                    HasIssuedIDD.Reset()
                    If value.Length > 0 Then
                        HasIssuedIDD.SetValue(value)

                        ' Now as we are promoting the field to the sales table we need to ...
                        ' 1) Set the data and read it back from the sales relation
                        ' 2) Reset the legacy data location
                        GlobalApp.ClientData.SetDataValue("HasIssuedIDD", Nothing)
                        GlobalApp.ClientData.SetSalesRelatedValue("HasIssuedIDD", value)
                    Else
                        ' After the move, the answer is read only from the sales relation.
                        HasIssuedIDD.SetValue(GlobalApp.ClientData.GetSalesRelatedValue("HasIssuedIDD"))
                    End If
                    HasIssuedIDD.EndInit()

                    ' The IDD date and button depend on the answer that was just loaded, so their
                    ' state is worked out again here.
                    EnableIDDControls()
                End If


            End With
        End If
    End Sub

    ''' <summary>
    ''' The reverse of SetData: a control with no value writes a null into its column instead of
    ''' leaving the old date there.
    ''' </summary>
    Friend Sub GetData()
        If Not mDataRow Is Nothing Then
            With mDataRow
                If dtlInitialContactMade.HasValue = True Then
                    .InitialContactMade = dtlInitialContactMade.DateValue
                Else
                    .SetInitialContactMadeNull()
                End If

                If dtlProduceCID.HasValue = True Then
                    .CIDProduced = dtlProduceCID.DateValue
                Else
                    .SetCIDProducedNull()
                End If

                If dtlProduceIDD.HasValue = True Then
                    .IDDProduced = dtlProduceIDD.DateValue
                Else
                    .SetIDDProducedNull()
                End If

                If dtlFactFind.HasValue = True Then
                    .FactFindComplete = dtlFactFind.DateValue
                Else
                    .SetFactFindCompleteNull()
                End If

                If dtlSourceSelect.HasValue = True Then
                    .SourceSelect = dtlSourceSelect.DateValue
                Else
                    .SetSourceSelectNull()
                End If

                If dtlProduceKFI.HasValue = True Then
                    .KFICompleted = dtlProduceKFI.DateValue
                Else
                    .SetKFICompletedNull()
                End If

                If dtlRWL.HasValue = True Then
                    .RWLcompleted = dtlRWL.DateValue
                Else
                    .SetRWLcompletedNull()
                End If

                If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
                    ' The IDD answer is saved only to the sales relation, as its string form, and
                    ' never to the older per-client location.
                    GlobalApp.ClientData.SetSalesRelatedValue("HasIssuedIDD", HasIssuedIDD.GetValueString)
                End If

            End With

        End If
    End Sub

    Private Sub CheckCIDProduced()
        ' IIf evaluates both icon calls on every update and keeps only one: the tick when a CID
        ' date is set, the cross when it is not.
        btnCreateCID.Image = IIf(dtlProduceCID.HasValue = True, GetTickIcon(), GetCrossIcon())
    End Sub

    Private Sub CheckIDDProduced()
        btnCreateIDD.Image = IIf(dtlProduceIDD.HasValue = True, GetTickIcon(), GetCrossIcon())
    End Sub

    Public Property EditMode() As Boolean Implements IViewDetailEdit(Of crmDBA.ClientDataSet.SalesInfoRow).EditMode
        Get
            Return mEditMode
        End Get
        Set(ByVal Value As Boolean)
            mEditMode = Value
            ' Turning edit mode off makes every control read-only through the ReadOnly setter, and
            ' it also applies the eCDversion rules again.
            [ReadOnly] = Not mEditMode
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IViewDetailEdit(Of crmDBA.ClientDataSet.SalesInfoRow).IsValid
        Get
            ' The non-short-circuit And runs all six checks every time. The initial contact date
            ' is not part of this result.
            Return ProduceCID_IsValid() And _
                ProduceIDD_IsValid() And _
                FactFind_IsValid() And _
                SourceSelect_IsValid() And _
                ProduceKFI_IsValid() And _
                RWL_IsValid()

        End Get
    End Property

    Private Sub btnCreateCID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateCID.Click
        RaiseEvent OnCreateCID()
    End Sub

    Private Sub btnCreateIDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateIDD.Click
        RaiseEvent OnCreateIDD()
    End Sub

    Private Sub dtlInitialContactMade_Changed(ByVal sender As Object) Handles dtlInitialContactMade.Changed
        If InitialContactMade_IsValid() = True Then
            ' ErrorProvider clears the field's error mark when given an empty message.
            ep.SetError(dtlInitialContactMade, "")
        Else
            ep.SetError(dtlInitialContactMade, "???")
        End If

        RaiseEvent EditActivity()
    End Sub

    Protected Function InitialContactMade_IsValid() As Boolean

        Return True
    End Function

    Private Sub dtlProduceCID_Changed(ByVal sender As Object) Handles dtlProduceCID.Changed
        If ProduceCID_IsValid() = True Then
            ep.SetError(dtlProduceCID, "")
        Else
            ep.SetError(dtlProduceCID, "???")
        End If

        ' The button icon tracks whether a CID date is present, so it changes as soon as the date
        ' is set or cleared.
        CheckCIDProduced()

        RaiseEvent EditActivity()
    End Sub

    Protected Function ProduceCID_IsValid() As Boolean

        Return True
    End Function

    Private Sub dtlProduceIDD_Changed(ByVal sender As Object) Handles dtlProduceIDD.Changed
        If ProduceIDD_IsValid() = True Then
            ep.SetError(dtlProduceIDD, "")
        Else
            ep.SetError(dtlProduceIDD, "???")
        End If

        CheckIDDProduced()

        RaiseEvent EditActivity()
    End Sub

    Protected Function ProduceIDD_IsValid() As Boolean

        Return True
    End Function

    Private Sub dtlFactFind_Changed(ByVal sender As Object) Handles dtlFactFind.Changed
        If FactFind_IsValid() = True Then
            ep.SetError(dtlFactFind, "")
        Else
            ep.SetError(dtlFactFind, "???")
        End If

        RaiseEvent EditActivity()
    End Sub

    Protected Function FactFind_IsValid() As Boolean

        Return True
    End Function

    Private Sub dtlSourceSelect_Changed(ByVal sender As Object) Handles dtlSourceSelect.Changed
        If SourceSelect_IsValid() = True Then
            ep.SetError(dtlSourceSelect, "")
        Else
            ep.SetError(dtlSourceSelect, "???")
        End If

        RaiseEvent EditActivity()
    End Sub

    Protected Function SourceSelect_IsValid() As Boolean

        Return True
    End Function

    Private Sub dtlProduceKFI_Changed(ByVal sender As Object) Handles dtlProduceKFI.Changed
        If ProduceKFI_IsValid() = True Then
            ep.SetError(dtlProduceKFI, "")
        Else
            ep.SetError(dtlProduceKFI, "???")
        End If

        RaiseEvent EditActivity()
    End Sub

    Protected Function ProduceKFI_IsValid() As Boolean

        Return True
    End Function

    Private Sub dtlRWL_Changed(ByVal sender As Object) Handles dtlRWL.Changed
        If RWL_IsValid() = True Then
            ep.SetError(dtlRWL, "")
        Else
            ep.SetError(dtlRWL, "???")
        End If

        RaiseEvent EditActivity()
    End Sub

    Protected Function RWL_IsValid() As Boolean

        Return True
    End Function

    Private Sub btnCreateReasonWhyLetter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateReasonWhyLetter.Click
        RaiseEvent OnCreateReasonWhyLetter()
    End Sub

    Public Property CreateReasonWhyLetterEnabled() As Boolean
        Get
            Return btnCreateReasonWhyLetter.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnCreateReasonWhyLetter.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Decides whether the IDD date and IDD button can be used. Outside eCDversion.Sesame both
    ''' simply follow mReadOnly.
    ''' </summary>
    Private Sub EnableIDDControls()

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            ' In Sesame sequence was changed, so user is asked to issue an IDD first before
            ' providing any advice or advice. So enable IDD button after the user has used this optionYesNo
            dtlProduceIDD.ReadOnly = mReadOnly OrElse Not (HasIssuedIDD.GetValueString = String.Empty OrElse HasIssuedIDD.GetValue = True)
            ' The button is enabled exactly when the IDD date can be edited.
            btnCreateIDD.Enabled = Not dtlProduceIDD.ReadOnly
        Else
            dtlProduceIDD.ReadOnly = mReadOnly
            btnCreateIDD.Enabled = Not mReadOnly

        End If
    End Sub

    Private Sub HasIssuedIDD_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles HasIssuedIDD.ValueChanged
        ' A new answer immediately locks or unlocks the IDD date and button, then warns the user
        ' when the answer is "no".
        EnableIDDControls()

        If Not value Then
            MsgBox("You should issue an IDD before any advice or personalised information is given", MsgBoxStyle.OkOnly, "The Key", False)
        End If

        RaiseEvent EditActivity()

    End Sub
End Class
