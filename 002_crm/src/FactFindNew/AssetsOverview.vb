' Shows and stores the fact-find assets section for one client. LoadData reads string values from
' a crmDBA.Client by key into a new AssetData. That object holds three ApplicantAssets groups
' (applicant 1, applicant 2 and joint) plus advice and review fields, and LoadData also puts the
' stored total into the text box. The button opens the Assets dialog to edit the figures and, on
' OK, replaces AssetData and refreshes the total. SaveData writes everything back under the same
' keys, so LoadData must run first to supply the client object.
Namespace FactFindNew
Public Class AssetsOverview
   Inherits System.Windows.Forms.UserControl

   ''' <summary>
   ''' Client record that LoadData receives and SaveData writes to; it is Nothing until LoadData
   ''' runs, and both SaveData and the button rely on it.
   ''' </summary>
   Dim _objClientData As crmDBA.Client
   ''' <summary>
   ''' Working copy of the asset figures; LoadData rebuilds it and a dialog closed with OK replaces
   ''' it whole.
   ''' </summary>
   Dim _objAssetData As AssetData

   Public Sub New()

      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
   End Sub

   Private Property ClientData() As crmDBA.Client
      Get
         Return _objClientData
      End Get
      Set(ByVal Value As crmDBA.Client)
         _objClientData = Value
      End Set
   End Property

   Public Property AssetData() As AssetData
      Get
         Return _objAssetData
      End Get
      Set(ByVal Value As AssetData)
         _objAssetData = Value
      End Set
   End Property

   ''' <summary>
   ''' Completeness depends only on whether the total box holds any text, so a lone space still
   ''' counts as complete.
   ''' </summary>
   Public ReadOnly Property IsComplete() As Boolean
      Get

         If Me.txtCurrentTotalAssets.Text = String.Empty Then
            Return False
         Else
            Return True
         End If

      End Get
   End Property

   ''' <summary>
   ''' Each ApplicantAssets takes seven values in a fixed order: main residence, other properties,
   ''' cash deposits, PEP/ISA, company pensions, personal pensions and other investments. A new
   ''' field must be added to all three constructor calls and to SaveData under the same key.
   ''' </summary>
   Public Sub LoadData(ByVal pobjClientData As crmDBA.Client)

      ' local object creation
      ClientData = pobjClientData

      Me.AssetData = New AssetData()

      Me.AssetData.Applicant1Assets = New ApplicantAssets(ToNullableDouble(ClientData.GetDataValue("Assets_MainResidence_1")), ToNullableDouble(ClientData.GetDataValue("Assets_OtherProperties_1")), ToNullableDouble(ClientData.GetDataValue("Assets_CashDeposits_1")), ToNullableDouble(ClientData.GetDataValue("Assets_PepIsa_1")), ToNullableDouble(ClientData.GetDataValue("Assets_CompanyPensionSchemes_1")), ToNullableDouble(ClientData.GetDataValue("Assets_PersonalPensions_1")), ToNullableDouble(ClientData.GetDataValue("Assets_OtherInvestmentss_1")))

      Me.AssetData.Applicant2Assets = New ApplicantAssets(ToNullableDouble(ClientData.GetDataValue("Assets_MainResidence_2")), ToNullableDouble(ClientData.GetDataValue("Assets_OtherProperties_2")), ToNullableDouble(ClientData.GetDataValue("Assets_CashDeposits_2")), ToNullableDouble(ClientData.GetDataValue("Assets_PepIsa_2")), ToNullableDouble(ClientData.GetDataValue("Assets_CompanyPensionSchemes_2")), ToNullableDouble(ClientData.GetDataValue("Assets_PersonalPensions_2")), ToNullableDouble(ClientData.GetDataValue("Assets_OtherInvestmentss_2")))

      Me.AssetData.ApplicantJointAssets = New ApplicantAssets(ToNullableDouble(ClientData.GetDataValue("Assets_MainResidence_Joint")), ToNullableDouble(ClientData.GetDataValue("Assets_OtherProperties_Joint")), ToNullableDouble(ClientData.GetDataValue("Assets_CashDeposits_Joint")), ToNullableDouble(ClientData.GetDataValue("Assets_PepIsa_Joint")), ToNullableDouble(ClientData.GetDataValue("Assets_CompanyPensionSchemes_Joint")), ToNullableDouble(ClientData.GetDataValue("Assets_PersonalPensions_Joint")), ToNullableDouble(ClientData.GetDataValue("Assets_OtherInvestmentss_Joint")))


      ' An empty stored string leaves Advised at its default and sets AdvisedSet to False, which
      ' keeps "never answered" apart from an explicit False.
      If ClientData.GetDataValue("Assets_Advised") <> "" Then
         Me.AssetData.Advised = ClientData.GetBooleanDataValue("Assets_Advised")
         Me.AssetData.AdvisedSet = True
      Else
         Me.AssetData.AdvisedSet = False
      End If

      ' Uses the same empty-string test as Advised, and the date string is assigned as stored,
      ' without parsing here.
      If ClientData.GetDataValue("Assets_ReviewDate") <> "" Then
         Me.AssetData.ReviewDate = ClientData.GetDataValue("Assets_ReviewDate")
         Me.AssetData.ReviewDateSet = True
      Else
         Me.AssetData.ReviewDateSet = False
      End If

      Me.AssetData.ReviewNotes = ClientData.GetDataValue("Assets_ReviewNotes")
      ' The total is shown as the stored text, not recomputed from the loaded figures.
      Me.txtCurrentTotalAssets.Text = ClientData.GetDataValue("Assets_CurrentTotal")


   End Sub

   ''' <summary>
   ''' Returns Nothing when parsing fails, because the function ends without a Return and so yields
   ''' the default Nullable(Of Double). For example "abc" or "" gives Nothing, while "1500" gives
   ''' 1500. Parsing follows the current culture.
   ''' </summary>
   Private Function ToNullableDouble(ByVal strValue As String) As Nullable(Of Double)
       Dim dblVal As Double
       If Double.TryParse(strValue, dblVal) = True Then
           Return dblVal
       End If
   End Function

   ''' <summary>
   ''' Writes back under exactly the keys LoadData reads, so the values round-trip. AssetData and
   ''' its three groups must already be set, by LoadData or the dialog, or the member access throws
   ''' a NullReferenceException.
   ''' </summary>
   Public Sub SaveData()

      ClientData.SetDataValue("Assets_MainResidence_1", Me.AssetData.Applicant1Assets.MainResidence.ToString)
      ClientData.SetDataValue("Assets_OtherProperties_1", Me.AssetData.Applicant1Assets.OtherProperties.ToString)
      ClientData.SetDataValue("Assets_CashDeposits_1", Me.AssetData.Applicant1Assets.CashDeposits.ToString)
      ClientData.SetDataValue("Assets_PepIsa_1", Me.AssetData.Applicant1Assets.PepIsa.ToString)
      ClientData.SetDataValue("Assets_CompanyPensionSchemes_1", Me.AssetData.Applicant1Assets.CompanyPensionSchemes.ToString)
      ClientData.SetDataValue("Assets_PersonalPensions_1", Me.AssetData.Applicant1Assets.PersonalPensions.ToString)
      ClientData.SetDataValue("Assets_OtherInvestmentss_1", Me.AssetData.Applicant1Assets.OtherInvestments.ToString)

      ClientData.SetDataValue("Assets_MainResidence_2", Me.AssetData.Applicant2Assets.MainResidence.ToString)
      ClientData.SetDataValue("Assets_OtherProperties_2", Me.AssetData.Applicant2Assets.OtherProperties.ToString)
      ClientData.SetDataValue("Assets_CashDeposits_2", Me.AssetData.Applicant2Assets.CashDeposits.ToString)
      ClientData.SetDataValue("Assets_PepIsa_2", Me.AssetData.Applicant2Assets.PepIsa.ToString)
      ClientData.SetDataValue("Assets_CompanyPensionSchemes_2", Me.AssetData.Applicant2Assets.CompanyPensionSchemes.ToString)
      ClientData.SetDataValue("Assets_PersonalPensions_2", Me.AssetData.Applicant2Assets.PersonalPensions.ToString)
      ClientData.SetDataValue("Assets_OtherInvestmentss_2", Me.AssetData.Applicant2Assets.OtherInvestments.ToString)

      ClientData.SetDataValue("Assets_MainResidence_Joint", Me.AssetData.ApplicantJointAssets.MainResidence.ToString)
      ClientData.SetDataValue("Assets_OtherProperties_Joint", Me.AssetData.ApplicantJointAssets.OtherProperties.ToString)
      ClientData.SetDataValue("Assets_CashDeposits_Joint", Me.AssetData.ApplicantJointAssets.CashDeposits.ToString)
      ClientData.SetDataValue("Assets_PepIsa_Joint", Me.AssetData.ApplicantJointAssets.PepIsa.ToString)
      ClientData.SetDataValue("Assets_CompanyPensionSchemes_Joint", Me.AssetData.ApplicantJointAssets.CompanyPensionSchemes.ToString)
      ClientData.SetDataValue("Assets_PersonalPensions_Joint", Me.AssetData.ApplicantJointAssets.PersonalPensions.ToString)
      ClientData.SetDataValue("Assets_OtherInvestmentss_Joint", Me.AssetData.ApplicantJointAssets.OtherInvestments.ToString)

      ClientData.SetDataValue("Assets_Advised", Me.AssetData.Advised.ToString)

      ' The review date key is overwritten only when a date is present, so any date already stored
      ' is otherwise kept.
      If Not IsNothing(Me.AssetData.ReviewDate) Then
         ClientData.SetDataValue("Assets_ReviewDate", Me.AssetData.ReviewDate.ToString)
      End If

      ClientData.SetDataValue("Assets_ReviewNotes", Me.AssetData.ReviewNotes)

      ' Saves the text box contents as they are, whether typed by the user or set after the
      ' dialog.
      ClientData.SetDataValue("Assets_CurrentTotal", Me.txtCurrentTotalAssets.Text)



   End Sub


   ''' <summary>
   ''' The dialog receives this control and the client record. Only an OK result copies its
   ''' AssetData back, so Cancel leaves the earlier figures and total untouched.
   ''' </summary>
   Private Sub btnAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssets.Click

      Dim objAssets As Assets

      objAssets = New Assets(Me, _objClientData)
      If objAssets.ShowDialog() = Windows.Forms.DialogResult.OK Then
         'Set the current amounts
         Me.AssetData = objAssets.AssetData()
         If Me.AssetData.TotalAssets IsNot Nothing Then
            ' The "#.00" format keeps two decimals but drops a leading zero, so 1234.5 shows as
            ' "1234.50" and 0.5 as ".50".
            Me.txtCurrentTotalAssets.Text = Me.AssetData.TotalAssets.Value.ToString("#.00")
         Else
            Me.txtCurrentTotalAssets.Text = String.Empty
         End If
      End If
      ' Dispose runs after either result, because a form shown with ShowDialog is not disposed
      ' when it closes.
      objAssets.Dispose()

   End Sub

End Class
End Namespace
