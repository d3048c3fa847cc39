' Chooses where paragraph data comes from and drives creation of RWL documents for a sale or for a
' single product. ParagraphsDataSet returns a dataset read from rwl.xml in the config folder when
' the user setting RWLStandard is "True", and otherwise the user's database. GetPararaphSets lists
' the ProductType groupings of that source's "rwl" table. Both create routines look up the
' template named by the RWLTemplate setting and stop with a message if none is found. They then
' fetch the template file through getDoc and open a dialog given its "DocRef.Ext" name, or record
' and log the error if the fetch fails.
Imports crmDBA
Namespace RWL
Public Class Processing
    Public Structure RWLproductData
        Dim ProductID As String
        Dim PararaphSet As String
        Dim ParagraphControl As LetterControl
    End Structure

    Public Shared ReadOnly Property ParagraphsDataSet() As DataSet
        Get
            ' The match is exact and case-sensitive; any other value, including the empty default
            ' when the setting is absent, selects the user's database.
            If GlobalApp.User.GetValue("RWLStandard", "") = "True" Then
                ' Each access builds a fresh DataSet and rereads the file, so callers should hold
                ' the result rather than read the property repeatedly.
                Return GetMasterDataSet()
            Else
                Return GlobalApp.User.db
            End If
        End Get
    End Property

    Public Shared Function GetMasterDataSet() As DataSet
        Dim Returned As New DataSet("Master")
        Dim filePath As String = FileLocations.ConfigFilePath + "rwl.xml"

        ' A missing file shows a message and still returns an empty DataSet named Master, so
        ' Tables("rwl") on it yields Nothing.
        If System.IO.File.Exists(filePath) Then
            Returned.ReadXml(filePath)
        Else
            GlobalFunctions.MsgBox("Unable to load the file [" & filePath & "] this is required to setup paragraphs.", MsgBoxStyle.Information, "The Key", False)
        End If

        Return Returned
    End Function

    Public Shared Function GetPararaphSets() As List(Of String)
        Dim Returned As New List(Of String)

        ' ParagraphsDataSet is evaluated once here, so the XML file is read at most once per call.
        For Each productType As String In DataAccess.GetRowGroup(Processing.ParagraphsDataSet.Tables("rwl"), "ProductType", "", "")
            Returned.Add(productType)
        Next

        Return Returned
    End Function

    Public Shared Sub CreateRWLForSale(ByVal salesInfoUID As String)
        Dim MyAssociateProductsWithRWL As AssociateProductsWithRWL
        Dim Setting As UserData.DocTemplatesRow = GlobalApp.User.db.DocTemplates.FindByDocRef(GlobalApp.User.GetValue("RWLTemplate", ""))

        If Setting Is Nothing Then
            GlobalFunctions.MsgBox("Please select an RWL template in setup", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' The user first picks products for the sale; the template is fetched only after this
        ' dialog returns OK, so cancelling skips the download.
        MyAssociateProductsWithRWL = New AssociateProductsWithRWL(salesInfoUID, GlobalApp.ClientData.SalesInfoRow.Description)
        If MyAssociateProductsWithRWL.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If GlobalApp.User.getDoc(Setting) Then
                ' The file name joins DocRef and Ext with a dot, e.g. DocRef "RWL1" and Ext "dot"
                ' give "RWL1.dot".
                Dim MyCreateRWLForSale As New CreateRWLForSale(Setting.DocRef & "." & Setting.Ext, MyAssociateProductsWithRWL.GetAssociatedProducts)
                MyCreateRWLForSale.ShowDialog()
                MyCreateRWLForSale.Dispose()
            Else
                GlobalApp.AddMIerror(GlobalApp.User.m_lastError, "")
                LogError("Error loading template " & Setting.Description & ", Please check your network connection", False, True)
            End If
        End If
        ' Disposed on every path that reaches here, whether the dialog was confirmed or cancelled.
        MyAssociateProductsWithRWL.Dispose()
    End Sub

    Public Shared Sub CreateRWLForProduct(ByVal ProductID As String)
        Dim Setting As UserData.DocTemplatesRow = GlobalApp.User.db.DocTemplates.FindByDocRef(GlobalApp.User.GetValue("RWLTemplate", ""))
        Dim MyCreateRWLForProduct As CreateRWLForProduct

        If Setting Is Nothing Then
            GlobalFunctions.MsgBox("Please select an RWL template in setup", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' Unlike the sale path, no product association step comes first; the template is fetched
        ' straight away.
        If GlobalApp.User.getDoc(Setting) Then
            MyCreateRWLForProduct = New CreateRWLForProduct(ProductID, Setting.DocRef & "." & Setting.Ext)
            MyCreateRWLForProduct.ShowDialog()
            MyCreateRWLForProduct.Dispose()
            MyCreateRWLForProduct = Nothing
        Else
            GlobalApp.AddMIerror(GlobalApp.User.m_lastError, "")
            LogError("Error loading template " & Setting.Description & ", Please check your network connection", False, True)
        End If
    End Sub
End Class
End Namespace
