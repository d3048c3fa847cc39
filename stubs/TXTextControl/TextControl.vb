' Stand-in for the outside TX Text Control library (not served by any registry): the document
' editor of the program's document window, built on a WinForms RichTextBox. It keeps the text
' and the character formatting while editing; files are read and written as their text, in
' paragraphs (Word XML, Word 2007 .docx, HTML and PDF).
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace TXTextControl

    Public Enum StreamType
        WordprocessingML
        OpenXMLFormat
        AdobePDF
        HTMLFormat
    End Enum

    Public Enum FindOptions
        WholeWordOnly
    End Enum

    Public Enum ViewMode
        Draft
    End Enum

    Public Enum ListType
        Bullet
    End Enum

    Public Enum CssSaveMode
        UseCssStyles
    End Enum

    Public Enum DocumentAccessPermissions
        PermitAllDocumentPrivileges
    End Enum

    Public Enum AppendSettings
        RemoveSectionBreaks
    End Enum

    ''' <summary>
    ''' Page margins in hundredths of an inch.
    ''' </summary>
    Public Class PageMargins
        Public Property Left As Integer = 79
        Public Property Right As Integer = 79
        Public Property Top As Integer = 79
        Public Property Bottom As Integer = 79
    End Class

    ''' <summary>
    ''' Page size in hundredths of an inch (A4 unless a document says otherwise).
    ''' </summary>
    Public Class PageSize
        Public Property Width As Integer = 827
        Public Property Height As Integer = 1169
    End Class

    ''' <summary>
    ''' Filled by Load: the file read and its page layout.
    ''' </summary>
    Public Class LoadSettings
        Public Property LoadedFile As String = ""
        Public Property PageMargins As New PageMargins
        Public Property PageSize As New PageSize
    End Class

    Public Class SaveSettings
        Public Property CssSaveMode As CssSaveMode
        Public Property DocumentAccessPermissions As DocumentAccessPermissions
        ''' <summary>
        ''' Folder for the images of an HTML save; the text formats here write no images.
        ''' </summary>
        Public Property ImageSavePath As String
    End Class

    ''' <summary>
    ''' The caret position as a character index.
    ''' </summary>
    Public Class InputPosition
        Private ReadOnly m_TextPosition As Integer

        Public Sub New(ByVal textPosition As Integer)
            m_TextPosition = textPosition
        End Sub

        Public ReadOnly Property TextPosition() As Integer
            Get
                Return m_TextPosition
            End Get
        End Property
    End Class

    Public Class ListFormat
        Private ReadOnly m_Owner As TextControl

        Friend Sub New(ByVal owner As TextControl)
            m_Owner = owner
        End Sub

        Public Property Type() As ListType
            Get
                ' The getter always gives Bullet, whatever the selected paragraphs hold; the
                ' library reports the list type actually in force.
                Return ListType.Bullet
            End Get
            Set(ByVal value As ListType)
                m_Owner.SelectionBullet = (value = ListType.Bullet)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The selected text of a TextControl and its formatting.
    ''' </summary>
    Public Class Selection
        Private ReadOnly m_Owner As TextControl

        Friend Sub New(ByVal owner As TextControl)
            m_Owner = owner
        End Sub

        Public Property Text() As String
            Get
                Return m_Owner.SelectedText
            End Get
            Set(ByVal value As String)
                m_Owner.SelectedText = value
            End Set
        End Property

        Public Property Start() As Integer
            Get
                Return m_Owner.SelectionStart
            End Get
            Set(ByVal value As Integer)
                m_Owner.SelectionStart = Math.Max(0, Math.Min(value, m_Owner.TextLength))
            End Set
        End Property

        Public Property Length() As Integer
            Get
                Return m_Owner.SelectionLength
            End Get
            Set(ByVal value As Integer)
                m_Owner.SelectionLength = Math.Max(0, value)
            End Set
        End Property

        Private ReadOnly Property CurrentFont() As Font
            Get
                If m_Owner.SelectionFont Is Nothing Then Return m_Owner.Font
                Return m_Owner.SelectionFont
            End Get
        End Property

        Public Property FontName() As String
            Get
                Return CurrentFont.Name
            End Get
            Set(ByVal value As String)
                m_Owner.SelectionFont = New Font(value, CurrentFont.Size, CurrentFont.Style)
            End Set
        End Property

        Public Property FontSize() As Integer
            Get
                Return CInt(CurrentFont.SizeInPoints)
            End Get
            Set(ByVal value As Integer)
                m_Owner.SelectionFont = New Font(CurrentFont.FontFamily, value, CurrentFont.Style)
            End Set
        End Property

        Public Property Bold() As Boolean
            Get
                Return CurrentFont.Bold
            End Get
            Set(ByVal value As Boolean)
                Dim style As FontStyle = CurrentFont.Style
                style = If(value, style Or FontStyle.Bold, style And Not FontStyle.Bold)
                m_Owner.SelectionFont = New Font(CurrentFont, style)
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return m_Owner.SelectionColor
            End Get
            Set(ByVal value As Color)
                m_Owner.SelectionColor = value
            End Set
        End Property

        Public Property TextBackColor() As Color
            Get
                Return m_Owner.SelectionBackColor
            End Get
            Set(ByVal value As Color)
                m_Owner.SelectionBackColor = value
            End Set
        End Property

        Public ReadOnly Property ListFormat() As ListFormat
            Get
                Return New ListFormat(m_Owner)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A piece of text that reacts to clicks (the document's check boxes). Its place is kept by
    ''' the control it was added to.
    ''' </summary>
    Public Class TextField
        Private m_Text As String
        Friend Owner As TextControl
        Friend Start As Integer

        Public Sub New(ByVal text As String)
            m_Text = text
        End Sub

        Public Property Name As String

        Public Property Text() As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                If Not Owner Is Nothing AndAlso Owner.Locate(Me) Then
                    Dim caret As Integer = Owner.SelectionStart
                    Owner.Select(Start, m_Text.Length)
                    Owner.SelectedText = value
                    Owner.SelectionStart = caret
                End If
                m_Text = value
            End Set
        End Property
    End Class

    Public Class TextFieldCollection
        Inherits System.Collections.ObjectModel.Collection(Of TextField)

        Private ReadOnly m_Owner As TextControl

        Friend Sub New(ByVal owner As TextControl)
            m_Owner = owner
        End Sub

        ''' <summary>
        ''' Puts the field's text in place of the selection and keeps track of it.
        ''' </summary>
        Public Shadows Sub Add(ByVal field As TextField)
            field.Owner = m_Owner
            field.Start = m_Owner.SelectionStart
            m_Owner.SelectedText = field.Text
            m_Owner.SelectionStart = field.Start + field.Text.Length
            MyBase.Add(field)
        End Sub
    End Class

    Public Class TextFieldEventArgs
        Inherits EventArgs

        Private ReadOnly m_TextField As TextField

        Public Sub New(ByVal field As TextField)
            m_TextField = field
        End Sub

        Public ReadOnly Property TextField() As TextField
            Get
                Return m_TextField
            End Get
        End Property
    End Class

    Public Delegate Sub TextFieldEventHandler(ByVal sender As Object, ByVal e As TextFieldEventArgs)

    ''' <summary>
    ''' The document editor.
    ''' </summary>
    Public Class TextControl
        Inherits RichTextBox

        Private ReadOnly m_TextFields As TextFieldCollection
        Private m_ButtonBar As ButtonBar
        Private m_RulerBar As RulerBar
        Private m_PrintLine As Integer

        Public Event TextFieldClicked As TextFieldEventHandler

        Public Sub New()
            MyBase.New()
            m_TextFields = New TextFieldCollection(Me)
            HideSelection = False
        End Sub

        Public Property PageMargins As New PageMargins
        Public Property PageSize As New PageSize
        ''' <summary>
        ''' The view mode is only stored here and nothing in this control reads it, unlike the
        ''' library, where setting it changes how the document is shown.
        ''' </summary>
        Public Property ViewMode As ViewMode

        Public ReadOnly Property Selection() As Selection
            Get
                Return New Selection(Me)
            End Get
        End Property

        Public ReadOnly Property TextFields() As TextFieldCollection
            Get
                Return m_TextFields
            End Get
        End Property

        Public Property InputPosition() As InputPosition
            Get
                Return New InputPosition(SelectionStart)
            End Get
            Set(ByVal value As InputPosition)
                SelectionStart = Math.Max(0, Math.Min(value.TextPosition, TextLength))
                SelectionLength = 0
            End Set
        End Property

        ''' <summary>
        ''' The formatting bar working on this control; Nothing detaches it.
        ''' </summary>
        Public Property ButtonBar() As ButtonBar
            Get
                Return m_ButtonBar
            End Get
            Set(ByVal value As ButtonBar)
                If Not m_ButtonBar Is Nothing Then m_ButtonBar.TextControl = Nothing
                m_ButtonBar = value
                If Not value Is Nothing Then value.TextControl = Me
            End Set
        End Property

        Public Property RulerBar() As RulerBar
            Get
                Return m_RulerBar
            End Get
            Set(ByVal value As RulerBar)
                If Not m_RulerBar Is Nothing Then m_RulerBar.TextControl = Nothing
                m_RulerBar = value
                If Not value Is Nothing Then value.TextControl = Me
            End Set
        End Property

#Region "Find"

        ''' <summary>
        ''' Finds text (case aside) from the top and selects it; -1 when it is not there.
        ''' </summary>
        Public Overloads Function Find(ByVal text As String) As Integer
            Return FindText(text, 0, False)
        End Function

        Public Overloads Function Find(ByVal text As String, ByVal start As Integer) As Integer
            Return FindText(text, start, False)
        End Function

        Public Overloads Function Find(ByVal text As String, ByVal start As Integer, ByVal options As FindOptions) As Integer
            Return FindText(text, start, options = FindOptions.WholeWordOnly)
        End Function

        ''' <summary>
        ''' The search is done here, as Mono's RichTextBox.Find does not select what it finds. A
        ''' whole word has no letter or digit joined to its own first or last letter or digit.
        ''' </summary>
        Private Function FindText(ByVal text As String, ByVal start As Integer, ByVal wholeWord As Boolean) As Integer
            If start < 0 OrElse start > TextLength OrElse String.IsNullOrEmpty(text) Then Return -1
            Dim content As String = Me.Text
            Dim index As Integer = content.IndexOf(text, start, StringComparison.OrdinalIgnoreCase)
            While index >= 0 AndAlso wholeWord AndAlso _
                ((index > 0 AndAlso Char.IsLetterOrDigit(content(index - 1)) AndAlso Char.IsLetterOrDigit(text(0))) OrElse _
                 (index + text.Length < content.Length AndAlso Char.IsLetterOrDigit(content(index + text.Length)) AndAlso Char.IsLetterOrDigit(text(text.Length - 1))))
                index = content.IndexOf(text, index + 1, StringComparison.OrdinalIgnoreCase)
            End While
            If index >= 0 Then [Select](index, text.Length)
            Return index
        End Function

#End Region

#Region "Text fields"

        ''' <summary>
        ''' Checks that the field's text is still where it was put, else looks for it nearby
        ''' (text typed before it moves it); False when it is gone.
        ''' </summary>
        Friend Function Locate(ByVal field As TextField) As Boolean
            Dim text As String = Me.Text
            If field.Start + field.Text.Length <= text.Length AndAlso String.CompareOrdinal(text, field.Start, field.Text, 0, field.Text.Length) = 0 Then Return True
            Dim best As Integer = -1
            Dim index As Integer = text.IndexOf(field.Text, StringComparison.Ordinal)
            While index >= 0
                If best < 0 OrElse Math.Abs(index - field.Start) < Math.Abs(best - field.Start) Then best = index
                index = text.IndexOf(field.Text, index + 1, StringComparison.Ordinal)
            End While
            If best < 0 Then Return False
            field.Start = best
            Return True
        End Function

        Protected Overrides Sub OnMouseUp(ByVal mevent As MouseEventArgs)
            MyBase.OnMouseUp(mevent)
            Dim position As Integer = GetCharIndexFromPosition(mevent.Location)
            For Each field As TextField In m_TextFields
                If Locate(field) AndAlso position >= field.Start AndAlso position < field.Start + Math.Max(1, field.Text.Length) Then
                    RaiseEvent TextFieldClicked(Me, New TextFieldEventArgs(field))
                    Exit For
                End If
            Next
        End Sub

#End Region

#Region "Dialogs"

        Public Sub FontDialog()
            Using dlg As New System.Windows.Forms.FontDialog
                dlg.ShowColor = True
                dlg.Font = If(SelectionFont, Font)
                dlg.Color = SelectionColor
                If dlg.ShowDialog(Me) = DialogResult.OK Then
                    SelectionFont = dlg.Font
                    SelectionColor = dlg.Color
                End If
            End Using
        End Sub

        ''' <summary>
        ''' Alignment and left indent of the selected paragraphs.
        ''' </summary>
        Public Sub ParagraphFormatDialog()
            ' This dialog offers only alignment and left indent; the library's paragraph dialog
            ' covers more settings, such as line spacing.
            Using frm As New Form, alignment As New ComboBox, indent As New NumericUpDown, ok As New Button, cancel As New Button
                frm.Text = "Paragraph"
                frm.FormBorderStyle = FormBorderStyle.FixedDialog
                frm.ClientSize = New Size(260, 110)
                alignment.DropDownStyle = ComboBoxStyle.DropDownList
                alignment.Items.AddRange(New Object() {HorizontalAlignment.Left, HorizontalAlignment.Center, HorizontalAlignment.Right})
                alignment.SelectedItem = SelectionAlignment
                alignment.SetBounds(10, 10, 240, 24)
                indent.Maximum = 500
                indent.Value = Math.Max(0, Math.Min(500, SelectionIndent))
                indent.SetBounds(10, 40, 240, 24)
                ok.Text = "OK"
                ok.DialogResult = DialogResult.OK
                ok.SetBounds(90, 75, 75, 25)
                cancel.Text = "Cancel"
                cancel.DialogResult = DialogResult.Cancel
                cancel.SetBounds(175, 75, 75, 25)
                frm.Controls.AddRange(New Control() {alignment, indent, ok, cancel})
                frm.AcceptButton = ok
                frm.CancelButton = cancel
                If frm.ShowDialog(Me) = DialogResult.OK Then
                    SelectionAlignment = CType(alignment.SelectedItem, HorizontalAlignment)
                    SelectionIndent = CInt(indent.Value)
                End If
            End Using
        End Sub

        ''' <summary>
        ''' Turns the bullets of the selected paragraphs on or off.
        ''' </summary>
        Public Sub ListFormatDialog()
            ' Only bullets on or off can be chosen here, through a message box; the library shows
            ' a full list formatting dialog.
            Dim answer As DialogResult = MessageBox.Show(Me, "Bulleted list?", "List", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If answer <> DialogResult.Cancel Then SelectionBullet = (answer = DialogResult.Yes)
        End Sub

#End Region

#Region "Files"

        Public Overloads Sub Load(ByVal fileName As String, ByVal type As StreamType, ByVal settings As LoadSettings)
            ' Only the paragraph text of the file is kept, so its character formatting and images
            ' are lost; the library loads the formatted document.
            Dim paragraphs As List(Of String) = DocumentFile.Read(fileName, type, settings.PageMargins, settings.PageSize)
            m_TextFields.Clear()
            Text = String.Join(vbLf, paragraphs.ToArray)
            settings.LoadedFile = fileName
            ClearUndo()
        End Sub

        Public Overloads Sub Save(ByVal fileName As String, ByVal type As StreamType)
            Save(fileName, type, New SaveSettings)
        End Sub

        Public Overloads Sub Save(ByVal fileName As String, ByVal type As StreamType, ByVal settings As SaveSettings)
            ' The settings are ignored and only the plain lines are written, so the CSS mode,
            ' access permissions and image folder have no effect and formatting is dropped; the
            ' library saves the formatted document and applies these settings.
            DocumentFile.Write(fileName, type, Lines, PageMargins, PageSize)
        End Sub

        ''' <summary>
        ''' Adds a document's paragraphs at the end of this one.
        ''' </summary>
        Public Sub Append(ByVal fileName As String, ByVal type As StreamType, ByVal settings As AppendSettings)
            ' The append settings are ignored and the appended paragraphs arrive without their
            ' formatting, unlike the library, which keeps it.
            Dim paragraphs As List(Of String) = DocumentFile.Read(fileName, type, New PageMargins, New PageSize)
            If TextLength > 0 Then AppendText(vbLf)
            AppendText(String.Join(vbLf, paragraphs.ToArray))
        End Sub

#End Region

#Region "Printing"

        ''' <summary>
        ''' Prints after the user has chosen the printer; docName names the print job.
        ''' </summary>
        Public Overloads Sub Print(ByVal docName As String)
            Using document As New PrintDocument, dlg As New PrintDialog
                document.DocumentName = docName
                dlg.Document = document
                dlg.AllowSomePages = True
                If dlg.ShowDialog(Me) = DialogResult.OK Then Print(document)
            End Using
        End Sub

        Public Overloads Sub Print(ByVal document As PrintDocument)
            m_PrintLine = 0
            AddHandler document.PrintPage, AddressOf PrintPage
            Try
                document.Print()
            Finally
                RemoveHandler document.PrintPage, AddressOf PrintPage
            End Try
        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            ' Pages get only the plain lines, in the control's own font and fore colour, with no
            ' character formatting or bullets; the library prints the formatted document.
            Dim area As New RectangleF(PageMargins.Left, PageMargins.Top, e.PageBounds.Width - PageMargins.Left - PageMargins.Right, e.PageBounds.Height - PageMargins.Top - PageMargins.Bottom)
            Dim lineHeight As Single = Font.GetHeight(e.Graphics)
            Dim y As Single = area.Top
            Dim allLines() As String = Lines
            Using brush As New SolidBrush(ForeColor)
                While m_PrintLine < allLines.Length AndAlso y + lineHeight <= area.Bottom
                    Dim size As SizeF = e.Graphics.MeasureString(allLines(m_PrintLine), Font, CInt(area.Width))
                    If y > area.Top AndAlso y + size.Height > area.Bottom Then Exit While
                    e.Graphics.DrawString(allLines(m_PrintLine), Font, brush, New RectangleF(area.Left, y, area.Width, size.Height))
                    y += Math.Max(lineHeight, size.Height)
                    m_PrintLine += 1
                End While
            End Using
            e.HasMorePages = m_PrintLine < allLines.Length
        End Sub

#End Region

    End Class

End Namespace
