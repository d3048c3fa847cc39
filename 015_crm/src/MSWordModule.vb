Imports crmDBA.DataAccess
Public Module MSWordModule

    Public Function MSWordFunc(ByVal filename As String, ByVal print As Boolean) As Boolean

        'http://support.microsoft.com/default.aspx?scid=kb;en-us;253891&Product=word

        Dim wordApp, wordDoc As Object

        'Set a reference to Microsoft Word.
        Try
            wordApp = CreateObject("Word.Application")
            'load and open the document in a variable
            wordDoc = wordApp.Documents.Open(filename, , , False)

            If print Then
                'Print the document.
                wordDoc.PrintOut(False)
                'don't need to wait to close as not returned to user
                wordDoc.Close()
                wordApp.Quit()
                Return True

            Else
                'display file to user
                wordApp.Visible = True

                While True
                    Try
                        Threading.Thread.Sleep(1200)
                        Dim sDocName As String = wordDoc.FullName
                    Catch ex As Exception
                        If ex.Message.StartsWith("Call was rejected by callee") Then
                            Continue While
                        End If
                        Exit While
                    End Try

                End While
            End If
        Catch ex As Exception
            If wordApp IsNot Nothing Then
                Try
                    wordApp.Quit(False)
                Catch
                End Try
            End If
            MsgBox("Error loading MS Word doc, " & ex.Message, MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        Return True
    End Function

End Module
