''' <summary>
''' Screens a person's name against a sanctions list read from sanctionsconlist.csv in the
''' configuration folder. The file is loaded on the first CheckName call, upper-cased and kept in
''' m_ListData; if it reads as empty, an information box is shown and the next call tries again.
''' Each hit appends a line to Matches, which accumulates over the object's lifetime.
''' </summary>
Public Class TerrorCheck

    Private m_ListData As String
    Public Matches As String

    Public Sub New()

    End Sub
    Public Function CheckName(ByVal firstname As String, ByVal secondname As String) As Boolean
        Dim Combo As String
        ' Load data file any list
        If m_ListData = "" Then
            m_ListData = GetFileContents(FileLocations.ConfigFilePath & "sanctionsconlist.csv")
            If m_ListData = "" Then
                MsgBox("Error reading sanctionsconlist", MsgBoxStyle.Information, "The Key", False)
                Exit Function
            End If
            m_ListData = m_ListData.ToUpper
        End If
        ' Check for surname and anything before the comma
        If firstname.TrimEnd(" ") <> "" And secondname.TrimEnd(" ") <> "" Then
            Combo = secondname.TrimEnd(" ") & "," & firstname.TrimEnd(" ")
            ' A plain substring search: first name "John " and surname "Smith" become
            ' "SMITH,JOHN", found anywhere in the upper-cased file text. With no hit, or with
            ' either name blank, the function returns False.
            If m_ListData.IndexOf(Combo.ToUpper) <> -1 Then
                Matches = Matches & "Name match found " & firstname & " " & secondname & vbNewLine
                Return True
            End If
        End If
    End Function
    Function GetFileContents(ByVal FullPath As String, _
                    Optional ByRef ErrInfo As String = "") As String
        ' Loads the contents of the specified file.
        Dim strContents As String = String.Empty
        Dim objReader As IO.StreamReader

        Try

            objReader = New IO.StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()

        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try

        Return strContents

    End Function
End Class
