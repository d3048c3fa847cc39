' Shows and edits one applicant's ID and address verification evidence and passport number for the
' client loaded in the shared client data. The constructor's app number picks the column set: 1
' uses the unsuffixed columns and Passport_Number_1, and any other value uses the "_2" columns and
' Passport_Number_2. Load copies the fields from the first Client2 and Client rows into the
' controls. Closing writes the same fields back through DataAccess, so Closing depends on Load
' having fetched the rows.
Imports crmDBA

Public Class IDverification

    Dim m_client2row As ClientDataSet.Client2Row
    Private _clientRow As ClientDataSet.ClientRow
    ''' <summary>
    ''' Load and Closing both treat 1 as the first applicant and any other value, such as 2 or 0, as
    ''' the second.
    ''' </summary>
    Dim m_app As Integer 'Application Number


    Public Sub New(ByVal app As Integer)
        MyBase.New()
        InitializeComponent()
        m_app = app
    End Sub

    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The setter applies the state to the form's controls straight away, not only when the
            ' form loads.
            SetReadOnly(mReadOnly, Me)
        End Set
    End Property

    Private Sub IDverification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Always row 0, so the tables must already hold the single client being edited.
        m_client2row = GlobalApp.ClientData.DB.Client2(0)
        _clientRow = GlobalApp.ClientData.DB.Client(0)


        If m_app = 1 Then
            ' The null check comes first because a typed row's date getter throws on DBNull; a
            ' null date leaves the control at its default.
            If Not m_client2row.IsID_Verified_DateNull() Then
                IDdate.DateValue = m_client2row.ID_Verified_Date
            End If
            txtEvidID.Text = m_client2row.ID_Verified_Notes

            If Not m_client2row.IsAddress_Verified_DateNull() Then
                AddrDate.DateValue = m_client2row.Address_Verified_Date
            End If
            txtEvidAddress.Text = m_client2row.Address_Verified_Notes
            chkOnFile.Checked = m_client2row.Verified_On_File

            TextPassPortNumber.Text = _clientRow.Passport_Number_1

        Else
            If Not m_client2row.IsID_Verified_Date_2Null Then
                IDdate.DateValue = m_client2row.ID_Verified_Date_2
            End If
            txtEvidID.Text = m_client2row.ID_Verified_Notes_2

            If Not m_client2row.IsAddress_Verified_Date_2Null Then
                AddrDate.DateValue = m_client2row.Address_Verified_Date_2
            End If
            txtEvidAddress.Text = m_client2row.Address_Verified_Notes_2
            chkOnFile.Checked = m_client2row.Verified_On_File_2

            TextPassPortNumber.Text = _clientRow.Passport_Number_2

        End If


        ' This runs after the fields are filled, so the global read-only flag covers every loaded
        ' control.
        Me.ReadOnly = GlobalApp.ClientData.ClientReadOnly
    End Sub

    Private Sub IDverification_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' This must match Load's choice, so the edits return to the columns they came from.
        If m_app = 1 Then
            DataAccess.updateString(m_client2row, "ID_Verified_Notes", txtEvidID.Text)
            DataAccess.updateString(m_client2row, "Address_Verified_Notes", txtEvidAddress.Text)
            DataAccess.updateDate(m_client2row, "ID_Verified_Date", IDdate.DateString)
            DataAccess.updateDate(m_client2row, "Address_Verified_Date", AddrDate.DateString)
            DataAccess.updateBoolean(m_client2row, "Verified_On_File", chkOnFile.Checked)
            DataAccess.updateString(_clientRow, "Passport_Number_1", TextPassPortNumber.Text)
        Else

            DataAccess.updateString(m_client2row, "ID_Verified_Notes_2", txtEvidID.Text)
            DataAccess.updateString(m_client2row, "Address_Verified_Notes_2", txtEvidAddress.Text)
            DataAccess.updateDate(m_client2row, "ID_Verified_Date_2", IDdate.DateString)
            DataAccess.updateDate(m_client2row, "Address_Verified_Date_2", AddrDate.DateString)
            DataAccess.updateBoolean(m_client2row, "Verified_On_File_2", chkOnFile.Checked)
            DataAccess.updateString(_clientRow, "Passport_Number_2", TextPassPortNumber.Text)
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

    End Sub
End Class
