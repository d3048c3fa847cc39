' Logs a user into a web service by posting a form from a browser window. Start loads stored
' credentials, fills the placeholders of an embedded HTML form template, runs mail-merge
' replacement over the rest, then loads the markup into an automated browser and submits the
' AutoLogin form. It returns True after submission. A credential or template failure shows a
' message and leaves the function's default result, False.
Imports crmDBA.DataAccess
Imports crmDBA

Public Class ExWeb
  Dim UserName As String
  Dim Password As String

  Public Function Start(ByRef cd As Client, ByRef user As SystemData, ByVal loan As Long, ByVal Term As Integer) As Boolean
    Dim html As String
    Dim w As Object
    Dim mm As MailMerge

    Try
      UserName = user.GetUserLogin("Exchange").UserName
      Password = user.GetUserLogin("Exchange").LoginPassWord
      ' A leading "~" marks the stored password as encrypted; only the text after it is decrypted.
      If Password.IndexOf("~") = 0 Then
        Password = crmDBA.EncryptionRC2.StringDecrypt(Password.Substring(1, Password.Length - 1))
      End If
    Catch ex As Exception
      MsgBox("Unable to start ExWeb, No Exchange login details have been provided for you", MsgBoxStyle.Information, "The Key")
      Exit Function

    End Try

    html = GetEmbeddedString("crmLinks.ExWebPost.htm")
    If html Is Nothing Then
      MsgBox("Error loading crmLinks.ExWebPost.htm", MsgBoxStyle.Information, "The Key")
      Exit Function
    End If

    ' Text values are HTML-encoded because they go into markup. Term, loan and the timestamp are
    ' inserted as-is.
    html = html.Replace("[ExwebLoginid]", System.Net.WebUtility.HtmlEncode(UserName))
    html = html.Replace("[ExwebPassword]", System.Net.WebUtility.HtmlEncode(Password))
    html = html.Replace("[ExWebinitiator]", System.Net.WebUtility.HtmlEncode(cd.ClientRef))
    html = html.Replace("[ExwebTimeStamp]", Now.ToString("yyyy-MM-ddTHH:mm:ss.ffff"))
    html = html.Replace("[ExwebTerm]", Term)
    html = html.Replace("[ExwebLoan]", loan)
    ' Only the first client row is used. A null date of birth clears its placeholder.
    If cd.DB.Client(0).IsDOB_1Null Then
      html = html.Replace("[ExWebDOB1]", "")
    Else
      html = html.Replace("[ExWebDOB1]", cd.DB.Client(0).DOB_1.ToString("yyyy-MM-dd"))
    End If
    If cd.DB.Client(0).IsDOB_2Null Then
      html = html.Replace("[ExWebDOB2]", "")
    Else
      html = html.Replace("[ExWebDOB2]", cd.DB.Client(0).DOB_2.ToString("yyyy-MM-dd"))
    End If

    ' MailMerge is created with an empty product so it can replace whatever merge tags are left in
    ' the template.
    mm = New MailMerge("", user, cd)
    html = mm.replaceText(html, False)

    w = CreateObject("InternetExplorer.Application")
    w.Navigate("about:blank")
    ' ReadyState 4 means the blank page has finished loading; the body is written only after that.
    ' Polling repeats every 50 ms with no timeout.
    Do While w.Busy Or w.ReadyState <> 4
      System.Threading.Thread.Sleep(50)
    Loop
    w.Document.body.innerHTML = html
    w.Visible = True
    w.Document.AutoLogin.submit()
    Return True


  End Function

End Class
