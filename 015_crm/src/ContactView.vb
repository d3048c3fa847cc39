' Shows one contact chosen by reference and lets the user pick another or open it. Setting
' ContactRef re-enables the buttons and refreshes the name label, email link and tooltip. Those
' values come from the loaded contact's own dataset when that contact matches, otherwise from the
' client data's contact rows. The same refresh caches the commission split and amount as strings.
' Search runs a select-only dialog, stores the chosen name, sets ContactRef and raises
' Contact_Changed. Set ContactType before Search or Edit, because both pass it on.
Option Explicit On 

Public Class ContactView
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Event Contact_Changed()

    Private m_contactType As String
    Private m_contactRef As String
    Private m_productID As String
    Private m_ContactName As String
    Private m_CommisSplit As String
    Private m_CommisAmount As String

    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Applies the read-only state to the whole control, then re-runs EnableButtons so that
            ' Search follows the new flag.
            ScreenUtils.SetReadOnly(mReadOnly, Me)
            Me.EnableButtons()
        End Set
    End Property

    Public Property ContactType() As String
        Get
            Return m_contactType
        End Get
        Set(ByVal Value As String)
            m_contactType = Value
        End Set
    End Property
    ''' <summary>
    ''' Empty when no contact is shown or the stored value is null; only RefreshData fills it.
    ''' </summary>
    Public ReadOnly Property CommisSplit() As String
        Get
            Return m_CommisSplit
        End Get
    End Property
    Public ReadOnly Property CommisAmount() As String
        Get
            Return m_CommisAmount
        End Get
    End Property

    Public Property ContactRef() As String
        Get
            Return m_contactRef
        End Get
        Set(ByVal Value As String)
            ' Stored before the two calls because both read m_contactRef.
            m_contactRef = Value
            Me.EnableButtons()
            Me.RefreshData()
        End Set
    End Property

    Private Sub EnableButtons()
        ' Edit depends only on having a reference, not on ReadOnly; when read-only, Edit_Click
        ' still opens the contact but without edit permission.
        Edit.Enabled = Not (m_contactRef = "")
        Search.Enabled = Not mReadOnly
    End Sub

    Public Property ProductID() As String
        Get
            Return m_productID
        End Get
        Set(ByVal Value As String)
            m_productID = Value
        End Set
    End Property

    Private Sub Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search.Click
        Dim frm As New ContactSelect(m_contactType)
        frm.SelectOnly = True
        frm.ShowDialog()
        If frm.ContactRef <> "" Then
            ' The name must be stored before ContactRef is set, because RefreshData shows
            ' m_ContactName as its fallback label. A cancelled dialog leaves the reference empty,
            ' so nothing changes and no event is raised.
            m_ContactName = frm.ContactName
            Me.ContactRef = frm.ContactRef
            RaiseEvent Contact_Changed()
        End If
        frm.Dispose()
        frm = Nothing
        Exit Sub

    End Sub

    Private Sub Edit_Click(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles Edit.Click
        Dim bCanEditContacts As Boolean = True
        ' The True initialiser is overwritten at once by the user's right.
        bCanEditContacts = GlobalApp.CurrentUser.CanEditContactsAfterCreation
        ' In the Jalmelio version, Introducer contacts are never editable from here.
        If (GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Jalmelio) Then
            If (m_contactType = "Introducer") Then
                bCanEditContacts = False
            End If
        End If

        ' Every read-only source vetoes editing. For example, a user allowed to edit, looking at a
        ' read-only sale, gets False and the contact opens view-only.
        bCanEditContacts = bCanEditContacts And Not (GlobalApp.ClientData.ClientReadOnly Or GlobalApp.ClientData.IsCurrentSaleReadOnly) And Not mReadOnly
        If (m_contactRef <> "") Then
            GlobalApp.OpenContact(m_contactRef, m_contactType, bCanEditContacts)
            ' Re-reads the row after the contact window returns, so edits made there show here.
            RefreshData()
        Else
            crmDBA.DataAccess.MsgBox("No contact selected", vbInformation, "The Key")
        End If
    End Sub

    Private Sub RefreshData()
        ' Without a contact store or a reference, the previous display is left as it was.
        If IsNothing(GlobalApp.Contacts) Then Exit Sub
        If Me.ContactRef = "" Then Exit Sub

        ' Fallback text, kept if the loaded dataset has no row for this reference.
        NameLabel.Text = m_ContactName
        ' Cleared so that commission values from a previously shown contact cannot linger.
        m_CommisSplit = ""
        m_CommisAmount = ""
        If GlobalApp.Contacts.ContactRef = m_contactRef Then
            Dim Row As crmDBA.ContactData.ContactsRow
            Row = GlobalApp.Contacts.ContactDataSet.Contacts.FindByContactRef(m_contactRef)
            If Row Is Nothing Then Exit Sub
            NameLabel.Text = Row.Company_Name & vbCrLf & Row.Contact_Name
            Me.Email.Text = Row.Email
            Me.ToolTip1.SetToolTip(Me.NameLabel, "Mobile: " & Row.Mobile & vbCrLf & _
                    "Fax: " & Row.Fax)
            If Not Row.IsCommission_SplitNull Then m_CommisSplit = CStr(Row.Commission_Split)
            If Not Row.IsCommission_ValueNull Then m_CommisAmount = CStr(Row.Commission_Value)
        Else
            If GlobalApp.ClientData Is Nothing Then Exit Sub
            Dim Row As crmDBA.ClientDataSet.ContactsRow
            Row = GlobalApp.ClientData.GetContactRow(m_contactRef)
            ' Unlike the first branch, a missing row here shows "Not Found" and clears the email
            ' and tooltip.
            If Row Is Nothing Then
                NameLabel.Text = "Not Found"
                Me.Email.Text = ""
                Me.ToolTip1.SetToolTip(Me.NameLabel, "")
            Else
                NameLabel.Text = Row.Company_Name & vbCrLf & Row.Contact_Name
                Me.Email.Text = Row.Email
                Me.ToolTip1.SetToolTip(Me.NameLabel, "Mobile: " & Row.Mobile & vbCrLf & _
                    "Fax: " & Row.Fax)
                If Not Row.IsCommission_SplitNull Then m_CommisSplit = CStr(Row.Commission_Split)
                If Not Row.IsCommission_ValueNull Then m_CommisAmount = CStr(Row.Commission_Value)
            End If
        End If

    End Sub

    Private Sub Email_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Email.LinkClicked
        ' Uses the application's email integration, passing the product ID, when enabled;
        ' otherwise it hands a mailto link to the system's default handler.
        If GlobalApp.Links.OUTLOOK_enabled Then
            GlobalApp.Outlook.CreateEmail(Me.Email.Text, "", "", "", m_productID, "", False)
        Else
            System.Diagnostics.Process.Start("mailto:" & Me.Email.Text)
        End If

    End Sub
End Class
