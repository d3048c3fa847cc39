Imports System.IO
Imports System.Text

Namespace MBLapplication
    ''' <summary>
    ''' A Windows .ini file: [section] headers with key=value lines. WriteString sets one value and
    ''' saves the file, making the file, the section or the key when they are missing.
    ''' </summary>
    Public Class IniFile
        Private ReadOnly m_Path As String

        Public Sub New(ByVal path As String)
            m_Path = path
        End Sub

        Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
            Dim lines As New List(Of String)
            If IO.File.Exists(m_Path) Then lines.AddRange(IO.File.ReadAllLines(m_Path))

            Dim sectionStart As Integer = lines.FindIndex(Function(l) String.Compare(l.Trim, "[" & section & "]", True) = 0)
            If sectionStart < 0 Then
                lines.Add("[" & section & "]")
                lines.Add(key & "=" & value)
            Else
                Dim sectionEnd As Integer = lines.FindIndex(sectionStart + 1, Function(l) l.Trim.StartsWith("["))
                If sectionEnd < 0 Then sectionEnd = lines.Count
                Dim keyLine As Integer = lines.FindIndex(sectionStart + 1, sectionEnd - sectionStart - 1, _
                    Function(l) l.Contains("=") AndAlso String.Compare(l.Substring(0, l.IndexOf("=")).Trim, key, True) = 0)
                If keyLine < 0 Then
                    lines.Insert(sectionEnd, key & "=" & value)
                Else
                    lines(keyLine) = key & "=" & value
                End If
            End If

            IO.File.WriteAllLines(m_Path, lines.ToArray, Encoding.Default)
        End Sub
    End Class
End Namespace
