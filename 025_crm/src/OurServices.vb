' Records a client's initial position and, where that position calls for it, whether a property is
' still being sought or has been found. On load the screen takes the first Client2 row from the
' global client data, fills the position list, then restores the saved choices and the service
' label texts. Each change handler writes straight back into that shared row and then calls
' EnableNextButton. Next stays off until a purchase option is picked whenever the purchase group
' is enabled, and clicking it moves to the ClientFactfind screen.
Imports Microsoft.VisualBasic

Public Class OurServices
    Inherits BaseScreen

    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The new value is stored before the helper is called, so the getter already reports
            ' it while the summary control and cmdNext are being updated.
            ScreenUtils.SetReadOnly(mReadOnly, Me, ClientSummary1, _
                                cmdNext)
        End Set
    End Property

    Private m_Client2Row As crmDBA.ClientDataSet.Client2Row

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub OurServices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only this first row is edited, and every handler below works on this same reference.
        m_Client2Row = GlobalApp.ClientData.DB.Client2.Rows(0)

        ' The list is filled before InitializeOptions sets the combo text, so a saved position can
        ' match one of its items.
        cboClientPosition_Populate()
        InitializeOptions()
    End Sub

    Private Sub cboClientPosition_Populate()
        cboClientPosition.Items.AddRange(crmDBA.LanvalorData.GetClientPositions)
    End Sub

    Private Sub InitializeOptions()
        If m_Client2Row IsNot Nothing Then
            'Client Position
            If Not (m_Client2Row.IsInitialClientPositionNull) Then
                Me.cboClientPosition.Text = m_Client2Row.InitialClientPosition
            End If

            'Client Property
            If Not (m_Client2Row.IsInitialPropertyStatusNull) Then
                ' The stored status is lowercased before matching. A value such as "Looking" still
                ' ticks the radio button, while an unrecognised value leaves both buttons cleared.
                Select Case (m_Client2Row.InitialPropertyStatus.ToLower)
                    Case ("looking") : Me.rbLookingForProperty.Checked = True
                    Case ("found") : Me.rbPropertyFound.Checked = True
                    Case Else
                        Me.rbLookingForProperty.Checked = False
                        Me.rbPropertyFound.Checked = False
                End Select
            End If
        End If

        'Services
        Dim objUserListRows() As crmDBA.UserData.ListsRow
        If GlobalApp.User IsNot Nothing Then
            ' Each list row in this group sets one label, chosen by its LanvalorServiceCategory
            ' value after trimming and lowercasing. Rows with other categories are ignored, and a
            ' later row with the same category overwrites an earlier one.
            objUserListRows = GlobalApp.User.GetListRowsByGroupName("LanvalorOurServices")

            If objUserListRows IsNot Nothing AndAlso objUserListRows.Length > 0 Then
                Dim i As Integer
                For i = 0 To objUserListRows.Length - 1
                    Dim RowUL As crmDBA.UserData.ListsRow
                    RowUL = objUserListRows(i)

                    If Not (RowUL.IsItemValueNull) Then
                        Select Case (RowUL.XmlDataValue("LanvalorServiceCategory").ToLower.Trim)
                            Case ("looking") : Me.lblServicesLookingForProperty.Text = RowUL.ItemValue
                            Case ("found") : Me.lblServicesPropertyFound.Text = RowUL.ItemValue
                            Case ("remortgage") : Me.lblServicesRemortAndProt.Text = RowUL.ItemValue
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub rbLookingForProperty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLookingForProperty.CheckedChanged
        If m_Client2Row IsNot Nothing Then
            Dim strStatus As String = String.Empty

            If Not (m_Client2Row.IsInitialPropertyStatusNull) Then
                strStatus = m_Client2Row.InitialPropertyStatus
            End If

            'update Client2Row if status changed
            If strStatus <> "looking" Then m_Client2Row.InitialPropertyStatus = "looking"

            'ensure next button isn't disabled
            EnableNextButton()
        End If
    End Sub

    Private Sub rbPropertyFound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPropertyFound.CheckedChanged
        If m_Client2Row IsNot Nothing Then
            Dim strStatus As String = String.Empty

            If Not (m_Client2Row.IsInitialPropertyStatusNull) Then
                strStatus = m_Client2Row.InitialPropertyStatus
            End If

            'update Client2Row if status changed
            If strStatus <> "found" Then m_Client2Row.InitialPropertyStatus = "found"

            'ensure next button isn't disabled
            EnableNextButton()
        End If
    End Sub

    Private Sub cboClientPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClientPosition.SelectedIndexChanged
        If m_Client2Row IsNot Nothing Then
            ' Both sides are trimmed, so a change in surrounding spaces alone does not rewrite the
            ' row.
            Dim strNewClientPosition As String = Me.cboClientPosition.Text.Trim
            Dim strListedClientPosition As String = String.Empty

            If Not (m_Client2Row.IsInitialClientPositionNull) Then
                strListedClientPosition = m_Client2Row.InitialClientPosition.Trim
            End If

            'update Client2Row if status changed
            If strNewClientPosition <> strListedClientPosition Then m_Client2Row.InitialClientPosition = strNewClientPosition

            'display lookingForProperty and propertyFound options only if done in sequence
            Me.gbxPurchase.Enabled = crmDBA.LanvalorData.ClientPositionRequiresPurchaseOptions(Me.cboClientPosition.Text)

            ' Unchecking the buttons raises their CheckedChanged handlers, which can write a
            ' status into the row. The status is nulled only after that, so it ends up empty.
            If (Not Me.gbxPurchase.Enabled) Then
                Me.rbLookingForProperty.Checked = False
                Me.rbPropertyFound.Checked = False
                m_Client2Row.SetInitialPropertyStatusNull()
            End If

            EnableNextButton()
        End If
    End Sub

    ''' <summary>
    ''' With the purchase group enabled and neither button checked, Next is disabled and lblStatus
    ''' shows the error. With the group disabled, Next is always enabled and the error is cleared by
    ''' setting an empty message.
    ''' </summary>
    Private Sub EnableNextButton()
        If Me.gbxPurchase.Enabled Then
            Me.cmdNext.Enabled = (rbLookingForProperty.Checked Or rbPropertyFound.Checked)
        Else
            Me.cmdNext.Enabled = True
        End If

        If Me.cmdNext.Enabled Then
            Me.ep.SetError(Me.lblStatus, String.Empty)
        Else
            Me.ep.SetError(Me.lblStatus, "Please choose an option")
        End If
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' The second argument is passed as an empty string.
        Main.MoveToScreen("ClientFactfind", "")
    End Sub

End Class
