' Shows and edits the contact details of a client record's two applicants, then saves them back to
' the first row of the client table. Load copies the row into two ClientDetails panels and sets up
' the IDD button, the DPA questions, the notes and the prospect box. SaveData writes the panels
' back by column name, stamps when the contact was added and runs a sanctions-list name check.
' SaveScreen and the Next button both check the IDD and DPA conditions first. The Exit and
' appointment buttons save without those checks.
Imports crmDBA.ClientDataSet
Imports System.ComponentModel

Public Class ClientContactAH
    Inherits BaseScreen


    ''' <summary>
    ''' The single client row that Load reads from and SaveData writes to; it is null until Load has
    ''' run.
    ''' </summary>
    Dim _ClientRow As ClientRow
    Dim _client2row As Client2Row
    Dim m_ClientData As crmDBA.Client
    ''' <summary>
    ''' Holds the DPA dialog only while Load runs; it is set back to Nothing once the dialog closes.
    ''' </summary>
    Friend WithEvents DPAform As crm.DataProtectionAct
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' The setter stores the flag and passes it, with this form and the listed controls, to
    ''' ScreenUtils.SetReadOnly.
    ''' </summary>
    <DefaultValue(False)> _
      Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ScreenUtils.SetReadOnly(mReadOnly, Me, IDbutton1, IDbutton2, cmdNext, Notes1)
        End Set
    End Property

    ''' <summary>
    ''' Returns True when the screen must not be left. The IDD check runs before the DPA check, and
    ''' the first failure returns at once, with a message only if bShowMessage is set. Both settings
    ''' must read exactly "True"; "true" does not turn the check on.
    ''' </summary>
    Public Function IsClientContactScreenInvalid(ByVal bShowMessage As Boolean) As Boolean
        ' If the screen was never loaded, Load is called with no sender so the fields and btnIDD
        ' visibility are set up without the DPA dialog being shown.
        If m_ClientData Is Nothing Then ClientContact_Load(Nothing, Nothing)
        Dim IsScreenInvalid As Boolean = False

        ' Check if we need to print the IDD
        If GlobalApp.User.GetValue("IDDmustComplete", "") = "True" Then

            If btnIDD.Visible And Not GlobalApp.ClientData.IDDProduced.HasValue Then
                If bShowMessage Then GlobalFunctions.MsgBox("Please print IDD before continuing", MsgBoxStyle.Information, "The Key", False)
                Return True
            End If
        End If

        ' Check if we need to complete the DPA
        If GlobalApp.User.GetValue("DPAQuestionMustBeCompleted", "") = "True" Then
            ' A fresh DataProtectionAct is built over the row only to read isCompleted. "And" does
            ' not short-circuit, so the DPAEnabled setting is converted even when the questions
            ' are already complete.
            If Not New DataProtectionAct(_ClientRow).isCompleted And CBool(GlobalApp.User.GetValue("DPAEnabled", "")) Then
                If bShowMessage Then GlobalFunctions.MsgBox("Please complete Data Protection Act questions before continuing", MsgBoxStyle.Information, "The Key", False)
                Return True
            End If
        End If

        Return IsScreenInvalid
    End Function

    ''' <summary>
    ''' Returns True, with nothing saved, when a check fails. Otherwise it writes the controls to
    ''' the row and returns False.
    ''' </summary>
    Public Overrides Function SaveScreen() As Boolean
        Dim Res As Boolean = False

        ' Check if we need to print the IDD
        If IsClientContactScreenInvalid(True) Then
            Return True
        End If

        ' Save data
        SaveData()

        Return Res
    End Function

    ''' <summary>
    ''' Fills both applicant panels from the row. Most nullable columns are guarded by their
    ''' Is...Null test, so a null leaves the control as the designer left it rather than throwing.
    ''' </summary>
    Private Sub ClientContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        m_ClientData = GlobalApp.ClientData
        _ClientRow = m_ClientData.DB.Client(0)
        _client2row = GlobalApp.ClientData.DB.Client2.Item(0)

        ClientDetails1.Address.Applicant = crmDBA.Applicant.App1
        ClientDetails1.Title.Text = _ClientRow.Title_1
        ClientDetails1.Surname.Text = _ClientRow.Surname_1
        ClientDetails1.Firstname.Text = _ClientRow.FirstName_1
        ClientDetails1.Middlename.Text = _ClientRow.MiddleName_1
        ClientDetails1.PreviousSurname.Text = _ClientRow.PreviousSurname_1
        ClientDetails1.Email.Text = _ClientRow.Email_1
        If Not _ClientRow.IsHome_Tel_No_1Null() Then ClientDetails1.HomeTel.Text = _ClientRow.Home_Tel_No_1
        If Not _ClientRow.IsMobile_Tel_No_1Null() Then ClientDetails1.MobileTel.Text = _ClientRow.Mobile_Tel_No_1
        If Not _ClientRow.IsWork_Tel_No_1Null() Then ClientDetails1.WorkTel.Text = _ClientRow.Work_Tel_No_1
        If Not _ClientRow.IsSex_1Null() Then ClientDetails1.Sex.Text = _ClientRow.Sex_1
        If Not _ClientRow.IsDOB_1Null() Then ClientDetails1.DOB.Text = _ClientRow.DOB_1
        If Not _ClientRow.IsPresentAddress_Line1_1Null() Then ClientDetails1.Address.Line1.Text = _ClientRow.PresentAddress_Line1_1
        If Not _ClientRow.IsPresentAddress_Line2_1Null() Then ClientDetails1.Address.Line2.Text = _ClientRow.PresentAddress_Line2_1
        If Not _ClientRow.IsPresentAddress_Line3_1Null() Then ClientDetails1.Address.Line3.Text = _ClientRow.PresentAddress_Line3_1
        If Not _ClientRow.IsPresentAddress_Line4_1Null() Then ClientDetails1.Address.Line4.Text = _ClientRow.PresentAddress_Line4_1

        ' Reads the postcode from GlobalApp.ClientData.DB.Client(0), which is the same row as
        ' _ClientRow because m_ClientData was taken from GlobalApp.ClientData above.
        ClientDetails1.Address.PostCode = GlobalApp.ClientData.DB.Client(0).PresentAddress_PostCode_1


        ClientDetails2.Address.Applicant = crmDBA.Applicant.App2
        ClientDetails2.Title.Text = _ClientRow.Title_2
        ClientDetails2.Surname.Text = _ClientRow.Surname_2
        ClientDetails2.Firstname.Text = _ClientRow.FirstName_2
        ClientDetails2.Middlename.Text = _ClientRow.MiddleName_2
        ClientDetails2.PreviousSurname.Text = _ClientRow.PreviousSurname_2
        ClientDetails2.Email.Text = _ClientRow.Email_2
        If Not _ClientRow.IsHome_Tel_No_2Null() Then ClientDetails2.HomeTel.Text = _ClientRow.Home_Tel_No_2
        If Not _ClientRow.IsMobile_Tel_No_2Null() Then ClientDetails2.MobileTel.Text = _ClientRow.Mobile_Tel_No_2
        If Not _ClientRow.IsWork_Tel_No_2Null() Then ClientDetails2.WorkTel.Text = _ClientRow.Work_Tel_No_2
        If Not _ClientRow.IsSex_2Null() Then ClientDetails2.Sex.Text = _ClientRow.Sex_2
        If Not _ClientRow.IsDOB_2Null() Then ClientDetails2.DOB.Text = _ClientRow.DOB_2
        If Not _ClientRow.IsPresentAddress_Line1_2Null() Then ClientDetails2.Address.Line1.Text = _ClientRow.PresentAddress_Line1_2
        If Not _ClientRow.IsPresentAddress_Line2_2Null() Then ClientDetails2.Address.Line2.Text = _ClientRow.PresentAddress_Line2_2
        If Not _ClientRow.IsPresentAddress_Line3_2Null() Then ClientDetails2.Address.Line3.Text = _ClientRow.PresentAddress_Line3_2
        If Not _ClientRow.IsPresentAddress_Line4_2Null() Then ClientDetails2.Address.Line4.Text = _ClientRow.PresentAddress_Line4_2
        If Not _ClientRow.IsPresentAddress_PostCode_2Null() Then ClientDetails2.Address.PostCode = _ClientRow.PresentAddress_PostCode_2

        ' The combo index maps the stored text: "Yes" gives 1, any other stored value (for example
        ' "No" or "no") gives 2, and null leaves the index alone. SaveData treats index 0 as
        ' unknown.
        If Not _ClientRow.IsDPA_optoutNull() Then
            If _ClientRow.DPA_optout = "Yes" Then
                DPA.SelectedIndex = 1
            Else
                DPA.SelectedIndex = 2
            End If
        End If


        Saluation.Text = _ClientRow.Salutation

        ClientDetails1.GroupBox.Text = "Applicant 1"
        ClientDetails2.GroupBox.Text = "Applicant 2"

        IntroContact.ContactRef = _ClientRow.Introducer


        'If user has not selected to auto show IDD and if user uses idd form that is not MFF btnIDD.Visible = False
        If GlobalApp.User.GetValue("IDDShowOnNewClient", "").Trim.ToLower = "true" And Not GlobalApp.User.UserSettings.MultpleFactFindEnabled Then
            btnIDD.Visible = True
            CheckIDDcomplete()
        End If

        ' When the DPA dialog is enabled, the simple combo and its label are hidden. With index 0
        ' they leave DPA_optout untouched on save.
        If GlobalApp.User.GetValue("DPAEnabled", "False") = "True" Then
            Label2.Visible = False
            DPA.Visible = False
            DPAform = New DataProtectionAct(_ClientRow)
            ' Asked as the screen opens (a check that loads the screen unseen passes no sender)
            ' until all are answered; OK writes the answers into the client row.
            If sender IsNot Nothing AndAlso Not DPAform.isCompleted Then DPAform.ShowDialog()
            DPAform = Nothing
        End If

        ' Only the FenvaDor setting shows the appointment button; no branch hides it.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.FenvaDor Then
            MakeAppointment.Visible = True
        End If

        'Fix the notes screen on the client level
        Notes1.ReadOnly = GlobalApp.ClientData.ClientReadOnly
        Notes1.LoadNotes(m_ClientData, "")

        If Not _ClientRow.IsIsProspectNull Then
            Me.IsProspect.Checked = _ClientRow.IsProspect
        End If

        Dim ShowProspect As Boolean = False

        ' The prospect box is offered only when the client has no product rows or is already a
        ' prospect. EnableProspects (default "True") must then parse as a boolean; any other text
        ' makes Boolean.Parse throw.
        If GlobalApp.ClientData.DB.ClientProducts.Rows.Count = 0 OrElse IsProspect.Checked Then
            ShowProspect = Boolean.Parse(GlobalApp.User.GetValue("EnableProspects", "True"))
        End If

        IsProspect.Visible = ShowProspect


        ' Both panels are validated once they are filled. SaveData reads their IsValid when
        ' deciding whether to stamp ContactAdded.
        Me.ClientDetails1.Validate()
        Me.ClientDetails2.Validate()
    End Sub

    ''' <summary>
    ''' Writes each control back to the row through DataAccess by column name. It is Overridable, so
    ''' a derived screen can change what is saved.
    ''' </summary>
    Protected Overridable Sub SaveData()
        ' --- save client details
        ' Client 1
        crmDBA.DataAccess.updateString(_ClientRow, "Title_1", ClientDetails1.Title.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Surname_1", ClientDetails1.Surname.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "FirstName_1", ClientDetails1.Firstname.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "MiddleName_1", ClientDetails1.Middlename.Text)
        ' The date of birth is written only when the text parses as a date. For example,
        ' "31/02/1980" or an empty box leaves the stored DOB as it was.
        If IsDate(ClientDetails1.DOB.Text) Then crmDBA.DataAccess.updateDate(_ClientRow, "DOB_1", ClientDetails1.DOB.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Sex_1", ClientDetails1.Sex.Text)

        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line1_1", ClientDetails1.Address.Line1.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line2_1", ClientDetails1.Address.Line2.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line3_1", ClientDetails1.Address.Line3.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line4_1", ClientDetails1.Address.Line4.Text)

        crmDBA.DataAccess.updateString(_ClientRow, "PreviousSurname_1", ClientDetails1.PreviousSurname.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_PostCode_1", ClientDetails1.Address.PostCode)
        crmDBA.DataAccess.updateString(_ClientRow, "Email_1", ClientDetails1.Email.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Email_2", ClientDetails2.Email.Text)

        crmDBA.DataAccess.updateString(_ClientRow, "Home_Tel_No_1", ClientDetails1.HomeTel.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Mobile_Tel_No_1", ClientDetails1.MobileTel.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Work_Tel_No_1", ClientDetails1.WorkTel.Text)

        ' Client 2
        crmDBA.DataAccess.updateString(_ClientRow, "Home_Tel_No_2", ClientDetails2.HomeTel.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Mobile_Tel_No_2", ClientDetails2.MobileTel.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Work_Tel_No_2", ClientDetails2.WorkTel.Text)

        crmDBA.DataAccess.updateString(_ClientRow, "Title_2", ClientDetails2.Title.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Surname_2", ClientDetails2.Surname.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "FirstName_2", ClientDetails2.Firstname.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "MiddleName_2", ClientDetails2.Middlename.Text)
        If IsDate(ClientDetails2.DOB.Text) Then crmDBA.DataAccess.updateDate(_ClientRow, "DOB_2", ClientDetails2.DOB.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "Sex_2", ClientDetails2.Sex.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line1_2", ClientDetails2.Address.Line1.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line2_2", ClientDetails2.Address.Line2.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line3_2", ClientDetails2.Address.Line3.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_Line4_2", ClientDetails2.Address.Line4.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PresentAddress_PostCode_2", ClientDetails2.Address.PostCode)

        crmDBA.DataAccess.updateString(_ClientRow, "Home_Tel_No_2", ClientDetails2.HomeTel.Text)
        crmDBA.DataAccess.updateString(_ClientRow, "PreviousSurname_2", ClientDetails2.PreviousSurname.Text)

        ' Salutation
        If Saluation.Text = "" Then GlobalFunctions.GenSaluation(ClientDetails1, ClientDetails2, Saluation)
        crmDBA.DataAccess.updateString(_ClientRow, "Salutation", Saluation.Text)

        'Introducer
        crmDBA.DataAccess.updateString(_ClientRow, "Introducer", IntroContact.ContactRef)

        ' Index 0 writes nothing, so an unknown choice keeps whatever DPA_optout already holds.
        Select Case DPA.SelectedIndex
            Case 0 ' Unknown
            Case 1 ' Yes
                crmDBA.DataAccess.updateString(_ClientRow, "DPA_optout", "Yes")
            Case 2 ' No
                crmDBA.DataAccess.updateString(_ClientRow, "DPA_optout", "No")
        End Select

        ' ContactAdded is stamped once only, because it is skipped when already set. It also needs
        ' a title for applicant 1 and both panels valid.
        If GlobalApp.ClientData.DB.Client2(0).IsContactAddedNull AndAlso ClientDetails1.Title.Text <> "" And ClientDetails1.IsValid And ClientDetails2.IsValid Then
            GlobalApp.ClientData.DB.Client2(0).ContactAdded = Now()
        End If

        ' The whole sanctions check is skipped unless the list file exists in the config folder;
        ' Dir returns "" when it does not.
        If Dir(FileLocations.ConfigFilePath & "sanctionsconlist.csv") <> "" Then 'check if terrorcheck file exists
            Dim terrorcheck As New TerrorCheck
            Dim terrorMatch As Boolean
            ' Each applicant is checked at most once: the marker text in their notes stops
            ' repeats. Both names must be longer than three characters. "Anne" (4) qualifies,
            ' "Ann" (3) does not. The note gets the marker and today's date, plus "  - Match
            ' found" on a match.
            If GlobalApp.ClientData.DB.Client2(0).ID_Verified_Notes.IndexOf("Terrorist list check completed ") = -1 AndAlso ClientDetails1.Firstname.Text.Length > 3 And ClientDetails1.Surname.Text.Length > 3 Then
                terrorMatch = terrorcheck.CheckName(ClientDetails1.Firstname.Text, ClientDetails1.Surname.Text)
                Dim term As String = GlobalApp.ClientData.DB.Client2(0).ID_Verified_Notes & vbCrLf & "Terrorist list check completed " & Now.Date
                If terrorMatch Then
                    term = term & "  - Match found"
                    ' Email notification of a terrorist match to a user set in the ini file
                    If Not GlobalApp.User.GetValue("TerrCheckEmail", "") = "" Then
                        ' The matched details from terrorcheck.Matches are emailed only when
                        ' TerrCheckEmail holds an address; an empty setting sends nothing.
                        GlobalApp.SendEmailWS(GlobalApp.User.GetValue("TerrCheckEmail", ""), "Terrorist list check notification", terrorcheck.Matches)
                    End If
                End If
                crmDBA.DataAccess.updateString(GlobalApp.ClientData.DB.Client2(0), "ID_Verified_Notes", term)
            End If

            ' Same check for applicant 2, using the second notes column. The same TerrorCheck
            ' instance is reused.
            If GlobalApp.ClientData.DB.Client2(0).ID_Verified_Notes_2.IndexOf("Terrorist list check completed ") = -1 AndAlso ClientDetails2.Firstname.Text.Length > 3 And ClientDetails2.Surname.Text.Length > 3 Then
                terrorMatch = terrorcheck.CheckName(ClientDetails2.Firstname.Text, ClientDetails2.Surname.Text)
                Dim term As String = GlobalApp.ClientData.DB.Client2(0).ID_Verified_Notes_2 & vbCrLf & "Terrorist list check completed " & Now.Date
                If terrorMatch Then
                    term = term & "  - Match found"
                    ' Email notification of a terrorist match to a user set in the ini file
                    If Not GlobalApp.User.GetValue("TerrCheckEmail", "") = "" Then
                        GlobalApp.SendEmailWS(GlobalApp.User.GetValue("TerrCheckEmail", ""), "Terrorist list check notification", terrorcheck.Matches)
                    End If
                End If
                crmDBA.DataAccess.updateString(GlobalApp.ClientData.DB.Client2(0), "ID_Verified_Notes_2", term)
            End If
        End If

        ' Set directly on the row, not through DataAccess like the other fields.
        _ClientRow.IsProspect = Me.IsProspect.Checked

        Notes1.SaveNotesSettings()
    End Sub

    ''' <summary>
    ''' Regenerates the salutation on demand and overwrites any text already typed.
    ''' </summary>
    Private Sub GenSal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenSal.Click
        GlobalFunctions.GenSaluation(ClientDetails1, ClientDetails2, Saluation)
    End Sub

    ''' <summary>
    ''' Copies applicant 1's address, postcode and home phone into applicant 2's controls only.
    ''' Nothing reaches the row until SaveData runs.
    ''' </summary>
    Private Sub CopyBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyBtn.Click
        ClientDetails2.Address.Line1.Text = ClientDetails1.Address.Line1.Text
        ClientDetails2.Address.Line2.Text = ClientDetails1.Address.Line2.Text
        ClientDetails2.Address.Line3.Text = ClientDetails1.Address.Line3.Text
        ClientDetails2.Address.Line4.Text = ClientDetails1.Address.Line4.Text
        ClientDetails2.Address.PostCode = ClientDetails1.Address.PostCode
        ClientDetails2.HomeTel.Text = ClientDetails1.HomeTel.Text
    End Sub

    ''' <summary>
    ''' Runs the same gates as SaveScreen, with messages, then chooses the next screen by
    ''' installation type. No save is done here.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If IsClientContactScreenInvalid(True) Then
            Return
        End If

        ' Check if we need to print the IDD
        If GlobalApp.User.GetValue("IDDmustComplete", "") = "True" Then
            If btnIDD.Visible And Not GlobalApp.ClientData.IDDProduced.HasValue Then
                GlobalFunctions.MsgBox("Please print IDD before continuing", MsgBoxStyle.Information, "The Key", False)
                Return
            End If
        End If

        ' Check if we need to complete the DPA
        If GlobalApp.User.GetValue("DPAQuestionMustBeCompleted", "") = "True" Then
            If Not New DataProtectionAct(_ClientRow).isCompleted And CBool(GlobalApp.User.GetValue("DPAEnabled", "")) Then
                GlobalFunctions.MsgBox("Please complete Data Protection Act questions before continuing", MsgBoxStyle.Information, "The Key", False)
                Return
            End If
        End If

        ' Lanvalor installations go on to OurServices, and all others go to ClientFactfind.
        Select Case GlobalApp.User.UserSettings.GetCDversion
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor
                Main.MoveToScreen("OurServices", "")
            Case Else
                Main.MoveToScreen("ClientFactfind", "")
        End Select

    End Sub

    Private Sub CheckIDDcomplete()
        ' Shows a tick once an IDD has been produced for this client and a cross until then.
        btnIDD.Image = IIf(GlobalApp.ClientData.IDDProduced.HasValue, GlobalFunctions.GetTickIcon, GlobalFunctions.GetCrossIcon)
    End Sub

    Private Sub btnIDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIDD.Click
        ' The icon is refreshed straight after creation, so the tick shows without reloading the
        ' screen.
        GlobalFunctions.CreateIDD()
        CheckIDDcomplete()
    End Sub

    Private Sub btnLockMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLockMe.Click
        ' Sets only the client-level flag; this screen's ReadOnly property is not changed here.
        GlobalApp.ClientData.ClientReadOnly = True
    End Sub

    Private Sub MakeAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeAppointment.Click
        ' Saves first, so the appointment is made from the values on screen.
        SaveData()
        GlobalFunctions.MakeAppointment()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Saves without the IDD or DPA checks, then returns to the client list with the
        ' "bypassclientcontact" argument.
        SaveData()
        Main.MoveToScreen("ClientList", "bypassclientcontact")
        Exit Sub
    End Sub
End Class
