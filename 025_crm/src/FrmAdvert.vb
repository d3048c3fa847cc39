Imports System
Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports System.Xml.Serialization
Imports System.Drawing.Imaging

Public Class FrmAdvert
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the index of the last advert (array length minus one), not the count: a file with 5
    ''' adverts gives 4.
    ''' </summary>
    Dim AdvertCount As Integer
    Dim CurrentAdvert As Advert
    ''' <summary>
    ''' The index of the next advert to show. It is persisted as the registry value "Counter" so the
    ''' rotation resumes where it stopped on the next run.
    ''' </summary>
    Dim CurrentCounter As Integer = 0
    ''' <summary>
    ''' Shared so that the shared CheckLocalFile can test the same file the instance methods read
    ''' and write.
    ''' </summary>
    Shared localPath As String = String.Format("{0}\adverts.xml", FileLocations.ConfigFilePath)
    ''' <summary>
    ''' Set only by DownLoadNewFile, so the diagnostics box shows it empty until a download has run
    ''' in this process.
    ''' </summary>
    Shared serverPath As String
    ''' <summary>
    ''' Subkey under HKEY_CURRENT_USER that holds "Counter" and "MaxAdvertCounter".
    ''' </summary>
    Const regKeySub = "TheKey"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Builds the URL from the AdvertsURL setting plus the CD version, so version 3 fetches
    ''' "&lt;AdvertsURL&gt;3.xml". It replaces the local file with the response body and then hands
    ''' over to SetUpNewFile, which shows an advert.
    ''' </summary>
    Public Sub DownLoadNewFile()
        Dim CdVersion As Integer = CType(GlobalApp.User.UserSettings.GetCDversion(), Integer)

        serverPath = String.Format("{0}{1}.xml", My.Settings.AdvertsURL, CStr(CdVersion))

        Dim myWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(serverPath)
        ' WebRequest.Timeout is in milliseconds, so this allows 100 seconds.
        myWebRequest.Timeout = 100000

        If (crmDBA.Proxy.ProxyExist()) Then
            Dim myProxy As New System.Net.WebProxy(crmDBA.Proxy.getAddress())
            myProxy.Credentials = New System.Net.NetworkCredential(crmDBA.Proxy.getUserName(), crmDBA.Proxy.getPassword())
            myWebRequest.Proxy = myProxy
        End If

        Dim myWebResponse As System.Net.WebResponse
        Try
            myWebResponse = myWebRequest.GetResponse()
        Catch ex As Exception
            ' A failed request closes the form and leaves any existing local file untouched.
            Me.Close()
            Return
        End Try

        Dim file2Bytes As Int64
        Dim tRead As Int64 = 0
        file2Bytes = myWebResponse.ContentLength
        Dim mywebStream As IO.Stream = myWebResponse.GetResponseStream()
        ' FileMode.Create truncates an existing adverts.xml rather than appending to it.
        Dim myFileStream As IO.Stream = IO.File.Open(localPath, IO.FileMode.Create, IO.FileAccess.Write)

        Dim myBinaryWriter As BinaryWriter = New BinaryWriter(myFileStream)

        Try
            Dim buffer As [Byte]() = New [Byte](2048) {}
            Dim iRead As Integer
            iRead = 2048
            ' Read returns 0 only at the end of the stream, which ends the loop. Seeding iRead
            ' with 2048 just lets the first pass run.
            While (iRead > 0)

                ' Read from the network stream
                iRead = mywebStream.Read(buffer, 0, buffer.Length)

                ' Write to the local file
                myBinaryWriter.Write(buffer, 0, iRead)
                tRead += iRead

            End While


            myBinaryWriter.Flush()
        Finally
            myBinaryWriter.Close()
            myFileStream.Close()
            myWebResponse.Close()
        End Try
        ' Overwriting keeps a file's creation time, which CheckLocalFile reads as the download date.
        File.SetCreationTime(localPath, Now)

        SetUpNewFile()

    End Sub

    ''' <summary>
    ''' Records the last advert index and the current counter in the registry, then shows an advert.
    ''' ShowNextAdvert reloads and decompresses the file itself, so nothing is decompressed here.
    ''' </summary>
    Private Sub SetUpNewFile()

        Dim g As RegistryKey = Registry.CurrentUser.CreateSubKey(regKeySub)

        Dim x As Adverts = Adverts.LoadFromFile(localPath)
        If Not x.a Is Nothing Then
            AdvertCount = x.a.Length - 1
            g.SetValue("MaxAdvertCounter", AdvertCount)
            g.SetValue("Counter", CurrentCounter)
        End If
        g.Close()

        x = Nothing

        ' On the download path CurrentCounter is 0, and ShowNextAdvert reads it back from the
        ' registry value written just above.
        Call ShowNextAdvert()

    End Sub


    ''' <summary>
    ''' The form shows itself only when the local file exists, is under seven days old and holds at
    ''' least one advert. In every other case it closes at once.
    ''' </summary>
    Private Sub form1_load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If CheckLocalFile() = returnState.File_Ok Then

            If ShowNextAdvert() = False Then
                Me.Close()
                Return
            End If

        Else
            Me.Close()
            Return
        End If

    End Sub

    ''' <summary>
    ''' Shared so callers can test the file without a form. It returns No_Local_File,
    ''' New_File_Required or File_Ok, judged by the file's creation time.
    ''' </summary>
    Public Shared Function CheckLocalFile() As returnState

        ' Does an "adverts.xml" file exist?
        If File.Exists(localPath) = False Then
            Return returnState.No_Local_File
        End If

        ' Is the file less than 7 days old
        Dim f As FileInfo = New FileInfo(localPath)
        ' A file created eight days ago is older than Now minus seven days and needs replacing;
        ' one created six days ago is still File_Ok.
        If f.CreationTime < Now.AddDays(-7) Then
            Return returnState.New_File_Required
        Else
            Return returnState.File_Ok
        End If

    End Function

    ''' <summary>
    ''' Returns False only when the file holds no advert array. A missing file starts a download,
    ''' which comes back here through SetUpNewFile, so True is returned even though this call showed
    ''' nothing itself.
    ''' </summary>
    Private Function ShowNextAdvert() As Boolean

        If Not New FileInfo(localPath).Exists Then
            CurrentCounter = 0
            DownLoadNewFile()
            Return True
        End If


        Using g As RegistryKey = Registry.CurrentUser.CreateSubKey(regKeySub)

            Dim x As Adverts = Adverts.LoadFromFile(localPath)

            If Not x.a Is Nothing Then

                ' Called before any advert's FileData is read by CreateImage.
                x.DeCompressAdverts()

                ' The registry, not the field, is the source of the position, so a counter changed
                ' elsewhere must be written there before this is called.
                CurrentCounter = g.GetValue("Counter", 0)
                AdvertCount = x.a.Length - 1

                ' Have we reached the end of the file
                If CurrentCounter > AdvertCount Then
                    ' go to top
                    CurrentCounter = 0
                    ' and download a new file?
                    If CheckLocalFile() = returnState.New_File_Required Then
                        DownLoadNewFile()
                        Return True
                    End If
                End If

                CurrentAdvert = x.a(CurrentCounter)
                Call Me.CreateImage()

                ' Increment counter
                CurrentCounter += 1
                g.SetValue("Counter", CurrentCounter)

            Else
                x = Nothing
                Return False
            End If

            x = Nothing
            Return True
        End Using

    End Function

    ''' <summary>
    ''' Loads the current advert's bytes into the picture box and fits the form around the image
    ''' with 9 and 30 pixels of frame. It then centres the form on the primary screen: a 600x400
    ''' image on a 1920x1080 screen gives Top 340 and Left 660.
    ''' </summary>
    Private Sub CreateImage()

        ' "http:\\" marks an advert with no link, so only linked adverts get the hand cursor.
        If CurrentAdvert.Url <> "http:\\" Then
            Me.PictureAdvert.Cursor = Cursors.Hand
        End If
        Dim ms As New MemoryStream(CurrentAdvert.FileData, 0, CurrentAdvert.FileData.Length)
        Dim oldImage As Image = Me.PictureAdvert.Image
        Me.PictureAdvert.Image = Image.FromStream(ms)
        ' The old image is disposed only after the new one is assigned, so the box never paints a
        ' disposed image.
        If oldImage IsNot Nothing Then oldImage.Dispose()

        Me.Height = Me.PictureAdvert.Image.Height + 30
        Me.Width = Me.PictureAdvert.Image.Width + 9

        Me.Top = System.Convert.ToInt32(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 2 - Me.PictureAdvert.Image.Height / 2)
        Me.Left = System.Convert.ToInt32(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / 2 - Me.PictureAdvert.Image.Width / 2)

        ms = Nothing

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Shift+D lists every value under the registry key, both paths, the file's creation time and
    ''' the advert on screen. Answering Yes forces a download straight away.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Shift = True Then

            If e.KeyCode = Keys.D Then

                Dim msgTxt As New StringBuilder()

                msgTxt.Append("Diagnostics:")
                msgTxt.AppendLine()
                msgTxt.AppendLine()

                msgTxt.Append("Reg values:")
                msgTxt.AppendLine()


                Dim g As RegistryKey = Registry.CurrentUser.CreateSubKey(regKeySub)

                For Each stValue As String In g.GetValueNames
                    msgTxt.Append(stValue).Append(" = ").Append(g.GetValue(stValue, 0))
                    msgTxt.AppendLine()
                Next
                g.Close()
                msgTxt.AppendLine()
                msgTxt.Append("File info:")
                msgTxt.AppendLine()

                msgTxt.Append("Server Path = " & serverPath)
                msgTxt.AppendLine()

                msgTxt.Append("Local Path = " & localPath)
                msgTxt.AppendLine()
                msgTxt.Append("Local file downloaded on " & (New FileInfo(localPath)).CreationTime.ToString())

                msgTxt.AppendLine()
                msgTxt.AppendLine()
                msgTxt.Append("Item info:")
                msgTxt.AppendLine()


                msgTxt.Append("Url = " & CurrentAdvert.Url)
                msgTxt.AppendLine()
                msgTxt.Append("File name = " & CurrentAdvert.FileName)
                msgTxt.AppendLine()
                ' CurrentCounter was already advanced past the advert on screen, so it reads as
                ' its 1-based position: showing index 0 of 3 adverts prints "1 of 3".
                msgTxt.Append("File Position = " & CurrentCounter & " of " & AdvertCount + 1)

                msgTxt.AppendLine()
                msgTxt.AppendLine()
                msgTxt.AppendLine()
                msgTxt.Append("Press yes to download the latest file now  ")

                If MessageBox.Show(msgTxt.ToString(), "Key Adverts", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    ' Download remote file
                    Call Me.DownLoadNewFile()

                End If

                msgTxt = Nothing

            End If
        End If

    End Sub


    ''' <summary>
    ''' Shift-clicks step through the adverts and a plain click opens the advert's link.
    ''' </summary>
    Private Sub PictureAdvert_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureAdvert.MouseDown


        ' What key is been pressed ?
        If (System.Windows.Forms.Control.ModifierKeys And Keys.Shift) = Keys.Shift Then

            If e.Button = MouseButtons.Left Then
                ' Subtracting 2 is needed because the counter already points past the advert on
                ' screen: showing index 3 (counter 4) goes back to index 2. The result is clamped
                ' at 0.
                CurrentCounter = Math.Max(CurrentCounter - 2, 0)
                ' Written to the registry because ShowNextAdvert reloads the counter from there.
                Using g As RegistryKey = Registry.CurrentUser.CreateSubKey(regKeySub)
                    g.SetValue("Counter", CurrentCounter)
                End Using
                ShowNextAdvert()
            End If

            If e.Button = MouseButtons.Right Then
                CurrentCounter = CurrentCounter + 1
                ShowNextAdvert()
            End If

        Else
            Dim advertUri As Uri = Nothing
            ' The link opens only when it is an absolute http or https address other than the
            ' "http:\\" placeholder. Each opened link is recorded through AddMI.
            If Trim(CurrentAdvert.Url) <> "http:\\" _
                AndAlso Uri.TryCreate(Trim(CurrentAdvert.Url), UriKind.Absolute, advertUri) _
                AndAlso (advertUri.Scheme = Uri.UriSchemeHttp OrElse advertUri.Scheme = Uri.UriSchemeHttps) Then
                System.Diagnostics.Process.Start("IExplore.exe", advertUri.AbsoluteUri)
                GlobalApp.AddMI(cMI.MiEventTypes.mievKey, CurrentAdvert.Url)
            End If
        End If


    End Sub


End Class
