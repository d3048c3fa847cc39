' Shows the entries of the in-memory News table as a list view. Each visible entry becomes a bold
' header row with its date and title, then its text wrapped into rows that fit the first column,
' then a blank spacer row. Every row of an entry except the spacer has the entry's UID in its Tag,
' so Open, double-click and Delete work whichever line of the entry is selected. LoadNews rebuilds
' the whole list after New and Delete so it matches the table, and closing the form calls
' GlobalApp.SaveSystemData.
Imports crmDBA

Public Class News
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private boldFont As Font

    Private Sub News_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadNews()
        ' Panel3 stays hidden unless the current user has Edit_Settings.
        If GlobalApp.CurrentUser.Edit_Settings = True Then
            Me.Panel3.Visible = True
        End If
    End Sub

    Private Sub LoadNews()
        Dim NewsRec As UserData.NewsRow

        Me.newsList.Items.Clear()
        ' Select with no filter and "Created_Date DESC" gives the rows newest first, so the list
        ' shows the latest news at the top.
        For Each NewsRec In GlobalApp.User.db.News.Select(Nothing, "Created_Date DESC")
            ' Reading fields of a row in the Deleted state throws, so such rows are skipped.
            If NewsRec.RowState <> DataRowState.Deleted Then
                ' An empty Branch means the item is shown to every branch; otherwise only users of
                ' that branch see it.
                If NewsRec.Branch = "" Or NewsRec.Branch = GlobalApp.CurrentUser.Branch Then
                    Me.AddNewsItem(NewsRec.UID, NewsRec.Created_Date, NewsRec.NewsTitle, NewsRec.NewsText)
                End If
            End If
        Next

    End Sub

    Private Sub AddNewsItem(ByVal NewsUID As String, ByVal dateCreated As Date, ByVal title As String, ByVal notes As String)
        Dim lvi As ListViewItem = New ListViewItem
        Dim li() As ListViewItem

        ' A single bold font is created on first use and shared by all header rows, so rebuilding
        ' the list does not create a new font for each item.
        If boldFont Is Nothing Then
            boldFont = New Font(Me.newsList.Font, FontStyle.Bold)
        End If
        ' For example, an item created on 5 March 2024 titled "Update" shows as "05/03/24,
        ' Update".
        lvi.Text = Format(dateCreated, "dd/MM/yy") & ", " & title
        lvi.Tag = NewsUID
        lvi.Font = boldFont
        Me.newsList.Items.Add(lvi)

        ' The body rows come after the header and keep the same UID in Tag, so selecting a body
        ' row still opens its item.
        li = GetListViewItems(notes, NewsUID)
        If li.Length > 0 Then
            Me.newsList.Items.AddRange(li)
        End If
        '-- gap
        Me.newsList.Items.Add("")
    End Sub

    ''' <summary>
    ''' Returns one row per piece that fits the list column, found recursively on the rest of the
    ''' text. Empty text gives an empty array, which ends the recursion.
    ''' </summary>
    Private Function GetListViewItems(ByVal value As String, ByVal valueId As String) As ListViewItem()
        If value.Length > 0 Then
            Dim i As Integer
            ' Rows are wrapped to the pixel width of the first column as it is now, so a wider
            ' column gives fewer and longer rows when the list is next rebuilt.
            Dim maxWidth As Single = Convert.ToSingle(Me.ColumnHeader1.Width)

            i = 0

            Using g As Graphics = Me.newsList.CreateGraphics
                '-- get next line
                Dim lineFits As Boolean = False
                Dim LineEnd As Integer = value.IndexOf(Environment.NewLine)
                ' If the text up to and including the first newline character fits, the row ends
                ' there. For "Hi" & NewLine & "There", LineEnd is 2, i becomes 3 and the row is
                ' "Hi"; the rest, which starts with the line feed, loses it to Trim on the next
                ' row.
                If LineEnd > -1 Then
                    If g.MeasureString(value.Substring(0, LineEnd + 1), Me.newsList.Font).Width <= maxWidth Then
                        i = LineEnd + 1
                        lineFits = True
                    End If
                End If
                If Not lineFits Then
                    ' When there is no newline, or the first line is too wide, the whole rest of
                    ' the text is tried before the prefixes are shortened.
                    If g.MeasureString(value.Substring(0, value.Length), Me.newsList.Font).Width <= maxWidth Then
                        '-- whole string fits on line
                        i = value.Length
                    Else
                        Dim d As Integer
                        ' This counts down from the full length and keeps the longest prefix that
                        ' fits, measuring once per character removed, so long lines take many
                        ' measurements.
                        For d = value.Length To 1 Step -1
                            If g.MeasureString(value.Substring(0, d), Me.newsList.Font).Width <= maxWidth Then
                                i = d
                                Exit For
                            End If
                        Next
                    End If
                End If
            End Using
            '-- return this item + remaining items

            '-- create array with first item
            Dim li() As ListViewItem
            ReDim li(0)

            Dim lvi As ListViewItem = New ListViewItem
            ' Trim removes the leftover line break and any spaces at the cut, so a row never
            ' starts or ends with them.
            lvi.Text = value.Substring(0, i).Trim
            lvi.Tag = valueId
            li(0) = lvi

            '-- add remaining items
            Dim remainingItems() As ListViewItem
            remainingItems = GetListViewItems(value.Substring(i), valueId)
            If remainingItems.Length > 0 Then
                ' Resizing to upper bound remainingItems.Length gives one more slot than the rest
                ' holds, so the rest is copied in from index 1 behind this row.
                ReDim Preserve li(remainingItems.Length)
                Array.Copy(remainingItems, 0, li, 1, remainingItems.Length)
            End If

            Return li
        Else
            Return New ListViewItem() {}
        End If
    End Function

    Private Function getNextLine(ByVal NewsUID As String, ByRef Text As String, ByVal maxWidth As Long) As String
        Dim i As Long
        Dim sub1 As String
        Dim lineLength As Integer

        Dim sz As SizeF = Me.newsList.CreateGraphics.MeasureString(Text, Me.newsList.Font)

        If CLng(sz.Width) > maxWidth Then
            '-- not enough space on line
            For i = Len(Text) To 1 Step -1
                sz = Me.newsList.CreateGraphics.MeasureString(Text.Substring(0, CInt(i)), Me.newsList.Font)
                If sz.Width < maxWidth Then
                    lineLength = CInt(i)
                    '-- check if text is at end of word
                    sub1 = Text.Substring(lineLength, 1)
                    If sub1 = " " Then
                        Exit For
                    Else
                        '-- find previous space
                        lineLength = Text.Substring(0, CInt(i)).LastIndexOf(" ")
                        If lineLength = -1 Then
                            lineLength = CInt(i)
                        End If
                        Exit For
                    End If
                End If
            Next
            getNextLine = Text.Substring(0, lineLength - 1).Trim
            Text = Text.Substring(lineLength)
        Else
            '-- can fit all text on line
            getNextLine = Text.Trim
            Text = ""
        End If

    End Function

    Private Sub OpenItem(ByVal newsRef As String)
        Dim f As New NewsDetail(newsRef)
        f.ShowDialog()
        f.Dispose()
        f = Nothing
    End Sub

    Private Function GetSelectedNewsRef() As String
        If Me.newsList.SelectedItems.Count > 0 Then
            ' Spacer rows have no Tag, so selecting one gives "" and the buttons that call this do
            ' nothing.
            If Me.newsList.SelectedItems(0).Tag <> "" Then

                Return CStr(Me.newsList.SelectedItems(0).Tag)
            End If
        End If
        Return ""
    End Function

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim NewsUID As String

        NewsUID = ""
        ' An empty UID makes NewsDetail create and add a new row, which the reload below then
        ' shows.
        OpenItem(NewsUID)

        LoadNews()

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If GetSelectedNewsRef() <> "" Then
            Try
                ' The lookup and Delete are both inside the Try, so any exception they throw is
                ' logged instead of ending the handler; the list is reloaded either way.
                Dim newsRec As UserData.NewsRow = GlobalApp.User.db.News.FindByUID(GetSelectedNewsRef)
                newsRec.Delete()
            Catch ex As Exception
                LogError("Error opening news item, " & ex.Message, False, True)
            End Try
            LoadNews()
        End If
    End Sub

    Private Sub newsList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles newsList.DoubleClick
        If GetSelectedNewsRef() <> "" Then
            OpenItem(GetSelectedNewsRef)
        End If
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If GetSelectedNewsRef() <> "" Then
            OpenItem(GetSelectedNewsRef)
        End If
    End Sub

    Private Sub News_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        GlobalApp.SaveSystemData()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
