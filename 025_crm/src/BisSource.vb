' Picks a business source and its code or reference, filling the choices from the user's
' configured list rows or, failing that, from codes already stored on client records. On load
' cboSource receives the BusinessSource rows. Choosing a source refills either the single-choice
' cboBisCode or, when UseList is set, the checked list lstCodeRef, and CodeRef reads whichever one
' is in use. m_UseList and mShowActiveDataOnly shape both fills, so they need to be set before the
' control loads or a source is chosen. Completeness checks, error icons and focus all branch on
' the edition returned by GetCDversion.
Option Explicit On

Imports crmDBA.SystemInfo


Public Class BisSource

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    Private m_UseList As Boolean
    Public Property UseList() As Boolean
        Get
            Return m_UseList
        End Get
        Set(ByVal Value As Boolean)
            m_UseList = Value
            lstCodeRef.Visible = Value
            If Value Then
                ' Moves the list to the label's vertical position; setting the property to False
                ' hides the list but does not move it back.
                lstCodeRef.Top = lblCodeRef.Top
            End If
        End Set
    End Property
    ''' <summary>
    ''' When True, list rows are filtered to status Active; when False an empty status is passed to
    ''' GetListRowsByStatus. It is read only while loading and on source changes, so a change takes
    ''' effect at the next fill.
    ''' </summary>
    Private mShowActiveDataOnly As Boolean = True
    <System.ComponentModel.DefaultValueAttribute(True)> Public Property ShowActiveDataOnly() As Boolean
        Get
            Return mShowActiveDataOnly
        End Get
        Set(ByVal value As Boolean)
            mShowActiveDataOnly = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> Public Property BusinessSource() As String
        Get
            Return cboSource.Text
        End Get
        Set(ByVal Value As String)
            ' A blank or whitespace value clears the selection. Value must not be Nothing, since
            ' Trim is called on it.
            If Value.Trim = "" Then
                cboSource.SelectedIndex = -1
            Else
                Dim blnFound As Boolean = False
                For Each objItem As Object In cboSource.Items
                    If objItem.ToString = Value Then
                        blnFound = True
                        Exit For
                    End If
                Next
                ' A value that matches no item by ToString is inserted at index 0, so setting Text
                ' afterwards matches an item.
                If Not blnFound Then cboSource.Items.Insert(0, Value)
                cboSource.Text = Value
            End If
        End Set
    End Property

    Public Property CodeRef() As String
        Get
            ' In list mode each checked item is passed through dbS, and the results are joined
            ' with commas before the trailing comma is trimmed; for checked items A and B the
            ' result is dbS(A),dbS(B). With nothing checked it returns an empty string.
            If m_UseList Then
                Dim strResult As String = String.Empty
                Dim x As Integer
                For x = 0 To lstCodeRef.Items.Count - 1
                    If lstCodeRef.GetItemChecked(x) Then
                        strResult &= crmDBA.DataAccess.dbS(lstCodeRef.Items(x)) & ","
                    End If
                Next
                If IsNothing(strResult) Then
                    strResult = ""
                Else
                    strResult = strResult.TrimEnd(","c)
                End If
                Return strResult
            Else
                Return cboBisCode.Text
            End If
        End Get

        Set(ByVal Value As String)
            ' In list mode the setter does nothing, so checked items cannot be restored through
            ' this property.
            If m_UseList Then
            Else
                Dim blnFound As Boolean = False
                For Each strResult As String In cboBisCode.Items
                    If strResult = Value Then
                        blnFound = True
                        Exit For
                    End If
                Next
                If Not blnFound Then cboBisCode.Items.Insert(0, Value)
                cboBisCode.Text = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clears error icons first, then rebuilds the code choices for the new source. Icons are shown
    ''' again at the end only when ShowMandatoryIndicator is True.
    ''' </summary>
    Private Sub cboSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSource.SelectedIndexChanged
        ValidateAll(True)

        ' The code panel is hidden only for the Introducer source.
        Me.PanelBis.Visible = cboSource.Text <> "Introducer"
        ' The combo is reset to editable here and becomes a fixed list only when configured codes
        ' are loaded below.
        cboBisCode.DropDownStyle = ComboBoxStyle.DropDown

        ' Configured code lists apply only when the selected item is a ListsRow, as after
        ' BisSource_Load adds rows. Plain strings, such as values inserted by BusinessSource, go
        ' to ChangeOfBisType instead.
        If IsNothing(cboSource.SelectedItem) = False AndAlso cboSource.SelectedItem.GetType Is GetType(crmDBA.UserData.ListsRow) Then
            Dim myCodeRef As String = CType(cboSource.SelectedItem, crmDBA.UserData.ListsRow).Code
            ' An empty Code on the row falls back to the generic label text.
            If myCodeRef = String.Empty Then myCodeRef = "Code / Ref"
            lblCodeRef.Text = myCodeRef
            lstCodeRef.Items.Clear()
            cboBisCode.Items.Clear()
            Dim x() As crmDBA.UserData.ListsRow
            With GlobalApp.User
                x = .GetListRowsInSequence(.GetListRowsByStatus(.GetListRowsByGroupNameAndSubGroupName("BusinessSourceCode", cboSource.Text), IIf(mShowActiveDataOnly, "Active", "")))
            End With
            If x IsNot Nothing AndAlso x.Length > 0 Then
                If m_UseList Then
                    For Each y As crmDBA.UserData.ListsRow In x
                        lstCodeRef.Items.Add(y.ItemValue)
                    Next
                Else
                    For Each y As crmDBA.UserData.ListsRow In x
                        cboBisCode.Items.Add(y.ItemValue)
                    Next
                    cboBisCode.DropDownStyle = ComboBoxStyle.DropDownList
                End If
            Else
                ' With no configured codes for this source, the choices are built from codes found
                ' on client records.
                ChangeOfBisType(cboBisCode, cboSource.Text)
            End If
        Else
            ChangeOfBisType(cboBisCode, cboSource.Text)
        End If

        ValidateAll(Not GlobalApp.ShowMandatoryIndicator)
    End Sub

    ''' <summary>
    ''' Adds branches for Branch referral, then adds each distinct Source_code stored on clients
    ''' with this source. Under the Advantage edition with a branch set, clients are filtered by
    ''' that branch as Advisor. The cboBisCode parameter shadows the field of the same name. Any
    ''' exception ends the fill silently, leaving whatever was added so far.
    ''' </summary>
    Private Sub ChangeOfBisType(ByVal cboBisCode As ComboBox, ByVal newValue As String)
        If IsNothing(GlobalApp.User) Then Exit Sub

        cboBisCode.Items.Clear()
        lstCodeRef.Items.Clear()

        If newValue = "Branch referral" Then
            If m_UseList Then
                GlobalApp.User.FillBranchCombo(lstCodeRef)
            Else
                GlobalApp.User.FillBranchCombo(cboBisCode)
            End If
        End If

        '800 - Put in to stop crash "Input array is longer than the number of columns in this table"
        Try
            Dim myData As System.Data.DataSet
            If GlobalApp.User.UserSettings.GetCDversion = UserSettings.eCDversion.Advantage Then
                If GlobalApp.CurrentUser.Branch = "" Then
                    myData = GlobalApp.ClientData.GetSQLData(String.Format("SELECT Client.Source_code FROM Client GROUP BY Client.Source, Client.Source_code HAVING (Client.Source)={0}", crmDBA.DataAccess.dbS(newValue)), "")

                Else
                    myData = GlobalApp.ClientData.GetSQLData(String.Format("SELECT Client.Source_code FROM Client WHERE Client.Advisor={0} GROUP BY Client.Source, Client.Source_code HAVING (Client.Source)={1}", crmDBA.DataAccess.dbS(GlobalApp.CurrentUser.Branch), crmDBA.DataAccess.dbS(newValue)), "")
                End If
            Else
                myData = GlobalApp.ClientData.GetSQLData(String.Format("SELECT Client.Source_code FROM Client GROUP BY Client.Source, Client.Source_code HAVING (Client.Source)={0}", crmDBA.DataAccess.dbS(newValue)), "")

            End If

            If myData Is Nothing Then Exit Sub
            For Each dr As System.Data.DataRow In myData.Tables(0).Rows
                ' IndexOf skips codes that are already present, such as a branch that is also a
                ' stored code.
                If IIf(m_UseList, lstCodeRef.Items.IndexOf(dr.Item("Source_code")), cboBisCode.Items.IndexOf(dr.Item("Source_code"))) = -1 Then
                    If m_UseList Then
                        ' In list mode DBNull codes are skipped, while in combo mode they become
                        ' an empty entry.
                        If Not IsDBNull(dr.Item("Source_code")) Then lstCodeRef.Items.Add(dr.Item("Source_code"))
                    Else
                        If IsDBNull(dr.Item("Source_code")) Then
                            cboBisCode.Items.Add("")
                        Else
                            cboBisCode.Items.Add(dr.Item("Source_code"))
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Exits when no user is set. Otherwise sources are filled from BusinessSource list rows, in
    ''' sequence.
    ''' </summary>
    Private Sub BisSource_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalApp.User Is Nothing Then Exit Sub

        Dim x() As crmDBA.UserData.ListsRow
        With GlobalApp.User
            x = .GetListRowsInSequence(.GetListRowsByStatus(.GetListRowsByGroupName("BusinessSource"), IIf(mShowActiveDataOnly, "Active", "")))
        End With
        If x IsNot Nothing AndAlso x.Length > 0 Then
            cboSource.Items.Clear()

            cboSource.Items.AddRange(x)
        Else
            ' Without list rows the combo keeps its existing items, and the last source is
            ' restored from the registry through GetSetting.
            cboSource.Text = GetSetting("thekey", "User", "BisSource", "")

            ' For the Zalreno edition, some default sources are removed and others are added.
            If GlobalApp.User.UserSettings.GetCDversion = UserSettings.eCDversion.Zalreno Then
                cboSource.Items.Remove("CRM")
                cboSource.Items.Remove("Introducer")
                cboSource.Items.Remove("Privilege Club")
                cboSource.Items.Remove("Web Site")
                cboSource.Items.Add("Partnerships")
                cboSource.Items.Add("leadsite.example")
                cboSource.Items.Add("Group Referral")
            End If
        End If
    End Sub

    Public Property [ReadOnly]() As Boolean
        Get
            Return Not cboSource.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' The two combo boxes and the checked list are toggled. The getter reads cboSource alone.
            cboSource.Enabled = Not Value
            cboBisCode.Enabled = Not Value
            lstCodeRef.Enabled = Not Value
        End Set
    End Property

    ''' <summary>
    ''' Lanberen needs both a source and a visible code. Intermediary needs the code only for branch
    ''' referral. Every other edition is always complete. ValidateAll and SetFocusToInvalidControl
    ''' repeat these rules and must stay in step.
    ''' </summary>
    Public Function isComplete() As Boolean
        ' GlobalApp.User must be set here, since unlike BisSource_Load there is no Nothing check.
        Dim cd As crmDBA.SystemInfo.UserSettings.eCDversion = GlobalApp.User.UserSettings.GetCDversion
        If cd = UserSettings.eCDversion.Lanberen Then
            If cboSource.Text = "" Then Return False

            ' CodeRef reads the checked list in list mode, but visibility is still taken from
            ' cboBisCode.
            If CodeRef = "" And cboBisCode.Visible = True Then Return False

        ElseIf cd = UserSettings.eCDversion.Intermediary Then
            If cboSource.Text = "" Then Return False

            ' The source is compared case-insensitively, and cboBisCode.Text is checked directly,
            ' so items checked in the list are not considered.
            If cboSource.Text.ToLower = "branch referral" And cboBisCode.Text = "" And cboBisCode.Visible = True Then Return False

        End If

        Return True
    End Function

    ''' <summary>
    ''' Clears all icons and, unless only clearing, puts a Please complete icon on each empty
    ''' mandatory control.
    ''' </summary>
    Public Sub ValidateAll(Optional ByVal ClearErrorIconsOnly As Boolean = False)
        ErrorProvider1.Clear()
        If ClearErrorIconsOnly = True Then Exit Sub

        Dim cd As crmDBA.SystemInfo.UserSettings.eCDversion = GlobalApp.User.UserSettings.GetCDversion
        If cd = UserSettings.eCDversion.Lanberen Then
            If cboSource.Text = "" Then
                ErrorProvider1.SetError(cboSource, "Please complete")
            End If

            If CodeRef = "" And cboBisCode.Visible = True Then
                ErrorProvider1.SetError(cboBisCode, "Please complete")
            End If
        ElseIf cd = UserSettings.eCDversion.Intermediary Then
            If cboSource.Text = "" Then
                ErrorProvider1.SetError(cboSource, "Please complete")
            End If

            If cboSource.Text.ToLower = "branch referral" And cboBisCode.Text = "" And cboBisCode.Visible = True Then
                ErrorProvider1.SetError(cboBisCode, "Please complete")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Both checks run in turn, so when both fail, focus ends on cboBisCode because it is the
    ''' second control to be focused.
    ''' </summary>
    Public Sub SetFocusToInvalidControl()

        Dim cd As crmDBA.SystemInfo.UserSettings.eCDversion = GlobalApp.User.UserSettings.GetCDversion
        If cd = UserSettings.eCDversion.Lanberen Then
            If cboSource.Text = "" Then
                cboSource.Focus()
            End If

            If CodeRef = "" And cboBisCode.Visible = True Then
                cboBisCode.Focus()
            End If
        ElseIf cd = UserSettings.eCDversion.Intermediary Then
            If cboSource.Text = "" Then
                cboSource.Focus()
            End If

            If cboSource.Text.ToLower = "branch referral" And cboBisCode.Text = "" And cboBisCode.Visible = True Then
                cboBisCode.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picking a code clears the icons without revalidating.
    ''' </summary>
    Private Sub cboBisCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBisCode.SelectedIndexChanged
        ValidateAll(True)
    End Sub
End Class
