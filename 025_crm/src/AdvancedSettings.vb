' A settings form that asks for a password on load and only then fills its controls from values
' stored per user, each read with a default for when nothing is stored. OK writes every control
' back as a string and then calls GlobalApp.SaveSystemData; Close leaves without saving. Changing
' the combo box or the path text box rebuilds two labels showing the folder that will be used and
' whether it exists. Other buttons open modal dialogs for an XML configuration file and for
' appearance.
Imports System.Text

Public Class AdvancedSettings


    ''' <summary>
    ''' These text pieces are put together by getTrigoldPathDisplayText to build the texts of Label3
    ''' and Label4.
    ''' </summary>
    Private Const TrigoldFilePathDescriptionTEXT As String = "Folder name for the Quotes xml file if not "
    Private Const path_will_be_TEXT As String = "path will be "


    Private Const is_a_valid_directory_TEXT As String = " is a valid directory is "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub LoadData()
        ComboBoxfactFind.Items.Add("GalnoRix.TheKey.FactFind.Standard.dll")
        ComboBoxfactFind.Items.Add("crmFactFind.dll")
        Dim factFindName As String = GlobalApp.User.GetValue("FactFindDllName", "crmFactFind.dll")
        ' FindStringExact returns -1 when the stored name is not in the list. Items.Add returns
        ' the new item's index, so a stored "custom.dll" is added as a third item and selected at
        ' index 2.
        Dim index As Integer = ComboBoxfactFind.FindStringExact(factFindName)
        If index <> -1 Then
            ComboBoxfactFind.SelectedIndex = index
        Else
            ComboBoxfactFind.SelectedIndex = ComboBoxfactFind.Items.Add(factFindName)
        End If

        ComboBoxTG.Items.Add("thekey")
        ComboBoxTG.Items.Add("mtgkeeper")
        ComboBoxTG.Items.Add("PinkHL")
        ComboBoxTG.Items.Add("sesame_office")
        ' The empty entry lets no name be chosen; the path is then the data path followed by a
        ' backslash alone.
        ComboBoxTG.Items.Add("")

        TxtLargeFileWarning.Text = GlobalApp.User.GetValue("FileSizeWarning", "1024000")
        TxtMaxDocBytes.Text = GlobalApp.User.GetValue("MaxFileImportSize", "1600000")
        ' The stored strings go through CBool, which reads the "True"/"False" text that SaveData
        ' writes with CStr.
        ChckBlockaddTif.Checked = CBool(GlobalApp.User.GetValue("BlockTIFfiles", "True"))
        ChckProductLocking.Checked = CBool(GlobalApp.User.GetValue("LockProductRecords", "False"))
        GridStyles.SetGridStyle(Me.DGsetupvalues, New DataGridTableStyle)
        DGsetupvalues.DataBindings.Clear()
        ' The grid is bound straight to the "SetupValues" table, so edits change that table
        ' directly, not through SaveData.
        DGsetupvalues.SetDataBinding(GlobalApp.User.db, "SetupValues")

        Main.setCheckbox(chkAssignIntroducerNewProd, "AssignIntroducerNewProd", True)

        Main.setCheckbox(chkMultiFactFind, "MultiFactFind", True)

        Main.setCheckbox(LockProviderCheckBox, "RestrictProviderProductDetails", False)
        Main.setCheckbox(OriginalRWLCheckBox, "DiasableRWLForSale", False)
        ReconcileGrossAmountCheckBox.Checked = GlobalApp.User.UserSettings().ReconcileGrossAmount
        Dim isChanged As Boolean = False
        TextBoxFilepath.Text = GlobalApp.User.GetValue("TrigoldIntegrationFilePath", "")
        ' FindString matches by prefix, not exactly, and returns -1 when nothing matches, which
        ' leaves nothing selected.
        ComboBoxTG.SelectedIndex = ComboBoxTG.FindString(GlobalApp.User.GetValue("TrigoldIntegration", "thekey"))
        getTrigoldPathDisplayText()
    End Sub

    ''' <summary>
    ''' Each boolean is saved with CStr so that LoadData's CBool can read it back. SaveSystemData
    ''' runs last, after every value has been set.
    ''' </summary>
    Private Sub SaveData()


        GlobalApp.User.SetValue("MaxFileImportSize", TxtMaxDocBytes.Text)
        GlobalApp.User.SetValue("FileSizeWarning", TxtLargeFileWarning.Text)
        GlobalApp.User.SetValue("BlockTIFfiles", CStr(ChckBlockaddTif.Checked))
        GlobalApp.User.SetValue("LockProductRecords", CStr(ChckProductLocking.Checked))

        GlobalApp.User.SetValue("AssignIntroducerNewProd", CStr(chkAssignIntroducerNewProd.Checked))
        GlobalApp.User.SetValue("TrigoldIntegrationFilePath", TextBoxFilepath.Text)
        GlobalApp.User.SetValue("TrigoldIntegration", ComboBoxTG.Text.ToString)

        GlobalApp.User.SetValue("MultiFactFind", CStr(chkMultiFactFind.Checked))
        GlobalApp.User.SetValue("RestrictProviderProductDetails", CStr(LockProviderCheckBox.Checked))
        GlobalApp.User.SetValue("DiasableRWLForSale", CStr(OriginalRWLCheckBox.Checked))
        GlobalApp.User.SetValue("FactFindDllName", ComboBoxfactFind.Text)
        GlobalApp.User.UserSettings().ReconcileGrossAmount = ReconcileGrossAmountCheckBox.Checked
        GlobalApp.SaveSystemData()
    End Sub

    ''' <summary>
    ''' Label3 always shows the folder built from the combo. Label4 shows the folder actually used:
    ''' a non-empty path text box takes the place of the combo text. With data path "C:\D", combo
    ''' "abc" and an empty text box, the path is "C:\D\abc" and Label4 reports whether that folder
    ''' exists.
    ''' </summary>
    Private Sub getTrigoldPathDisplayText()

        Dim strBTemp As New StringBuilder
        strBTemp.Append(TrigoldFilePathDescriptionTEXT).Append(" ")
        strBTemp.Append(GlobalApp.Links.TRIGOLD_datapath & "\").Append(ComboBoxTG.Text)
        Label3.Text = strBTemp.ToString()

        Dim isValidDirectoryBoolean As Boolean = IO.Directory.Exists(GlobalApp.Links.TRIGOLD_datapath & "\" & IIf(TextBoxFilepath.Text.Equals(""), ComboBoxTG.Text, TextBoxFilepath.Text))
        strBTemp = New StringBuilder
        strBTemp.Append(path_will_be_TEXT).Append(GlobalApp.Links.TRIGOLD_datapath & "\")
        If TextBoxFilepath.Text.Equals("") Then
            strBTemp.Append(ComboBoxTG.Text)
        Else
            strBTemp.Append(TextBoxFilepath.Text)
        End If
        strBTemp.Append(is_a_valid_directory_TEXT).Append(isValidDirectoryBoolean.ToString)
        Label4.Text = strBTemp.ToString()
    End Sub

    Private Sub AdvancedSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the password dialog does not return OK, the form closes without loading anything.
        Using passwordDialog As New Password()
            If passwordDialog.ShowDialog() = DialogResult.OK Then
                LoadData()
            Else
                Close()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Values are saved before the form closes.
    ''' </summary>
    Private Sub Bok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bok.Click
        SaveData()
        Me.Close()
    End Sub

    Private Sub Bclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bclose.Click
        Close()
    End Sub


    Private Sub ComboBoxTG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTG.SelectedIndexChanged
        getTrigoldPathDisplayText()
    End Sub
    Private Sub TextBoxFilepath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFilepath.TextChanged
        getTrigoldPathDisplayText()
    End Sub
    Private Sub ButtonInsuranceConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsuranceConfig.Click
        ' The editor gets the Integrations type and the full path of InsuranceConfig.xml in the
        ' application's folder.
        Using xmlEditor1 As New XMLEditor(GetType(GalnoRix.IntergrationSDK.Integrations), My.Application.Info.DirectoryPath & "\" & "InsuranceConfig.xml")
            xmlEditor1.ShowDialog()
        End Using
    End Sub

    Private Sub ButtonSystemColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSystemColours.Click
        Using appearanceSetup As New crm.Appearance
            appearanceSetup.ShowDialog()
        End Using
    End Sub

    Private Sub TabSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabSetup.Click

    End Sub
End Class
