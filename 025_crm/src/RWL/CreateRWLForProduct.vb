' Lets the user pick a paragraph set and preview a document built from it for one product. The
' two-argument constructor stores the product id and template file name, and it loads the client
' print data for that product. Selecting a paragraph set rebuilds the SelectParagraphs1 control
' for that set and product. Preview passes the template and a display name to CreateDocument.
' Closing the form deletes the template file from the temp folder.
Namespace RWL
Public Class CreateRWLForProduct

    Private _ClientDataSetForPrint As DataSet
    Private _ProductID As String
    Private _TemplateFilename As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Loads the print data set here, so it is available before the form is shown and Preview can
    ''' query it.
    ''' </summary>
    Public Sub New(ByVal productId As String, ByVal templateFileName As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        _ProductID = productId
        _ClientDataSetForPrint = GlobalApp.ClientData.getDataSetForPrint(_ProductID, GlobalApp.User)
        _TemplateFilename = templateFileName
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboPType.Items.AddRange(Processing.GetPararaphSets().ToArray)
        ' With the parameterless constructor, ProductID is Nothing, which VB treats as equal to
        ' "", so preview is hidden.
        If ProductID = "" Then
            btnPreview.Visible = False
        End If
    End Sub

    Private Sub cboPType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPType.SelectedIndexChanged
        If cboPType.Text <> String.Empty Then
            btnPreview.Enabled = True
        End If
        ' Rebuilds the paragraph list even when the selection text is empty, passing the current
        ' product id and 0.
        Me.SelectParagraphs1.BuildScreen(cboPType.Text, Me.ProductID, 0)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim dr() As DataRow
        ' Looks up the product row by Id, using dbS to format the id for the Select filter
        ' expression.
        dr = ClientDataSetForPrint.Tables("Product").Select("Id = " & crmDBA.DataAccess.dbS(ProductID))

        Dim strProviderName As String = Nothing
        If dr.Length > 0 AndAlso dr(0)("Provider") IsNot DBNull.Value Then
            strProviderName = DirectCast(dr(0)("Provider"), String)
        End If

        Dim strCombinedName As String = Nothing

        ' Selecting "Type A" for a product whose provider is "P1" gives "Type A, P1". Without a
        ' provider row or value, it gives just "Type A".
        If strProviderName IsNot Nothing AndAlso strProviderName.Length > 0 Then
            strCombinedName = cboPType.Text & ", " & strProviderName
        Else
            strCombinedName = cboPType.Text
        End If

        Me.SelectParagraphs1.CreateDocument(TemplateFilename, strCombinedName)

    End Sub

    Private Sub RWL_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Deletes the template file on close, but only when a template name was supplied.
        If TemplateFilename <> "" Then
            Kill(GlobalApp.DBsettings.TempFilePath & "\" & TemplateFilename)
        End If
    End Sub

    Private ReadOnly Property ClientDataSetForPrint() As DataSet
        Get
            Return _ClientDataSetForPrint
        End Get
    End Property

    Private ReadOnly Property ProductID() As String
        Get
            Return _ProductID
        End Get
    End Property

    Private ReadOnly Property TemplateFilename() As String
        Get
            Return _TemplateFilename
        End Get
    End Property
End Class
End Namespace
