' Shows valuation instruction rows in a grid bound through the binding source bs, and lets callers
' set the table and read or set the current row. Each change of the current row raises
' OnRowSelected. Right-clicking a cell opens a menu whose items fetch either the instruction XML
' or the error message for the selected row. The result appears in an overlay panel that fills the
' control until it is closed.
Imports crmDBA.VExDataSet
Imports System.Xml

Public Class ViewVexValuationInstructionList : Implements IViewList(Of VExValuationInstructionDataTable, VExValuationInstructionRow)
    Event OnRowSelected() Implements IViewList(Of VExValuationInstructionDataTable, VExValuationInstructionRow).OnRowSelected

    Private m_tb As VExValuationInstructionDataTable = Nothing
    Private mAllowDoubleClick As Boolean = False

    Public Property Data() As VExValuationInstructionDataTable Implements IViewList(Of VExValuationInstructionDataTable, VExValuationInstructionRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal value As VExValuationInstructionDataTable)
            bs.DataSource = ds
            If System.ComponentModel.LicenseManager.UsageMode <> System.ComponentModel.LicenseUsageMode.Designtime Then
                If Not value Is Nothing Then
                    ' Records whether this is the first table ever assigned, so the initial sort
                    ' on the first column happens only once.
                    Dim init As Boolean = m_tb Is Nothing

                    m_tb = value
                    bs.DataSource = m_tb

                    If init Then
                        dgv.Sort(dgv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                    End If
                End If
            End If
        End Set
    End Property
    Public Property SelectedRow() As VExValuationInstructionRow Implements IViewList(Of VExValuationInstructionDataTable, VExValuationInstructionRow).SelectedRow
        Get
            ' If there is no current item or it is not a DataRowView, the error is skipped and the
            ' getter returns Nothing.
            On Error Resume Next
            Return CType(bs.Current, System.Data.DataRowView).Row
        End Get
        Set(ByVal value As VExValuationInstructionRow)
            ' Moves to the first row whose CaseReference matches the given row's value.
            If Not value Is Nothing Then bs.Position = bs.Find("CaseReference", value.CaseReference)
        End Set
    End Property

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        RaiseEvent OnRowSelected()
    End Sub

    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        Dim hti As System.Windows.Forms.DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)
        ' Header rows and empty grid space give a RowIndex of -1, so only a press on a data row
        ' allows the next double-click through.
        mAllowDoubleClick = hti.RowIndex >= 0
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        ' Raises the control's own DoubleClick event, so a container can react to a double-click
        ' on a row.
        If mAllowDoubleClick Then MyBase.OnDoubleClick(e)
    End Sub
    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 And e.ColumnIndex >= 0 Then

            ' e.X and e.Y are relative to the clicked cell, so they are added to the cell's
            ' rectangle to open the menu at the pointer.
            Dim r As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            mnuStripList.Show(CType(sender, Control), r.Left + e.X, r.Top + e.Y)
        End If
    End Sub

    Private Sub ViewXMLSentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewXMLSentToolStripMenuItem.Click
        ViewXMLSent()
    End Sub
    Private Sub ViewErrorMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewErrorMessageToolStripMenuItem.Click
        ViewErrorMessage()
    End Sub

    Private Sub ViewXMLSent()
        If Me.SelectedRow Is Nothing Then Return
        Dim valuationInstructionXML As String = New crmDBA.VEx.VExData(GlobalApp.DBsettings, Nothing).GetValuationInstructionXml(SelectedRow.ClientRef, SelectedRow.ID)
        Dim vXMLDoc As New XmlDocument
        vXMLDoc.LoadXml(valuationInstructionXML)
        ' The Version element picks the format used to read the stored XML; only version "1" is
        ' handled, and any other value shows nothing.
        Dim version As String = vXMLDoc.SelectSingleNode("//Version").InnerText
        Select Case version
            Case "1"
                Dim valInstWD As New KeyValuationInstructionWizardData(New crmDBA.VEx.Instruction)
                ' Fills the wizard data from the XML, then serializes only its Instruction, so the
                ' panel shows that object rather than the raw stored text.
                crmDBA.DataAccess.LoadClassFromXML(valuationInstructionXML, valInstWD)
                DisplayData(crmDBA.DataAccess.SaveClass(valInstWD.Instruction), String.Format("XML Submitted {0:dd MMM yyyy HH:mm}", SelectedRow.LastUpdated))
        End Select

    End Sub

    Private Sub ViewErrorMessage()
        If Me.SelectedRow Is Nothing Then Return
        Dim vexClass As crmDBA.VEx.VExData = New crmDBA.VEx.VExData(GlobalApp.DBsettings, Nothing)
        Dim errorMsg As String = vexClass.GetValuationInstructionErrorMessage(SelectedRow.ClientRef, SelectedRow.ID)
        DisplayData(errorMsg, String.Format("Error message {0:dd MMM yyyy HH:mm}", SelectedRow.LastUpdated))

    End Sub

    Private Sub btnCloseData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseData.Click
        HideData()
    End Sub

    Private Sub DisplayData(ByVal Data As String, ByVal Caption As String)
        Me.rtxData.Text = "Loading: please wait"
        pnlDataCaption.Text = Caption
        pnlData.Dock = DockStyle.Fill
        pnlData.BringToFront()
        pnlData.Visible = True
        ' Refresh paints the placeholder text at once, so it stays visible while the real text is
        ' assigned.
        Me.rtxData.Refresh()
        Me.rtxData.Text = Data
    End Sub

    Private Sub HideData()
        Me.pnlData.Visible = False
        ' Clears the text so stale content is not shown the next time the panel opens.
        Me.rtxData.Text = ""
    End Sub
End Class
