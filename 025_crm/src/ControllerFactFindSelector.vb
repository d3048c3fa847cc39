' Drives the sales screen of the current client. It keeps a sales list, a detail view, an action
' strip and the sale's notes in step with the sale held by GlobalApp.ClientData. Selecting a row
' makes it the current sale, loads it into the detail view and notes, and recomputes which actions
' are enabled from the sale's status, the ReadOnly flag, the client's status and user settings.
' Commands from the list or strip (new, copy, close, re-open, delete, open, document creation)
' call into ClientData and then refresh the detail view. Two flags are shared across handlers:
' m_Initialized, set last in the constructor, and m_IgnoreEditActivity, which stops programmatic
' loads of the detail view from being saved back as edits.
Imports System.ComponentModel

Public Class ControllerFactFindSelector

#Region "Declarations"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind to these views' events once the
    ''' constructor assigns them.
    ''' </summary>
    Private WithEvents m_ViewList As ViewSalesInfoList = Nothing
    Private WithEvents m_ViewDetail As ViewSalesInfoDetail = Nothing
    Private WithEvents m_ViewActionStrip As ViewSalesActionStrip = Nothing
    Private WithEvents m_FFNotes As Notes = Nothing

    Private m_Data As crmDBA.ClientDataSet.SalesInfoDataTable = Nothing
    Private m_Initialized As Boolean = False
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' True only while the controller itself pushes data into the detail view, so the EditActivity
    ''' this raises is not treated as a user edit.
    ''' </summary>
    Private m_IgnoreEditActivity As Boolean = False

#End Region

