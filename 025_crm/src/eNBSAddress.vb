' Shows one address in the embedded Address1 control and reports edits to its host. LoadData picks
' the source: for loan purposes containing "Buy To Let", or when the property fact-find's first
' line is empty, it copies the client's present address, and otherwise the property fact-find
' address. Five textbox fields are bound to Address1's boxes, so each text change sets the dirty
' flag, re-runs validation and raises DataChanged. The ReadOnlyLoadData overloads fill the boxes
' from an insurance or mortgage detail row and then lock them.
Partial Public Class eNBSAddress
    Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow)

    Private WithEvents _AddressLine1Textbox As System.Windows.Forms.TextBox
    Private WithEvents _AddressLine2Textbox As System.Windows.Forms.TextBox
    Private WithEvents _AddressLine3Textbox As System.Windows.Forms.TextBox
    Private WithEvents _AddressLine4Textbox As System.Windows.Forms.TextBox
    Private WithEvents _PostCodeTextbox As System.Windows.Forms.TextBox

    Public Event DataChanged()
    Dim _isDirty As Boolean
    Dim _readOnly As Boolean

    Public ReadOnly Property isDirty() As Boolean Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).isDirty
        Get
            Return Me._isDirty
        End Get
    End Property

    Private Sub LoadPresentAddress()

        ' Only the first client row (index 0) is read; the postcode goes through the PostCode
        ' property rather than a textbox's Text.
        With GlobalApp.ClientData.DB.Client(0)
            Me.Address1.Line1.Text = .PresentAddress_Line1_1
            Me.Address1.Line2.Text = .PresentAddress_Line2_1
            Me.Address1.Line3.Text = .PresentAddress_Line3_1
            Me.Address1.Line4.Text = .PresentAddress_Line4_1
            Me.Address1.PostCode = .PresentAddress_PostCode_1
        End With

    End Sub

    Public Sub LoadData(ByVal Data As crmDBA.ClientDataSet.ClientProductsRow) Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).LoadData

        Me.Address1.IsRequired = True

        ' Assigning the WithEvents fields attaches Address_TextChanged to these boxes, so until
        ' LoadData has run, edits do not mark the panel dirty or raise DataChanged.
        Me._AddressLine1Textbox = Me.Address1.Line1
        Me._AddressLine2Textbox = Me.Address1.Line2
        Me._AddressLine3Textbox = Me.Address1.Line3
        Me._AddressLine4Textbox = Me.Address1.Line4
        Me._PostCodeTextbox = Me.Address1.TxtPostCode

        ' A Buy To Let loan always shows the present address; any other loan shows the property
        ' address only when its first line is non-empty.
        If GlobalApp.ClientData.MortgageFactFindRow.Loan_Purpose.Contains("Buy To Let") = True Then
            LoadPresentAddress()
        Else
            If GlobalApp.ClientData.PropertyFactFindRow.Address_Line1.Equals(String.Empty) = False Then
                With GlobalApp.ClientData.PropertyFactFindRow
                    Me.Address1.Line1.Text = .Address_Line1
                    Me.Address1.Line2.Text = .Address_Line2
                    Me.Address1.Line3.Text = .Address_Line3
                    Me.Address1.Line4.Text = .Address_Line4
                    Me.Address1.PostCode = .Address_PostCode
                End With
            Else
                LoadPresentAddress()
            End If
        End If

        ' Filling the bound boxes above fires TextChanged, which sets _isDirty and may raise
        ' DataChanged, so the flag is cleared only after loading so that a freshly loaded panel
        ' reads as unchanged.
        Me._isDirty = False

    End Sub

    Public Property [ReadOnly]() As Boolean Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).ReadOnly
        Get
            Return Me._readOnly
        End Get
        Set(ByVal Value As Boolean)
            Me._readOnly = Value
            ' Setting this to False enables the boxes again.
            If Me._readOnly = True Then
                SetReadonly()
            Else
                Me.Address1.Line1.Enabled = True
                Me.Address1.Line2.Enabled = True
                Me.Address1.Line3.Enabled = True
                Me.Address1.Line4.Enabled = True
                ' The postcode box stays disabled while the non-UK checkbox is ticked.
                Me.Address1.TxtPostCode.Enabled = Not Me.Address1.chkNonUK.Checked
            End If
        End Set
    End Property

    Public Sub SaveData(ByVal Data As crmDBA.ClientDataSet.ClientProductsRow) Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).SaveData

    End Sub

    Public Sub ReadOnlyLoadData(ByVal Data As crmDBA.dsSesame.InsuranceDetailsRow)

        With Data
            Me.Address1.Line1.Text = .Address1
            Me.Address1.Line2.Text = .Address2
            Me.Address1.Line3.Text = .Address3
            Me.Address1.Line4.Text = .Address4
            Me.Address1.PostCode = .PostCode
        End With

        ' _isDirty is not reset here, so if LoadData bound the boxes earlier, filling them marks
        ' the panel dirty.
        [ReadOnly] = True

    End Sub

    Public Sub ReadOnlyLoadData(ByVal Data As crmDBA.dsSesame.MortgageDetailsRow)

        With Data
            Me.Address1.Line1.Text = .Address1
            Me.Address1.Line2.Text = .Address2
            Me.Address1.Line3.Text = .Address3
            Me.Address1.Line4.Text = .Address4
            Me.Address1.PostCode = .PostCode
        End With

        [ReadOnly] = True

    End Sub

    Private Sub SetReadonly()

        Me.Address1.Line1.Enabled = False
        Me.Address1.Line2.Enabled = False
        Me.Address1.Line3.Enabled = False
        Me.Address1.Line4.Enabled = False

        Me.Address1.TxtPostCode.Enabled = False

    End Sub

    Private Sub Address_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _AddressLine1Textbox.TextChanged, _AddressLine2Textbox.TextChanged, _AddressLine3Textbox.TextChanged, _AddressLine4Textbox.TextChanged, _PostCodeTextbox.TextChanged
        Me._isDirty = True
        ' The Boolean result is discarded; the call is made so that Address1.Validate runs after
        ' every edit.
        isValid()
        RaiseEvent DataChanged()
    End Sub

    Public Function isValid() As Boolean

        ' A read-only panel counts as valid without calling Address1.Validate, so locked data
        ' never fails validation.
        If Me._readOnly = True Then
            Return True
        End If

        Address1.Validate()
        Return Address1.IsValid()

    End Function

End Class
