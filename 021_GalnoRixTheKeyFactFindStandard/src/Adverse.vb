' Shows and edits the adverse-credit answers (mortgage refusals, CCJs, bankruptcy, arrears) for up
' to two applicants, held in the first Client2 row of the client's dataset. Load first applies
' read-only mode if needed, then copies each non-null column into its option control. Closing
' writes every control back to the same row by column name. On an editable screen, the Close
' button offers a supplementary questionnaire when any answer is set. Load and Closing share the
' row reference taken at load, so Load must run first.
Imports crm
Imports crmDBA
Public Class Adverse
    Inherits System.Windows.Forms.Form
    Private m_ClientData As crmDBA.Client
    ''' <summary>
    ''' Set in Load and reused by Closing; it stays Nothing until the form has loaded.
    ''' </summary>
    Private m_Client2 As crmDBA.ClientDataSet.Client2Row
    ''' <summary>
    ''' When True, the screen is shown read-only even if the client record itself is editable.
    ''' </summary>
    Private _IsScreenReadOnly As Boolean = False
#Region " Windows Form Designer generated code "

    Public Sub New(ByRef ClientData As crmDBA.Client)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        m_ClientData = ClientData
        'Add any initialization after the InitializeComponent() call

    End Sub


    ''' <summary>
    ''' Chains to the first constructor so the client is stored before the flag is set.
    ''' </summary>
    Public Sub New(ByRef ClientData As crmDBA.Client, ByVal IsScreenReadOnly As Boolean)
        Me.New(ClientData)
        _IsScreenReadOnly = IsScreenReadOnly
    End Sub

#End Region
    Private Sub Adverse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ScreenToReadOnly()
        ' Assumes the Client2 table already holds at least one row; indexing row 0 throws
        ' otherwise.
        m_Client2 = CType(m_ClientData.DB.Client2.Rows(0), crmDBA.ClientDataSet.Client2Row)
        ' Null columns are skipped, so their controls keep their designer defaults.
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


        ' The second applicant's panel is usable only for joint clients.
        PanelApp2.Enabled = m_ClientData.isJoint
        Label5.Visible = False
    End Sub

    Private Function ScreenToReadOnly() As Boolean
        If m_ClientData.ClientReadOnly Or _IsScreenReadOnly Then
            ScreenUtils.SetReadOnly(True, Me, btnClose)
        End If

    End Function

    ''' <summary>
    ''' Runs on every close, read-only views included, writing each control's value into the named
    ''' column of the row loaded earlier.
    ''' </summary>
    Private Sub Adverse_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        optRefused1.SaveValue(m_Client2, "Prev_Mortgage_Refused_1")
        optRefused2.SaveValue(m_Client2, "Prev_Mortgage_Refused_2")
        optCCJ1.SaveValue(m_Client2, "Prev_CCJ_1")
        optCCJ2.SaveValue(m_Client2, "Prev_CCJ_2")
        optBank1.SaveValue(m_Client2, "Prev_Bankrupt_1")
        optBank2.SaveValue(m_Client2, "Prev_Bankrupt_2")
        optArrears1.SaveValue(m_Client2, "Prev_Arrears_1")
        optArrears2.SaveValue(m_Client2, "Prev_Arrears_2")
    End Sub

    Private Sub lnkCreditScore_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            System.Diagnostics.Process.Start("http://www.creditstats.example/stats/experian")
        Catch ex As Exception
            DataAccess.LogError("Error loading browser " & ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The questionnaire prompt is offered only on an editable screen; read-only views skip it.
        If m_ClientData.ClientReadOnly = False And Not _IsScreenReadOnly Then
            Dim hasAdverse As Boolean = False
            ' Any one of the eight answers being set makes hasAdverse True.
            If optRefused1.GetValue() Or optRefused2.GetValue Then hasAdverse = True
            If optCCJ1.GetValue Or optCCJ2.GetValue Then hasAdverse = True
            If optBank1.GetValue Or optBank2.GetValue Then hasAdverse = True
            If optArrears1.GetValue Or optArrears2.GetValue Then hasAdverse = True
            If hasAdverse Then
                Dim sRef As String
                ' The document reference to open comes from the user's AdverseTemplate setting.
                sRef = GlobalApp.User.GetValue("AdverseTemplate", "")

                ' Asked only outside client mode and only when that setting gave a template
                ' reference.
                If m_ClientData.ClientMode = False AndAlso sRef <> "" Then
                    If DataAccess.MsgBox("Would you like to complete the Adverse Credit supplementary questionnaire", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.Yes Then
                        GlobalApp.CreateDocFromRef(sRef)
                    End If
                End If
            End If
        End If
    End Sub
End Class
