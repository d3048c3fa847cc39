''' <summary>
''' A user control that lists the rows of a sales info table in a combo box, optionally headed by an
''' "All" entry, and keeps the position of bs on the row whose UID matches the chosen entry. A table
''' given through Data is put on bs and turned into entries by PopulateSaleDropdownlist. The nested
''' SaleItems list copies each Add and Clear into the combo box, and each SaleItem pairs a row's UID
''' with its display text. Choosing an entry raises OnRowSelected, or OnAllSelected for the "All"
''' entry. No entries are built until Load creates SaleItems, so setting Data or ShowOptionForAll
''' before Load only stores the value.
''' </summary>
Public Class ViewSalesInfoDropdownList
    Implements crm.IViewList(Of crmDBA.ClientDataSet.SalesInfoDataTable, crmDBA.ClientDataSet.SalesInfoRow)

    ''' <summary>
    ''' UID of the "All" entry. The selection handler checks for it before looking up a row, so a
    ''' row whose UID equalled this text would raise OnAllSelected instead of OnRowSelected.
    ''' </summary>
    Private Const UID_ALL As String = "UIDAllSales"

    Private m_tb As crmDBA.ClientDataSet.SalesInfoDataTable = Nothing
    Public Event OnRowSelected() Implements crm.IViewList(Of crmDBA.ClientDataSet.SalesInfoDataTable, crmDBA.ClientDataSet.SalesInfoRow).OnRowSelected
    Public Event OnAllSelected()
    Private mSaleItems As SaleItems = Nothing
    Private mReadOnly As Boolean = False
    Private mShowOptionForAll As Boolean = False
    ''' <summary>
    ''' Set for the length of a rebuild, so that any SelectedIndexChanged raised while entries are
    ''' cleared and added is ignored and raises no selection event.
    ''' </summary>
    Private mPopulatingSaleDropdownlist As Boolean = False

    Private Sub ViewSalesInfoDropdownList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSaleItems = New SaleItems(cboSale)
        PopulateSaleDropdownlist(mShowOptionForAll)
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ' Only the combo box is disabled: SelectedRow and SelectAll can still change the
            ' selection in code.
            cboSale.Enabled = Not mReadOnly
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    <System.ComponentModel.Browsable(True)> _
    Public Property ShowOptionForAll() As Boolean
        Get
            Return mShowOptionForAll
        End Get
        Set(ByVal value As Boolean)
            ' The list is rebuilt only on a real change, because a rebuild clears the entries and
            ' leaves nothing selected.
            If value <> mShowOptionForAll Then
                mShowOptionForAll = value
                PopulateSaleDropdownlist(mShowOptionForAll)
            End If
        End Set
    End Property

    Public Property Data() As crmDBA.ClientDataSet.SalesInfoDataTable Implements crm.IViewList(Of crmDBA.ClientDataSet.SalesInfoDataTable, crmDBA.ClientDataSet.SalesInfoRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.SalesInfoDataTable)
            ' bs is pointed at ds on every set, even for Nothing or in the designer, so setting
            ' Nothing leaves bs on ds and the list holds at most the "All" entry.
            bs.DataSource = ds
            ' In the designer the table is not stored and the list is not rebuilt.
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then Exit Property
            m_tb = value
            If value IsNot Nothing Then bs.DataSource = m_tb
            PopulateSaleDropdownlist(mShowOptionForAll)
        End Set
    End Property

    ''' <summary>
    ''' Puts "All" first when asked, then one entry per row in m_tb.Rows order. For example,
    ''' description "Renewal" with status "Active" gives "Renewal (Active)", a null description with
    ''' a null status gives "&lt;no description&gt; (status unknown)", and a status equal to the
    ''' Deleted name adds no suffix.
    ''' </summary>
    Private Sub PopulateSaleDropdownlist(ByVal ShowOptionForAll As Boolean)
        mPopulatingSaleDropdownlist = True
        ' mSaleItems is created only in Load. Until then nothing is added here; Load fills the
        ' dropdown.
        If Not mSaleItems Is Nothing Then
            mSaleItems.Clear()
            If ShowOptionForAll Then
                mSaleItems.Add(New SaleItem(UID_ALL, "All"))
            End If
            If Not m_tb Is Nothing Then
                Dim dr As crmDBA.ClientDataSet.SalesInfoRow
                Dim Text As String
                For Each dr In m_tb.Rows
                    ' Rows whose RowState is Deleted are skipped because their field values cannot
                    ' be read; a row whose Status column holds the Deleted name is still listed.
                    If dr.RowState <> DataRowState.Deleted Then
                        If Not dr.IsDescriptionNull Then
                            Text = dr.Description
                        Else
                            Text = "<no description>"
                        End If
                        If Not dr.IsStatusNull Then
                            Select Case dr.Status()
                                Case crmDBA.SalesInfoStatus.Active.ToString, crmDBA.SalesInfoStatus.Inactive.ToString
                                    Text &= " (" & dr.Status() & ")"
                                Case crmDBA.SalesInfoStatus.Deleted.ToString
                                Case Else
                                    Text &= " (status unknown)"
                            End Select
                        Else
                            Text &= " (status unknown)"
                        End If
                        mSaleItems.Add(New SaleItem(dr.UID, Text))
                    End If
                Next
            End If
        End If
        mPopulatingSaleDropdownlist = False
    End Sub

    ''' <summary>
    ''' Ignores events raised during a rebuild and selections cleared to index -1, so listeners only
    ''' hear about real choices.
    ''' </summary>
    Private Sub cboSale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSale.SelectedIndexChanged
        If mPopulatingSaleDropdownlist Then Exit Sub
        If mSaleItems Is Nothing Then Exit Sub
        If mSaleItems.SelectedItem Is Nothing Then Exit Sub

        Dim UID As String = mSaleItems.SelectedItem.UID

        Select Case UID
            Case UID_ALL  'tell parent that all has been selected
                RaiseEvent OnAllSelected()
            Case Else

                Dim index As Integer
                ' Find gives -1 when no row has this UID; the position is then left alone, yet
                ' OnRowSelected is still raised and SelectedRow reports whatever row bs was
                ' already on.
                index = Me.bs.Find("UID", UID)
                If index >= 0 Then
                    If Me.bs.Position <> index Then
                        Me.bs.Position = index
                    End If
                End If
                RaiseEvent OnRowSelected()
        End Select

    End Sub

    ''' <summary>
    ''' Raises OnAllSelected through the change handler when this changes the selection; it does
    ''' nothing before Load or when the "All" entry is not shown.
    ''' </summary>
    Public Sub SelectAll()
        If mSaleItems IsNot Nothing Then
            Dim si As SaleItem = mSaleItems.Find(UID_ALL)
            If Not si Is Nothing Then
                mSaleItems.SelectedItem = si
            End If
        End If
    End Sub

    Public Property SelectedRow() As crmDBA.ClientDataSet.SalesInfoRow Implements crm.IViewList(Of crmDBA.ClientDataSet.SalesInfoDataTable, crmDBA.ClientDataSet.SalesInfoRow).SelectedRow
        Get
            ' to prevent exceptions in the designer, we use On Error Resume Next 
            On Error Resume Next
            ' If bs has no current item or it is not a DataRowView, the failing cast is skipped
            ' and the getter returns Nothing.
            Return CType(bs.Current, DataRowView).Row
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.SalesInfoRow)
            ' Only the combo selection is set here; the change handler then moves bs and raises
            ' OnRowSelected. Nothing, or a row with no entry, clears the selection and raises no
            ' event.
            If mSaleItems Is Nothing Then
                Exit Property
            End If

            Dim si As SaleItem = Nothing
            If Not value Is Nothing Then
                si = mSaleItems.Find(value.UID)
            End If
            mSaleItems.SelectedItem = si
        End Set
    End Property

    ''' <summary>
    ''' A list that mirrors the combo box items. Only Add and Clear update both; other List members
    ''' change only the list, and Find searches the combo box items rather than the list.
    ''' </summary>
    Private Class SaleItems
        Inherits List(Of SaleItem)

        Private mCombobox As ComboBox

        Private Sub New()

        End Sub

        Public Sub New(ByVal Combobox As ComboBox)
            mCombobox = Combobox
            ' Clears any items the combo box already held, so the first rebuild starts from an
            ' empty box.
            mCombobox.Items.Clear()
        End Sub

        Public Property SelectedItem() As SaleItem
            Get
                Return mCombobox.SelectedItem
            End Get
            Set(ByVal value As SaleItem)
                ' Nothing is mapped to index -1, because that is how the combo box clears its
                ' selection.
                If Not value Is Nothing Then
                    mCombobox.SelectedItem = value
                Else
                    mCombobox.SelectedIndex = -1
                End If
            End Set
        End Property

        Public Overloads Sub Add(ByVal SaleItem As SaleItem)
            MyBase.Add(SaleItem)
            mCombobox.Items.Add(SaleItem)
        End Sub

        Public Overloads Sub Clear()
            MyBase.Clear()
            mCombobox.Items.Clear()
        End Sub

        ''' <summary>
        ''' Linear search that returns the first entry with this UID, or Nothing when none matches.
        ''' </summary>
        Public Function Find(ByVal UID As String) As SaleItem
            Dim Item As SaleItem
            For Each Item In mCombobox.Items
                If Item.UID = UID Then
                    Return Item
                End If
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' One combo box entry. The private empty constructor means an entry is only made with a UID
    ''' and a text.
    ''' </summary>
    Private Class SaleItem
        Private Sub New()

        End Sub

        Public Sub New(ByVal UID As String, ByVal Text As String)
            mUID = UID
            mText = Text
        End Sub

        Private mUID As String
        Public Property UID() As String
            Get
                Return mUID
            End Get
            Set(ByVal value As String)
                mUID = value
            End Set
        End Property

        Private mText As String
        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
            End Set
        End Property

        ''' <summary>
        ''' The combo box shows an item through ToString, so this is the text the user sees.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Class
