' Shows and edits personal, health, employment, contact and custom-field details for up to two
' clients, all held on the first Client and Client2 rows of GlobalApp.ClientData.DB. The Load
' handler copies most values into controls by hand and binds others straight to rows, such as NI
' numbers, occupations, employer names and the custom fields. SaveData writes back only the
' hand-copied values, through updateString, updateNumeric and SetDataValue, because the bound ones
' already reach their rows through their bindings. The Load handler must run before SaveData,
' since it is what sets clientR and m_Client2.
Option Explicit On 

Imports Microsoft.VisualBasic
Imports System
Imports crmDBA.DataAccess

''' <summary>
''' Client detail screen built on BaseScreen; it supplies its own save step and read-only handling
''' through the two overrides.
''' </summary>
Public Class ClientPersonal
    Inherits BaseScreen

#Region "Private Data"

    ''' <summary>
    ''' First Client row, set in Load; the fields for both clients sit on this single row, told
    ''' apart by the _1 and _2 suffixes.
    ''' </summary>
    Private clientR As crmDBA.ClientDataSet.ClientRow
    ''' <summary>
    ''' First Client2 row, set in Load; it supplies the employer start dates and the accountant
    ''' reference.
    ''' </summary>
    Private m_Client2 As crmDBA.ClientDataSet.Client2Row
    Private m_cProductRec As crmDBA.ClientDataSet.ClientProductsRow
    ''' <summary>
    ''' Backing field for the ReadOnly property; starts False, matching the DefaultValue attribute.
    ''' </summary>
    Private mReadOnly As Boolean = False

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Saving goes through SaveData, so it relies on the Load handler having already set clientR
    ''' and m_Client2.
    ''' </summary>
    Public Overrides Function SaveScreen() As Boolean
        SaveData()
    End Function

    ''' <summary>
    ''' The setter stores the flag and hands it to ScreenUtils.SetReadOnly together with this
    ''' screen, ClientSummary1 and cmdNext, which applies the state to the controls.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me, ClientSummary1, cmdNext)
        End Set
    End Property

