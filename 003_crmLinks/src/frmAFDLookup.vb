' Shows a modal dialog that looks up addresses for a postcode from an XML address service and
' exposes the chosen address through the IPostCodeFinder properties. A caller sets ServerName,
' then calls LookupPostCode, which fills the search box and runs FindPostcodes before showing the
' form. FindPostcodes loads an address list from the server and puts each entry's text in the list
' view, with its identifier in the Tag. Choosing an entry runs UseSelected, which loads the full
' address for that identifier into the text boxes. After the dialog closes with OK, the read-only
' properties return those text boxes.
Imports System.Xml
Imports IntegrationSDK

Public Class frmAFDLookup
    Implements IPostCodeFinder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Base URL put in front of both request paths; it is set only through ServerName, so it must
    ''' be assigned before any lookup.
    ''' </summary>
    Private sServerName As String = ""

    Private Sub butFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFind.Click
        FindPostcodes()
    End Sub

    ''' <summary>
    ''' The search runs before ShowDialog so the list is already filled when the form opens; the
    ''' result is True only when the dialog closes with OK, which only butUse sets, and the caller
    ''' then reads the address properties.
    ''' </summary>
    Public Function LookupPostCode(ByVal postCode As String) As Boolean Implements IPostCodeFinder.LookupPostCode
        txtlookup.Text = postCode
        Call FindPostcodes()
        If ShowDialog() = DialogResult.OK Then
            LookupPostCode = True
        Else
            LookupPostCode = False
        End If
    End Function

    Private Sub FindPostcodes()

        Dim oItem As ListViewItem

        'Do lookup
        Dim sCommand As String
        sCommand = sServerName & "/addresslist.pce?postcode=" & txtlookup.Text

        'Open XML Doc
        Dim oDoc As New XmlDocument
        ' With no resolver, external DTDs or entities referenced in the response are not resolved
        ' while loading.
        oDoc.XmlResolver = Nothing
        Dim oRoot As XmlNodeList
        Dim ONODE As XmlNode
        Try
            oDoc.Load(sCommand)
        Catch eg As Exception
            ' On a failed load the message is shown and the sub returns before the list is
            ' cleared, so earlier results stay visible.
            crmDBA.DataAccess.MsgBox("Error " & eg.Message, MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        'Add to list XMLDOC.
        oRoot = oDoc.SelectNodes("/AFDPostcodeEverywhere/AddressListItem")
        '<AdressListItem>
        '    <Text> 123 Main Street</Text>
        '    <Id>234243234</id>
        '</AddressListItem>

        'Add list of addersses
        AddressList.Items.Clear()

        For Each ONODE In oRoot

            'Add list item
            oItem = New ListViewItem

            ' A case-sensitive search for "Error" in the first child; entries without it are
            ' trimmed, and entries with it are shown unchanged.
            If InStr(ONODE.ChildNodes(0).InnerText, "Error", CompareMethod.Binary) = 0 Then
                ' Drops the first Len(lookup)+1 characters: lookup "AB1 2CD" (7) with text "AB1
                ' 2CD 123 Main Street" (23) keeps the right 15 characters, "123 Main Street"; tabs
                ' are then removed.
                oItem.Text = Microsoft.VisualBasic.Right(ONODE.ChildNodes(0).InnerText, Len(ONODE.ChildNodes(0).InnerText) - Len(txtlookup.Text) - 1)
                oItem.Text = Replace(oItem.Text, vbTab, "", 1, -1, CompareMethod.Binary)
            Else
                oItem.Text = ONODE.ChildNodes(0).InnerText
            End If

            ' The second child is kept as the key that UseSelected sends as postkey.
            oItem.Tag = ONODE.ChildNodes(1).InnerText

            'Add item to list
            AddressList.Items.Add(oItem)

        Next


    End Sub

    Private Sub UseSelected()
        Dim sCommand As String
        Dim oDoc As XmlDocument

        ' With nothing selected no request is made and the fields keep their values.
        If AddressList.SelectedItems.Count = 0 Then Exit Sub

        Dim sID As String
        sID = CType(AddressList.SelectedItems(0).Tag, String)

        sCommand = sServerName & "/addresslookup.pce?postkey=" & sID & "&countytype=1"

        'Open XML Doc
        oDoc = New XmlDocument
        oDoc.XmlResolver = Nothing
        Try
            oDoc.Load(sCommand)
        Catch eg As Exception
            crmDBA.DataAccess.MsgBox("Error " & eg.Message, MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        'get Postcode details
        txtOrg.Text = oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/Organisation").InnerText
        txtAdd1.Text = oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/Property").InnerText
        ' Property and Street are combined into line one: "12" and "High St" give "12 High St",
        ' while an empty Property leaves just the street.
        If txtAdd1.Text = "" Then
            txtAdd1.Text = oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/Street").InnerText
        Else
            txtAdd1.Text = txtAdd1.Text & " " & oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/Street").InnerText
        End If

        txtAdd2.Text = oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/Locality").InnerText
        txtAdd3.Text = oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/Town").InnerText
        txtAdd4.Text = oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/County").InnerText
        txtPostcode.Text = oDoc.SelectSingleNode("/AFDPostcodeEverywhere/Address/Postcode").InnerText

    End Sub

    ''' <summary>
    ''' These properties return the text boxes' current contents, so any edits the user made after
    ''' selecting are included.
    ''' </summary>
    Public ReadOnly Property AddessLine1() As String Implements IPostCodeFinder.AddessLine1
        Get
            AddessLine1 = txtAdd1.Text
        End Get
    End Property

    Public ReadOnly Property AddessLine2() As String Implements IPostCodeFinder.AddessLine2
        Get
            AddessLine2 = txtAdd2.Text
        End Get
    End Property

    Public ReadOnly Property AddessLine3() As String Implements IPostCodeFinder.AddessLine3
        Get
            AddessLine3 = txtAdd3.Text
        End Get
    End Property

    Public ReadOnly Property AddessLine4() As String Implements IPostCodeFinder.AddessLine4
        Get
            AddessLine4 = txtAdd4.Text
        End Get
    End Property

    Public ReadOnly Property OrganisationName() As String Implements IPostCodeFinder.OrganisationName
        Get
            OrganisationName = txtOrg.Text
        End Get
    End Property

    Public ReadOnly Property PostCode() As String Implements IPostCodeFinder.PostCode
        Get
            PostCode = txtPostcode.Text
        End Get
    End Property


    Public Property ServerName() As String Implements IPostCodeFinder.ServerName
        Get
            ServerName = sServerName
        End Get
        Set(ByVal Value As String)
            sServerName = Value
        End Set
    End Property


    ''' <summary>
    ''' Setting DialogResult closes the modal form and makes LookupPostCode return True.
    ''' </summary>
    Private Sub butUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUse.Click
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Fills the address fields from the selection without closing the dialog; double-clicking the
    ''' list does the same.
    ''' </summary>
    Private Sub butSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSelect.Click
        UseSelected()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the dialog so LookupPostCode returns False.
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        ' Address fields filled earlier are left as they are.
        txtlookup.Text = ""
        AddressList.Items.Clear()
    End Sub

    Private Sub AddressList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddressList.DoubleClick
        UseSelected()
    End Sub

    Private Sub txtlookup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlookup.KeyDown
        ' Enter in the search box runs the same search as butFind.
        If e.KeyCode = Keys.Enter Then FindPostcodes()
    End Sub

    Private Sub nutInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nutInfo.Click
    End Sub
End Class
