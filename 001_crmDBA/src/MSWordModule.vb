Option Explicit On
Imports System
Imports System.Reflection
Public Module MSWordModule
    ''' <summary>
    ''' Opens the file in Word by late binding. With print True it prints, closes the document and
    ''' quits Word. Otherwise it shows Word and blocks until the document can no longer be reached.
    ''' </summary>
    Public Function MSWordFunc(ByVal filename As String, ByVal print As Boolean) As Boolean
        Dim MSWord As Object
        Dim doc As Object
        Dim str As String
        Try
            MSWord = CreateObject("Word.Application")
            doc = MSWord.Documents.Open(filename, , , False)
            If print = True Then
                doc.PrintOut(False)
                doc.Close()
                MSWord.Quit()
                Return True
            Else
                MSWord.Visible = True
            End If
            ' Polls every 1.2 seconds by reading FullName. A "Call was rejected by callee" error
            ' means Word is busy, so polling continues. Any other error ends the loop, and the
            ' function returns True.
            While 1
                Try
                    Threading.Thread.Sleep(1200)
                    str = doc.FullName
                Catch ex As Exception
                    If ex.Message.StartsWith("Call was rejected by callee") Then
                    Else
                        Exit While
                    End If
                End Try
            End While
        Catch ex As Exception
            DataAccess.MsgBox("Error loading MS Word doc, " & ex.Message, MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        Return True
    End Function
End Module