#Region "ctor"
    ''' <summary>
    ''' Kept private so the controller can only be built with its views.
    ''' </summary>
    Private Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal ViewList As ViewSalesInfoList, _
                    ByVal ViewDetail As ViewSalesInfoDetail, _
                    ByVal ViewActionStrip As ViewSalesActionStrip, _
                    ByRef FFNotes As Notes)
        MyBase.New()

        m_ViewList = ViewList
        m_ViewDetail = ViewDetail
        m_ViewActionStrip = ViewActionStrip
        m_FFNotes = FFNotes


        ' The list is bound before m_Initialized is set, so a row-selected event raised here skips
        ' the parts of SaleSelected that change the current sale.
        m_ViewList.Data = GlobalApp.ClientData.DB.SalesInfo
        m_ViewList.SelectedRow = GlobalApp.ClientData.CurrentSalesInfoRow

        m_ViewList.NewEnabled = True
        m_ViewActionStrip.NewEnabled = True

        ' The user setting is compared to "true" ignoring case; when it is absent the default
        ' "False" hides the action, and the list's menu entry follows the strip's visibility.
        m_ViewActionStrip.ReOpenVisible = GlobalApp.User.GetValue("AllowReOpenSale", "False").ToLower.Equals("true")
        m_ViewList.ReOpenEnabled = m_ViewActionStrip.ReOpenVisible

        m_ViewActionStrip.CopyVisible = GlobalApp.User.GetValue("AllowCopySale", "False").ToLower.Equals("true")
        m_ViewList.CopyEnabled = m_ViewActionStrip.CopyVisible
        ' Offline, delete is hidden whatever the user's rights.
        If Not GlobalApp.WorkingOffline Then
            m_ViewActionStrip.DeleteVisible = GlobalApp.CurrentUser.Delete_Data
        Else
            m_ViewActionStrip.DeleteVisible = False
        End If

        EnableCreateReasonWhyLetter()

        m_Initialized = True
    End Sub
#End Region

    ''' <summary>
    ''' Setting the value pushes it to the detail view and recomputes the enabled actions for the
    ''' selected row.
    ''' </summary>
    <DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)

            mReadOnly = Value
            m_ViewDetail.ReadOnly = mReadOnly
            EnableSaleActions(m_ViewList.SelectedRow)

        End Set
    End Property


    Private Sub m_ViewList_OnDelete() Handles m_ViewList.OnDelete
        DeleteCurrentSale()
    End Sub

    '////////////////////////////////////////////////////////////////
    'Reason Why Letter
    Private Sub EnableCreateReasonWhyLetter()
        ' The letter can be created only when editing is allowed and the selected sale has at
        ' least one client product with a nonzero NewBusiness value and that sale's SalesInfoUID.
        If [ReadOnly] OrElse GlobalApp.ClientData.ClientReadOnly Then
            m_ViewDetail.CreateReasonWhyLetterEnabled = False
        Else
            Dim SalesInfo As crmDBA.ClientDataSet.SalesInfoRow = m_ViewList.SelectedRow
            Dim Products() As crmDBA.ClientDataSet.ClientProductsRow = GlobalApp.ClientData.DB.ClientProducts.Select("NewBusiness <> 0 AND SalesInfoUID = " & crmDBA.DataAccess.dbS(SalesInfo.UID))

            m_ViewDetail.CreateReasonWhyLetterEnabled = (Products.Length > 0)
        End If
    End Sub
    '////////////////////////////////////////////////////////////////
    'end

    Private Sub SetHasIDDProducedValue()
    End Sub

    Private Sub SaleSelected() Handles m_ViewList.OnRowSelected
        Dim SalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow = m_ViewList.SelectedRow
        ' During construction the current sale UID and the letter button are left alone; the
        ' constructor sets the letter button itself.
        If m_Initialized Then
            GlobalApp.ClientData.CurrentSalesInfoUID = SalesInfoRow.UID

            EnableCreateReasonWhyLetter()
        End If
        SetDetailViewData(SalesInfoRow)
        EnableSaleActions(SalesInfoRow)

        ' The notes settings of the sale being left are saved before the UID is switched, so they
        ' are not written under the new sale.
        m_FFNotes.SaveNotesSettings()
        m_FFNotes.SalesInfoUID = SalesInfoRow.UID
        m_FFNotes.LoadNotes(GlobalApp.ClientData, "")

    End Sub
    ''' <summary>
    ''' Builds the enable state on the strip first, then copies it to the list's matching actions so
    ''' both stay in step.
    ''' </summary>
    Private Sub EnableSaleActions(ByVal SalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow)
        Dim ActionStrip As ViewSalesActionStrip = m_ViewActionStrip

        Dim SaleStatus As crmDBA.SalesInfoStatus = Nothing
        Dim AddDesc As Boolean = False
        Dim AddDelete As Boolean = False

        ' A status text that matches none of the three values leaves SaleStatus at its default,
        ' and the later comparisons against Nothing then disable open, copy and description.
        If SalesInfoRow IsNot Nothing Then
            'Get Status
            If Not (SalesInfoRow.IsStatusNull) Then
                Select Case SalesInfoRow.Status
                    Case crmDBA.SalesInfoStatus.Abandoned.ToString
                        SaleStatus = crmDBA.SalesInfoStatus.Abandoned
                    Case crmDBA.SalesInfoStatus.Closed.ToString
                        SaleStatus = crmDBA.SalesInfoStatus.Closed
                    Case crmDBA.SalesInfoStatus.Open.ToString
                        SaleStatus = crmDBA.SalesInfoStatus.Open
                End Select
            End If

            'Get Delete Enable
            If GlobalApp.ClientData.DB.SalesInfo.Select(Nothing, Nothing, DataViewRowState.CurrentRows).Length > 1 Then
                AddDelete = GlobalApp.ClientData.GetProductsBySalesInfoUID(SalesInfoRow.UID).Length = 0
            End If
        End If

        ActionStrip.DeleteEnabled = Not mReadOnly AndAlso AddDelete
        ActionStrip.ReopenEnabled = Not mReadOnly AndAlso (SaleStatus = crmDBA.SalesInfoStatus.Closed Or SaleStatus = crmDBA.SalesInfoStatus.Abandoned)
        ActionStrip.CloseEnabled = Not mReadOnly AndAlso SaleStatus = crmDBA.SalesInfoStatus.Open
        ActionStrip.CopyEnabled = Not mReadOnly AndAlso SaleStatus <> Nothing
        ActionStrip.NewEnabled = Not mReadOnly
        ActionStrip.OpenEnabled = SaleStatus <> Nothing

        ' A client whose status is not open can still close, open or delete sales, but cannot
        ' start, copy or re-open one.
        If Not GlobalApp.ClientData.IsClientStatusOpen Then
            ActionStrip.ReopenEnabled = False
            ActionStrip.CopyEnabled = False
            ActionStrip.NewEnabled = False
        End If

        m_ViewList.ReOpenEnabled = ActionStrip.ReopenEnabled
        m_ViewList.CloseEnabled = ActionStrip.CloseEnabled
        m_ViewList.CopyEnabled = ActionStrip.CopyEnabled
        m_ViewList.NewEnabled = ActionStrip.NewEnabled
        m_ViewList.OpenEnabled = ActionStrip.OpenEnabled
        m_ViewList.DeleteEnabled = ActionStrip.DeleteEnabled
        m_ViewList.DescriptionEnabled = Not mReadOnly AndAlso SaleStatus <> Nothing

        ' Notes become read-only for closed or abandoned sales even when the controller itself is
        ' editable.
        m_FFNotes.ReadOnly = mReadOnly OrElse (SaleStatus = crmDBA.SalesInfoStatus.Closed Or SaleStatus = crmDBA.SalesInfoStatus.Abandoned)
    End Sub

#Region "Data Methods"
    Private Sub SetDetailViewData(ByVal SalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow)
        ' Assigning Data can raise EditActivity; the flag makes that event skip Save while still
        ' recomputing the actions.
        m_IgnoreEditActivity = True
        m_ViewDetail.Data = SalesInfoRow
        m_IgnoreEditActivity = False
    End Sub
    Private Sub RefreshDetailViewData()
        m_IgnoreEditActivity = True
        m_ViewDetail.Refresh()
        m_IgnoreEditActivity = False
    End Sub
#End Region

#Region "Edit"
    ''' <summary>
    ''' Saves only genuine user edits, but recomputes the enabled actions after every event once
    ''' initialized.
    ''' </summary>
    Private Sub m_ViewDetail_EditActivity() Handles m_ViewDetail.EditActivity
        If m_Initialized Then
            If Not m_IgnoreEditActivity Then
                Save(m_ViewDetail.Data)
            End If

            EnableSaleActions(m_ViewList.SelectedRow)
        End If
    End Sub
    ''' <summary>
    ''' Copies the sale's milestone fields into the matching ClientData properties; each null column
    ''' sets its property to Nothing rather than leaving an older value.
    ''' </summary>
    Private Sub Save(ByVal SalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow)
        Dim SaleRow As crmDBA.ClientDataSet.SalesInfoRow = SalesInfoRow
        If SaleRow IsNot Nothing Then
            With SaleRow
                If Not .IsCIDProducedNull Then GlobalApp.ClientData.CIDProduced = .CIDProduced Else GlobalApp.ClientData.CIDProduced = Nothing
                If Not .IsIDDProducedNull Then GlobalApp.ClientData.IDDProduced = .IDDProduced Else GlobalApp.ClientData.IDDProduced = Nothing
                If Not .IsFactFindCompleteNull Then GlobalApp.ClientData.FactFindComplete = .FactFindComplete Else GlobalApp.ClientData.FactFindComplete = Nothing
                If Not .IsSourceSelectNull Then GlobalApp.ClientData.SourceSelect = .SourceSelect Else GlobalApp.ClientData.SourceSelect = Nothing
                If Not .IsKFICompletedNull Then GlobalApp.ClientData.KFICompleted = .KFICompleted Else GlobalApp.ClientData.KFICompleted = Nothing
                If Not .IsRWLcompletedNull Then GlobalApp.ClientData.RWLCompleted = .RWLcompleted Else GlobalApp.ClientData.RWLCompleted = Nothing
            End With
        End If
    End Sub

#End Region

#Region "Delete"
    Private Sub m_ViewActionStrip_OnDelete() Handles m_ViewActionStrip.OnDelete
        DeleteCurrentSale()
    End Sub

    Private Sub DeleteCurrentSale()
        ' Nothing is deleted unless the user answers Yes.
        If GlobalFunctions.MsgBox("Are you sure you want to delete this sale?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            GlobalApp.ClientData.DeleteCurrentSale()
            RefreshDetailViewData()
        End If

    End Sub
#End Region

#Region "ReOpen"
    ''' <summary>
    ''' After re-opening, the detail view is refreshed and the fact find screen is shown, subject to
    ''' the checks in MoveToFactFindScreen.
    ''' </summary>
    Private Sub ReOpenSale() Handles m_ViewActionStrip.OnReOpen, m_ViewList.OnReOpen
        Dim Res As DialogResult = MessageBox.Show("Are you sure you wish to re-open this sale, this will include the latest client information into the fact find?", "Re-Open Sale", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If Res = Windows.Forms.DialogResult.OK Then
            GlobalApp.ClientData.ReOpenCurrentSale()
            RefreshDetailViewData()
            MoveToFactFindScreen()
        End If
    End Sub
#End Region

#Region "Close"
    Private Sub CloseSale() Handles m_ViewActionStrip.OnClose, m_ViewList.OnClose
        CloseCurrentSale()
    End Sub
    ''' <summary>
    ''' Returns True only when a close was confirmed and done. For an Open status the prerequisites
    ''' dialog is shown, and on OK the method calls itself to re-check the status, so it repeats
    ''' until the sale can close or the user cancels; AndAlso skips the recursion on cancel.
    ''' </summary>
    Private Function CloseCurrentSale() As Boolean
        Dim Msg As String = String.Empty
        Dim SaleStatus As crmDBA.SalesInfoStatus
        ' The call fills Msg and SaleStatus. Closed, or Abandoned (no new-business product was
        ' taken up), allows a direct close; Open means products are still to be closed.
        GlobalApp.ClientData.SeeIfCanCloseCurrentSale(Msg, SaleStatus)
        Select Case SaleStatus
            Case crmDBA.SalesInfoStatus.Closed, crmDBA.SalesInfoStatus.Abandoned
                ' Cancel is the default button, so pressing Enter alone does not close the sale.
                Dim Res As DialogResult = MessageBox.Show(Msg, "Close Sale " & GlobalApp.ClientData.SalesInfoRow.Description, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If Res = Windows.Forms.DialogResult.OK Then
                    GlobalApp.ClientData.CloseCurrentSale()
                    RefreshDetailViewData()
                    Return True
                Else
                    Return False
                End If

            Case Else
                Dim Obj As New CloseSalePrerequisites(GlobalApp.ClientData.SalesInfoRow.Description)
                Dim Res As DialogResult = Obj.ShowDialog
                Return (Res = Windows.Forms.DialogResult.OK AndAlso CloseCurrentSale())
        End Select
    End Function
#End Region

#Region "New"
    ''' <summary>
    ''' Returns whether a new sale may start: Yes closes every open sale and stops at the first
    ''' refusal, No records a snapshot of the open sales labelled "New Sale Started" and carries on,
    ''' and Cancel aborts. With no open sale it returns True without asking.
    ''' </summary>
    Private Function CheckExistingSaleIsClosed() As Boolean
        Dim BeginNewSale As Boolean = True
        If GlobalApp.ClientData.AtLeastOneSaleIsOpen Then
            Dim Res As DialogResult = MessageBox.Show("Do you wish to close the existing sale before starting this new sale?", "Start New Sale", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case Res
                Case Windows.Forms.DialogResult.Yes
                    BeginNewSale = CloseOpenSales()
                Case Windows.Forms.DialogResult.No
                    GlobalApp.ClientData.SnapShotOpenSales("New Sale Started")
                Case Else
                    BeginNewSale = False
            End Select
        End If
        Return BeginNewSale
    End Function
    ''' <summary>
    ''' Each pass makes the first open sale current before closing it; the loop ends when none are
    ''' open, or returns False as soon as one close is cancelled.
    ''' </summary>
    Private Function CloseOpenSales() As Boolean
        While GlobalApp.ClientData.AtLeastOneSaleIsOpen
            GlobalApp.ClientData.MakeFirstOpenSaleCurrent()
            If CloseCurrentSale() = False Then Return False
        End While
        Return True
    End Function

    Private Sub m_ViewActionStrip_OnCopy() Handles m_ViewActionStrip.OnCopy, m_ViewList.OnCopy
        ' The property fact find and the current sale are taken before the close prompt and
        ' CreateNewSale, which change the current sale; the new sale keeps the source sale's fact
        ' find type.
        Dim NewPropertyRow As crmDBA.ClientDataSet.ffPropertyRow = GlobalApp.ClientData.PropertyFactFindRow.Clone

        Dim currentSalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow = GlobalApp.ClientData.SalesInfoRow
        If CheckExistingSaleIsClosed() = False Then Exit Sub
        ' The number is the row count plus one, so with two rows in SalesInfo the new sale is
        ' called "New Sale 3".
        Dim SaleDescription As String = String.Format("New Sale {0}", GlobalApp.ClientData.DB.SalesInfo.Rows.Count + 1)
        m_ViewList.SelectedRow = GlobalApp.ClientData.CreateNewSale(SaleDescription, currentSalesInfoRow.FactFindType)
        GlobalApp.ClientData.AddCurrentMortgagesToCurrentSale()
        GlobalApp.ClientData.AddExistingPlansToCurrentSale()
        ' The property row gets a fresh key and is linked to the new current sale before it is
        ' added to the table.
        NewPropertyRow.UID = crmDBA.DataAccess.uniqueKey
        NewPropertyRow.SalesInfoUID = GlobalApp.ClientData.CurrentSalesInfoUID
        GlobalApp.ClientData.DB.ffProperty.Rows.Add(NewPropertyRow)

        m_FFNotes.LoadNotes(GlobalApp.ClientData, "")
    End Sub

    ''' <summary>
    ''' Same steps as a copy, without carrying over the property fact find or the fact find type.
    ''' </summary>
    Private Sub NewSale() Handles m_ViewActionStrip.OnNew, m_ViewList.OnNew
        If CheckExistingSaleIsClosed() = False Then Exit Sub
        Dim SaleDescription As String = String.Format("New Sale {0}", GlobalApp.ClientData.DB.SalesInfo.Rows.Count + 1)
        m_ViewList.SelectedRow = GlobalApp.ClientData.CreateNewSale(SaleDescription)
        GlobalApp.ClientData.AddCurrentMortgagesToCurrentSale()
        GlobalApp.ClientData.AddExistingPlansToCurrentSale()

        m_FFNotes.LoadNotes(GlobalApp.ClientData, "")
    End Sub
#End Region

#Region "Open"
    Private Sub OpenSale() Handles m_ViewActionStrip.OnOpen, m_ViewList.OnOpen
        ' A read-only sale opens the client documents screen instead of the fact find.
        If GlobalApp.ClientData.IsCurrentSaleReadOnly Then
            Main.MoveToScreen("ClientDocs", "")
        Else
            MoveToFactFindScreen()
        End If
    End Sub
#End Region

#Region "Description"
    Private Sub m_ViewList_OnDescription() Handles m_ViewList.OnDescription
        Using Frm As New frmSalesInfoDescription("Edit Sale Description")
            Dim Desc As String = String.Empty
            ' A null description starts the dialog empty; the row is changed only when the dialog
            ' returns OK.
            If Not m_ViewList.SelectedRow.IsDescriptionNull Then Desc = m_ViewList.SelectedRow.Description
            If Frm.GetDescription(Desc) Then
                m_ViewList.SelectedRow.Description = Desc
            End If
        End Using
    End Sub
#End Region


#Region "CreateCID"
    ''' <summary>
    ''' Saves the detail first, then stamps CIDProduced with the current time only if the document
    ''' was both created and saved; each stage is logged as an MI event.
    ''' </summary>
    Private Sub m_ViewDetail_OnCreateCID() Handles m_ViewDetail.OnCreateCID
        Save(m_ViewDetail.Data)

        Dim TemplateName As String = GlobalApp.User.GetValue("CIDTemplate", "")
        If GlobalApp.CreateDocFromRef(TemplateName) Then
            GlobalApp.AddMI(cMI.MiEventTypes.GenerateDocForSale, "Client Interview Document generated")
            If GlobalApp.CreateDoc_LastDocSaved Then
                GlobalApp.ClientData.CIDProduced = Now
                RefreshDetailViewData()
                GlobalApp.AddMI(cMI.MiEventTypes.GenerateDocForSale, "Client Interview Document saved")
            End If
        End If
    End Sub

#End Region

#Region "CreateIDD"
    ''' <summary>
    ''' The detail is saved before the IDD is produced and refreshed afterwards under
    ''' m_IgnoreEditActivity, so the refresh is not saved back as an edit.
    ''' </summary>
    Private Sub m_ViewDetail_OnCreateIDD() Handles m_ViewDetail.OnCreateIDD
        Save(m_ViewDetail.Data)
        GlobalFunctions.CreateIDD()

        RefreshDetailViewData()
    End Sub
#End Region

#Region "move to screen"
    ''' <summary>
    ''' Notes settings are saved even when the move to the fact find is refused.
    ''' </summary>
    Public Sub MoveToNextScreen()

        m_FFNotes.SaveNotesSettings()

        MoveToFactFindScreen()
    End Sub
    Private Sub MoveToFactFindScreen()
        Dim Msg As String = Msg_CantMoveToFactFindScreen()
        If Msg <> String.Empty Then
            MessageBox.Show(Msg, "You must address the following before you can view the fact find", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Main.MoveToScreen("ClientFactfind", "unconditional")
    End Sub
    ''' <summary>
    ''' Returns an empty string when the fact find may be shown, otherwise one "&gt; " line per
    ''' missing item. The CID is required only for the Lanvalor CD version, and the IDD only when
    ''' IDDmustComplete is exactly "True", a case-sensitive match unlike the setting checks in the
    ''' constructor.
    ''' </summary>
    Public Shared Function Msg_CantMoveToFactFindScreen() As String
        Dim Msg As String = String.Empty

        Dim CDversion As crmDBA.SystemInfo.UserSettings.eCDversion
        CDversion = GlobalApp.User.UserSettings.GetCDversion
        If CDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            If Not GlobalApp.ClientData.CIDProduced.HasValue Then
                Msg = "> Client Interview Document (CID) not created/issued"
            End If
        End If
        If GlobalApp.User.GetValue("IDDmustComplete", "") = "True" Then
            If Not GlobalApp.ClientData.IDDProduced.HasValue Then
                ' The line break puts this item after any CID line already in Msg.
                Msg &= vbCrLf & "> Initial Disclosure Document (IDD) not created/issued"
            End If
        End If

        Return Msg
    End Function
#End Region

#Region "Create Reason Why Letter"

    Private Sub m_ViewDetail_OnCreateReasonWhyLetter() Handles m_ViewDetail.OnCreateReasonWhyLetter
        'Make sure that the last edit is saved
        m_ViewDetail.GetData()
        ' The letter stamps RWLcompleted on the sale while its windows are open; the view, refreshed
        ' as they open and close (Mono refreshes the controls of a re-enabled form), must not save
        ' its older dates over it.
        m_IgnoreEditActivity = True
        'then create letter
        RWL.Processing.CreateRWLForSale(m_ViewList.SelectedRow.UID)
        'Finally, display the saved details
        m_ViewDetail.SetData()
        m_IgnoreEditActivity = False
    End Sub

#End Region

End Class
