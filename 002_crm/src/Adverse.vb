' Shows and edits a client's adverse-credit answers (mortgage refused, CCJ, bankrupt, arrears),
' each held as a pair with suffix 1 and 2. On load it copies non-null values from the first
' Client2 row into the option controls, and on closing it writes every control back into that same
' cached row. For the Pink version, two extra current-arrears answers are read and written through
' the client's named data values instead of the row. The close button may offer a supplementary
' questionnaire document when any answer is positive.
Imports crmDBA

Public Class Adverse
    Inherits System.Windows.Forms.Form

    Dim m_ClientData As Client
    ''' <summary>
    ''' Assigned only in Adverse_Load and reused by Adverse_Closing, so Load must run before Closing
    ''' can save.
    ''' </summary>
    Dim m_Client2 As crmDBA.ClientDataSet.Client2Row
    ''' <summary>
    ''' Either this flag or the client's own read-only state locks the controls and suppresses the
    ''' close-button prompt.
    ''' </summary>
    Private _IsScreenReadOnly As Boolean = False

    Sub New(ByRef ClientData As Client)
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call


        m_ClientData = ClientData

    End Sub
    Public Sub New(ByRef ClientData As Client, ByVal IsScreenReadOnly As Boolean)
        ' MyClass.New runs this class's other constructor, so InitializeComponent and the client
        ' assignment happen before the flag is set.
        MyClass.New(ClientData)
        _IsScreenReadOnly = IsScreenReadOnly
    End Sub

#Region "Screen Init"

    Private Sub Adverse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Locking happens before the values are copied in, so a read-only screen still displays
        ' the stored answers.
        ScreenToReadOnly()

        'copy data into fields
        m_Client2 = m_ClientData.DB.Client2.Rows(0)
        ' Null columns are skipped, because typed dataset accessors throw on DBNull, and the
        ' control keeps its designer default.
        If Not m_Client2.IsPrev_Mortgage_Refused_1Null Then
            optRefused1.SetValue(m_Client2.Prev_Mortgage_Refused_1)
        End If
        If Not m_Client2.IsPrev_Mortgage_Refused_2Null Then
            optRefused2.SetValue(m_Client2.Prev_Mortgage_Refused_2)
        End If

        If Not m_Client2.IsPrev_CCJ_1Null Then
            optCCJ1.SetValue(m_Client2.Prev_CCJ_1)
        End If
        If Not m_Client2.IsPrev_CCJ_2Null Then
            optCCJ2.SetValue(m_Client2.Prev_CCJ_2)
        End If

        If Not m_Client2.IsPrev_Bankrupt_1Null Then
            optBank1.SetValue(m_Client2.Prev_Bankrupt_1)
        End If
        If Not m_Client2.IsPrev_Bankrupt_2Null Then
            optBank2.SetValue(m_Client2.Prev_Bankrupt_2)
        End If

        If Not m_Client2.IsPrev_Arrears_1Null Then
            optArrears1.SetValue(m_Client2.Prev_Arrears_1)
        End If
        If Not m_Client2.IsPrev_Arrears_2Null Then
            optArrears2.SetValue(m_Client2.Prev_Arrears_2)
        End If

        ' The current-arrears controls are shown only for Pink, and their values come from the
        ' client's named data rather than the Client2 row.
        If GlobalApp.User.UserSettings().GetCDversion() = CDVERSIONS.Pink Then
            optCurArrears1.Visible = True
            optCurArrears2.Visible = True
            lblCurArrears.Visible = True

            optCurArrears1.SetValue(Me.m_ClientData.GetDataValue("Mtg_Arrears_1"))
            optCurArrears2.SetValue(Me.m_ClientData.GetDataValue("Mtg_Arrears_2"))

        End If

        ' The second panel accepts input only for joint clients, but its values are still loaded
        ' and saved either way.
        PanelApp2.Enabled = Me.m_ClientData.isJoint


        If GlobalApp.User.UserSettings().GetCDversion = CDVERSIONS.Sesame Then
            Me.Label5.Visible = False
        End If



    End Sub

    Private Function ScreenToReadOnly() As Boolean

        ' The non-short-circuit Or checks both flags, and either one locks the form.
        If m_ClientData.ClientReadOnly = True Or _IsScreenReadOnly Then
            ScreenUtils.SetReadOnly(True, Me, Me.btnClose)
        End If

    End Function

#End Region

#Region "Screen Update"


    ''' <summary>
    ''' All eight answers are written back on every close, whether or not the screen was read-only.
    ''' </summary>
    Private Sub Adverse_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'update Adverse from edit boxes

        optRefused1.SaveValue(m_Client2, "Prev_Mortgage_Refused_1")
        optRefused2.SaveValue(m_Client2, "Prev_Mortgage_Refused_2")
        optCCJ1.SaveValue(m_Client2, "Prev_CCJ_1")
        optCCJ2.SaveValue(m_Client2, "Prev_CCJ_2")
        optBank1.SaveValue(m_Client2, "Prev_Bankrupt_1")
        optBank2.SaveValue(m_Client2, "Prev_Bankrupt_2")
        optArrears1.SaveValue(m_Client2, "Prev_Arrears_1")
        optArrears2.SaveValue(m_Client2, "Prev_Arrears_2")

        ' This must match the Load condition, so the current-arrears values are saved only when
        ' they were shown.
        If GlobalApp.User.UserSettings().GetCDversion() = CDVERSIONS.Pink Then
            m_ClientData.SetDataValue("Mtg_Arrears_1", optCurArrears1.GetValueString)
            m_ClientData.SetDataValue("Mtg_Arrears_2", optCurArrears2.GetValueString)
        End If

    End Sub
#End Region

#Region "Screen Utils"

#End Region

#Region "Research"
    Private Sub lnkCreditScore_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            ' The page opens through the shell's default browser, and any failure is logged rather
            ' than raised.
            System.Diagnostics.Process.Start("http://www.vendor.example/stats/experian")

        Catch ex As Exception
            DataAccess.LogError("Error loading browser " & ex.Message)
        End Try


    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Read-only clients and read-only screens never get the questionnaire prompt.
        If m_ClientData.ClientReadOnly Or _IsScreenReadOnly Then
            Exit Sub
        End If

        'created dialog document if needed
        Dim AdverseCredit As Boolean
        AdverseCredit = False
        ' Any true answer from either set marks adverse credit.
        If optRefused1.GetValue() Or optRefused2.GetValue() Then AdverseCredit = True
        If optCCJ1.GetValue Or optCCJ2.GetValue Then AdverseCredit = True
        If optBank1.GetValue Or optBank2.GetValue Then AdverseCredit = True
        If optArrears1.GetValue Or optArrears2.GetValue Then AdverseCredit = True

        If GlobalApp.User.UserSettings().GetCDversion() = CDVERSIONS.Pink Then
            If optCurArrears1.GetValue Or optCurArrears2.GetValue Then AdverseCredit = True
        End If

        If AdverseCredit Then
            Dim Template As String
            ' The empty default means that with no configured template, no prompt is shown.
            Template = GlobalApp.User.GetValue("AdverseTemplate", "")
            ' For example, if CCJ2 is true, ClientMode is false, a template is set and the user
            ' answers Yes, a document is created from that template.
            If Not m_ClientData.ClientMode Then
                If Template <> "" Then

                    If DataAccess.MsgBox("Would you like to complete the Adverse Credit supplementary questionnaire", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.Yes Then
                        GlobalApp.CreateDocFromRef(Template)

                    End If

                End If
            End If
        End If

    End Sub
End Class