#Region " Event handlers "
    ''' <summary>
    ''' Fills every panel from the shared client data. Client(0), Client2(0) and
    ''' ClientCustom.Item(0) are read by index, so the Client and Client2 tables must each hold at
    ''' least one row before this runs.
    ''' </summary>
    Private Sub ClientPersonal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        crmLinks.Colours.SetTabColour(Me.TabControl1)
        Dim i As Integer
        Dim txt As TextBox
        Dim clientMisRow As crmDBA.ClientDataSet.ClientCustomRow

        ' Both rows are kept in fields so that SaveData later writes to the same row objects this
        ' handler read from.
        clientR = GlobalApp.ClientData.DB.Client(0)
        m_Client2 = GlobalApp.ClientData.DB.Client2(0)

        'bind to health stuff
        With HealthDetails1
            .Address.Line1.Text = clientR.DoctorAddress_Line1_1
            .Address.Line2.Text = clientR.DoctorAddress_Line2_1
            .Address.Line3.Text = clientR.DoctorAddress_Line3_1
            .Address.Line4.Text = clientR.DoctorAddress_Line4_1
            .Address.PostCode = clientR.DoctorAddress_PostCode_1
            ' The NI number is bound rather than copied, so edits reach the row through the
            ' binding and SaveData does not write it.
            .NI.DataBindings.Add(New Binding("Text", clientR, "National_InsuranceNo_1"))
            .Smoker.Text = clientR.Smoker_1
            .Tel.Text = clientR.DoctorTel1
        End With

        With HealthDetails2
            .Address.Line1.Text = clientR.DoctorAddress_Line1_2
            .Address.Line2.Text = clientR.DoctorAddress_Line2_2
            .Address.Line3.Text = clientR.DoctorAddress_Line3_2
            .Address.Line4.Text = clientR.DoctorAddress_Line4_2
            .Address.PostCode = clientR.DoctorAddress_PostCode_2
            .NI.DataBindings.Add(New Binding("Text", clientR, "National_InsuranceNo_2"))
            .Smoker.Text = clientR.Smoker_2
            .Tel.Text = clientR.DoctorTel2
        End With

        PersonalContDetails1.Marital.Text = clientR.MaritalStatus_1.Trim
        PersonalContDetails2.Marital.Text = clientR.MaritalStatus_2.Trim
        PersonalContDetails1.PreviousName.Text = clientR.PreviousSurname_1
        PersonalContDetails2.PreviousName.Text = clientR.PreviousSurname_2

        pnlPink1.Visible = True
        pnlPink2.Visible = True

        ' Preferred contact method is read by name through GetDataValue rather than from clientR;
        ' SaveData writes it back the same way with SetDataValue.
        Me.cmbPrefMethod1.Text = GlobalApp.ClientData.GetDataValue("Preferred_Method_Of_Contact_1")
        cmbPrefMethod2.Text = GlobalApp.ClientData.GetDataValue("Preferred_Method_Of_Contact_2")
        txtPrefTime1.Text = clientR.Best_Time_To_Contact_1
        txtPrefTime2.Text = clientR.Best_Time_To_Contact_2

        With EmploymentDetails1
            .Occupation.DataBindings.Add(New Binding("Text", clientR, "Occupation_1"))
            .EmpName.DataBindings.Add(New Binding("Text", clientR, "EmployerName_1"))
            ' A stored employer start date takes priority, and the control works out the length of
            ' employment from it. Without a start date, the stored years and months are shown
            ' instead, each only when it is not null; a null value leaves that box unchanged.
            If Not m_Client2.IsEmployerStartDate_1Null Then
                .SetEmploymentLength(m_Client2.EmployerStartDate_1)
            Else
                If Not clientR.IsEmployedTime_Years_1Null Then .CurrentYear.Text = CStr(clientR.EmployedTime_Years_1)
                If Not clientR.IsEmployedTime_Months_1Null Then .CurrentMonth.Text = CStr(clientR.EmployedTime_Months_1)
            End If


            .Address.Line1.Text = clientR.EmployerAddress_Line1_1
            .Address.Line2.Text = clientR.EmployerAddress_Line2_1
            .Address.Line3.Text = clientR.EmployerAddress_Line3_1
            .Address.Line4.Text = clientR.EmployerAddress_Line4_1
            .Address.PostCode = clientR.EmployerAddress_PostCode_1
        End With

        ' Same rules as the first client's block, using the _2 columns.
        With EmploymentDetails2
            .Occupation.DataBindings.Add(New Binding("Text", clientR, "Occupation_2"))
            .EmpName.DataBindings.Add(New Binding("Text", clientR, "EmployerName_2"))
            If Not m_Client2.IsEmployerStartDate_2Null Then
                .SetEmploymentLength(m_Client2.EmployerStartDate_2)
            Else
                If Not clientR.IsEmployedTime_Years_2Null Then .CurrentYear.Text = CStr(clientR.EmployedTime_Years_2)
                If Not clientR.IsEmployedTime_Months_2Null Then .CurrentMonth.Text = CStr(clientR.EmployedTime_Months_2)
            End If
            .Address.Line1.Text = clientR.EmployerAddress_Line1_2
            .Address.Line2.Text = clientR.EmployerAddress_Line2_2
            .Address.Line3.Text = clientR.EmployerAddress_Line3_2
            .Address.Line4.Text = clientR.EmployerAddress_Line4_2
            .Address.PostCode = clientR.EmployerAddress_PostCode_2
        End With

        ' The accountant reference is round-tripped: it is read from Client2 here and written back
        ' to Client2 in SaveData.
        Accountant.ContactRef = m_Client2.AccountantRef

        ' Notes are loaded here and their settings are saved by SaveNotesSettings at the end of
        ' SaveData.
        Notes1.LoadNotes(GlobalApp.ClientData, "")

        'bind deal custom fields
        If GlobalApp.ClientData.DB.Custom_Fields.Rows.Count > 0 Then
            ' These bindings are made only when Custom_Fields has a row; otherwise the fifteen
            ' CustomD boxes stay unbound.
            CustomD1.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field1"))
            CustomD2.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field2"))
            CustomD3.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field3"))
            CustomD4.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field4"))
            CustomD5.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field5"))
            CustomD6.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field6"))
            CustomD7.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field7"))
            CustomD8.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field8"))
            CustomD9.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field9"))
            CustomD10.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field10"))
            CustomD11.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field11"))
            CustomD12.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field12"))
            CustomD13.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field13"))
            CustomD14.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field14"))
            CustomD15.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.Custom_Fields.Item(0), "Field15"))
            ' Users with Edit_Settings get all fifteen CustomD boxes made editable. Each box is
            ' found by the name "CustomD" plus its number inside CustomTab, so renaming a box or
            ' moving it out of that tab breaks this lookup.
            If GlobalApp.CurrentUser.Edit_Settings = True Then
                For i = 1 To 15
                    txt = CType(Main.FindControl("CustomD" & CStr(i), Me.CustomTab), TextBox)
                    txt.ReadOnly = False
                Next
            End If
        End If

        ' Creates an empty ClientCustom row keyed to the current ClientRef when none exists, so
        ' the Custom1 to Custom15 bindings below always have an Item(0) to bind to.
        If GlobalApp.ClientData.DB.ClientCustom.Rows.Count = 0 Then
            clientMisRow = GlobalApp.ClientData.DB.ClientCustom.NewClientCustomRow
            clientMisRow.ClientRef = GlobalApp.ClientData.ClientRef
            GlobalApp.ClientData.DB.ClientCustom.AddClientCustomRow(clientMisRow)
        End If
        Custom1.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData1"))
        Custom2.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData2"))
        Custom3.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData3"))
        Custom4.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData4"))
        Custom5.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData5"))
        Custom6.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData6"))
        Custom7.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData7"))
        Custom8.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData8"))
        Custom9.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData9"))
        Custom10.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData10"))
        Custom11.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData11"))
        Custom12.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData12"))
        Custom13.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData13"))
        Custom14.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData14"))
        Custom15.DataBindings.Add(New Binding("Text", GlobalApp.ClientData.DB.ClientCustom.Item(0), "FieldData15"))

        ' When the client data is not joint, three group boxes are disabled so they cannot be
        ' edited.
        If GlobalApp.ClientData.isJoint() = False Then
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            GroupBox2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the hand-loaded control values back onto clientR and m_Client2; bound fields are left
    ''' to their bindings. The employer start date is not written back, while the years and months
    ''' are written only when they parse as numbers.
    ''' </summary>
    Private Sub SaveData()
        With EmploymentDetails1
            ' Example: a month box holding "3" stores 3, while an empty box or "abc" fails
            ' IsNumeric and leaves the stored months unchanged.
            If IsNumeric(.CurrentMonth.Text) Then _
                updateNumeric(clientR, "EmployedTime_Months_1", .CurrentMonth.Text)
            If IsNumeric(.CurrentYear.Text) Then _
                updateNumeric(clientR, "EmployedTime_Years_1", .CurrentYear.Text)
            updateString(clientR, "EmployerAddress_Line1_1", .Address.Line1.Text)
            updateString(clientR, "EmployerAddress_Line2_1", .Address.Line2.Text)
            updateString(clientR, "EmployerAddress_Line3_1", .Address.Line3.Text)
            updateString(clientR, "EmployerAddress_Line4_1", .Address.Line4.Text)
            updateString(clientR, "EmployerAddress_PostCode_1", .Address.PostCode)
        End With
        With EmploymentDetails2
            If IsNumeric(.CurrentMonth.Text) Then _
                updateNumeric(clientR, "EmployedTime_Months_2", .CurrentMonth.Text)
            If IsNumeric(.CurrentYear.Text) Then _
                updateNumeric(clientR, "EmployedTime_Years_2", .CurrentYear.Text)
            updateString(clientR, "EmployerAddress_Line1_2", .Address.Line1.Text)
            updateString(clientR, "EmployerAddress_Line2_2", .Address.Line2.Text)
            updateString(clientR, "EmployerAddress_Line3_2", .Address.Line3.Text)
            updateString(clientR, "EmployerAddress_Line4_2", .Address.Line4.Text)
            updateString(clientR, "EmployerAddress_PostCode_2", .Address.PostCode)
        End With
        ' The accountant reference goes to m_Client2, the only write in this method that does not
        ' target clientR.
        updateString(m_Client2, "AccountantRef", Accountant.ContactRef)

        With HealthDetails1
            updateString(clientR, "Smoker_1", .Smoker.Text)
            updateString(clientR, "DoctorAddress_Line1_1", .Address.Line1.Text)
            updateString(clientR, "DoctorAddress_Line2_1", .Address.Line2.Text)
            updateString(clientR, "DoctorAddress_Line3_1", .Address.Line3.Text)
            updateString(clientR, "DoctorAddress_Line4_1", .Address.Line4.Text)
            updateString(clientR, "DoctorAddress_PostCode_1", .Address.PostCode)
            updateString(clientR, "DoctorTel1", .Tel.Text)
        End With
        With HealthDetails2
            updateString(clientR, "Smoker_2", .Smoker.Text)
            updateString(clientR, "DoctorAddress_Line1_2", .Address.Line1.Text)
            updateString(clientR, "DoctorAddress_Line2_2", .Address.Line2.Text)
            updateString(clientR, "DoctorAddress_Line3_2", .Address.Line3.Text)
            updateString(clientR, "DoctorAddress_Line4_2", .Address.Line4.Text)
            updateString(clientR, "DoctorAddress_PostCode_2", .Address.PostCode)
            updateString(clientR, "DoctorTel2", .Tel.Text)
        End With
        updateString(clientR, "MaritalStatus_1", Me.PersonalContDetails1.Marital.Text)
        updateString(clientR, "MaritalStatus_2", Me.PersonalContDetails2.Marital.Text)
        updateString(clientR, "PreviousSurname_1", Me.PersonalContDetails1.PreviousName.Text)
        updateString(clientR, "PreviousSurname_2", Me.PersonalContDetails2.PreviousName.Text)

        ' Contact methods go through SetDataValue by field name, mirroring the GetDataValue reads
        ' in Load.
        GlobalApp.ClientData.SetDataValue("Preferred_Method_Of_Contact_1", cmbPrefMethod1.Text)
        GlobalApp.ClientData.SetDataValue("Preferred_Method_Of_Contact_2", cmbPrefMethod2.Text)
        updateString(clientR, "Best_Time_To_Contact_1", txtPrefTime1.Text)
        updateString(clientR, "Best_Time_To_Contact_2", txtPrefTime2.Text)

        Notes1.SaveNotesSettings()
    End Sub

    ''' <summary>
    ''' Copies the first client's doctor address into the second client's controls only; it reaches
    ''' clientR when SaveData next runs.
    ''' </summary>
    Private Sub CopyDocAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyDocAddress.Click
        With HealthDetails2
            .Address.Line1.Text = HealthDetails1.Address.Line1.Text
            .Address.Line2.Text = HealthDetails1.Address.Line2.Text
            .Address.Line3.Text = HealthDetails1.Address.Line3.Text
            .Address.Line4.Text = HealthDetails1.Address.Line4.Text
            .Address.PostCode = HealthDetails1.Address.PostCode
        End With


    End Sub

    ''' <summary>
    ''' Moves to the ClientProducts screen; this handler itself makes no call to SaveData.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Main.MoveToScreen("ClientProducts", "")
    End Sub
#End Region

End Class
