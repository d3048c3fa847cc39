' Partial Client class code that records attached files as document rows, fetches a stored
' document into the temp path and opens it, and gathers address rows for the two applicants.
' SetDocumentFields fills a DocumentsRow whose DocRef and ext later give LoadDoc the file name
' DocRef.ext. LoadDoc takes that file either from the web service as compressed bytes or from the
' per-client documents folder, plain or ".enc". It then opens it and compares size and timestamp
' to decide whether the row is marked modified or the temp copy is deleted. GetAddressList and
' AddAddress both join ClientAddresses link rows to ClientAddress rows through ClientAddressUID.
Imports GalnoRix.Intergration


Partial Public Class Client


    ''' <summary>
    ''' Extensions are matched case-sensitively against upper-case literals, so a lower-case "pdf"
    ''' falls to Case Else and becomes Type 102 with "pdf file". XML sets Type 2 but leaves
    ''' Type_Description as it was, and MSG shares Type 101 with PDF.
    ''' </summary>
    Private Sub SetDocumentFields(ByRef document As ClientDataSet.DocumentsRow, ByVal fileextension As String, ByVal description As String, ByVal productID As String, ByVal TaskID As String)

        With document
            Select Case fileextension
                Case "TDB"
                    .Type = 1
                    .Type_Description = "Trigold Data"
                Case "XML"
                    .Type = 2
                Case "FFS"
                    .Type = 104
                    .Type_Description = "Fact Find Data"
                Case "FDF"
                    .Type = 103
                    .Type_Description = "PDF file"
                Case "DOC", "RTF", "DOCX"
                    .Type = 100
                    .Type_Description = "Word file"
                Case "PDF"
                    .Type = 101
                    .Type_Description = "PDF file"
                Case "MSG"
                    .Type = 101
                    .Type_Description = "Email"
                Case Else
                    .Type = 102
                    .Type_Description = fileextension & " file"

                    'FIX for mortgage advice type docs 
                    If description.Trim.StartsWith("MBL Source Results Summary") AndAlso (fileextension = "HTM" Or fileextension = "HTML") Then
                        .Type = 105
                    End If
            End Select

            .ClientRef = m_ClientRef
            ' A fresh key per call, so the same file added twice gets two rows and two stored
            ' names.
            .DocRef = uniqueKey()
            .Created_Date = Now
            .Last_Modified_Date = Now

            .ext = fileextension
            ' Example: a 250-character description keeps only its first 200 characters.
            If description.Length > 200 Then description = description.Substring(0, 200)
            .Description = description
            ' Empty IDs leave those columns untouched rather than writing an empty string.
            If productID <> "" Then .ProductID = productID
            If TaskID <> "" Then .TaskID = TaskID
            .SalesInfoUID = CurrentSalesInfoUID
        End With

    End Sub
    ''' <summary>
    ''' Returns False only when the file cannot be obtained or has vanished after viewing; the MSG
    ''' and TIF branches return True even after showing an error.
    ''' </summary>
    Function LoadDoc(ByVal docRow As ClientDataSet.DocumentsRow, Optional open As Boolean = True) As Boolean
        'open=false - load open document but don't open
        Dim fileNameAndLoc As String

        'does this local file already exist
        If Dir$(Me.GetTempPath & docRow.DocRef & "." & docRow.ext) = "" Then
            'temp file doesn't exist
            If m_DBsetting.Method = "WS" Then


                ' The progress window is closed in the Finally block, so it goes away whether
                ' GetFile2 succeeds or throws.
                Dim aSLS As New SaveLoad("Loading Document", True)
                aSLS.Show()
                aSLS.Refresh()

                'get the file from the web service
                Dim aWS As crmWS = DataAccess.GetWS(m_DBsetting)
                Dim cData As Byte()

                ' Automatic HTTP decompression is turned off; the payload is decompressed
                ' explicitly with Compress below.
                aWS.EnableDecompression = False
                Try
                    cData = aWS.GetFile2(Publics.LoginToken.GetToken, docRow.ClientRef, docRow.DocRef & "." & docRow.ext)
                Catch ex As Exception
                    ' The exception text is kept in m_lastError and cData is cleared, so the user
                    ' sees the generic "not returned" message.
                    m_lastError = ex.ToString
                    cData = Nothing
                Finally
                    aSLS.Close()
                    aSLS = Nothing
                End Try


                If cData Is Nothing Then
                    MsgBox("File not returned from server", MsgBoxStyle.Information, "The Key")
                    Return False
                End If

                ' An empty byte array returns False without any message.
                If cData.Length > 0 Then
                    Dim compressData As New Compress
                    cData = compressData.DeCompress(cData)
                    compressData = Nothing
                    If SaveFile(Me.GetTempPath & docRow.DocRef & "." & docRow.ext, cData) = False Then Return False

                Else
                    'no data returned
                    Return False
                End If


            Else
                'get the file from the local directory

                fileNameAndLoc = m_DBsetting.DocumentsFilePath & "\" & docRow.ClientRef & "\" & docRow.DocRef & "." & docRow.ext

                ' Neither a plain nor an ".enc" copy exists, so there is nothing to load.
                If System.IO.File.Exists(fileNameAndLoc) = False AndAlso System.IO.File.Exists(fileNameAndLoc & ".enc") = False Then
                    Return False
                End If

                ' When both copies exist, the ".enc" one is used.
                If System.IO.File.Exists(fileNameAndLoc & ".enc") Then

                    Dim decrypted As Boolean
                    If m_DBsetting.DisableFileEncryption = False Then
                        ' DecryptFile returns the path of the decrypted output; here that output
                        ' is copied into the temp path and then deleted.
                        fileNameAndLoc = EncryptionFileRC2.DecryptFile(fileNameAndLoc & ".enc", False, decrypted)
                        If Not decrypted Then Return False


                        FileCopy(fileNameAndLoc, Me.GetTempPath & docRow.DocRef & "." & docRow.ext)
                        Kill(fileNameAndLoc)
                    Else
                        ' Setting the date makes an unchanged row Modified, so the later RowState
                        ' checks will not delete this temp copy.
                        docRow.Last_Modified_Date = Now

                        fileNameAndLoc = EncryptionFileRC2.DecryptFile(fileNameAndLoc & ".enc", True, decrypted)
                        If Not decrypted Then Return False
                        FileCopy(fileNameAndLoc, Me.GetTempPath & docRow.DocRef & "." & docRow.ext)
                    End If

                Else
                    FileCopy(fileNameAndLoc, Me.GetTempPath & docRow.DocRef & "." & docRow.ext)
                End If




            End If
        End If


        'open the file
        Dim fileLocName As String = Me.GetTempPath & docRow.DocRef & "." & docRow.ext


        ' IndexOf is case-sensitive, so only descriptions containing lower-case "mortgage
        ' application" take this route.
        If open AndAlso docRow.ext = "FDF" AndAlso docRow.IsDescriptionNull = False AndAlso docRow.Description.IndexOf("mortgage application") >= 0 Then
            'pdf mortgage form app
            FileCopy(fileLocName, "C:\trigold\apps\app.fdf")
            ' The temp copy is deleted only for rows without pending changes; rows with changes
            ' keep it.
            If docRow.RowState = DataRowState.Unchanged Then
                Kill(fileLocName)
            End If
            ShellandWait("C:\trigold\apps\app.fdf", "")
            Return True
        ElseIf open AndAlso docRow.ext = "MSG" Then
            'open MS mail message
            Try
                ' The fixed name is reused on every open, and the earlier copy was left read-only
                ' below, so its attribute is reset before Kill can remove it.
                If Dir$(getTempFolder() & "temp.msg") <> "" Then
                    SetAttr(getTempFolder() & "temp.msg", vbNormal)
                    Kill(getTempFolder() & "temp.msg")
                End If
                FileCopy(fileLocName, getTempFolder() & "temp.msg")
                If docRow.RowState = DataRowState.Unchanged Then
                    Kill(fileLocName)
                End If
                SetAttr(getTempFolder() & "temp.msg", vbReadOnly)
                ShellandWait(getTempFolder() & "temp.msg", "")
            Catch ex As Exception
                MsgBox("Error - " & ex.Message, MsgBoxStyle.Information, "The Key")
            End Try
            Return True
        ElseIf open AndAlso docRow.ext = "TIF" Then

            ' Same copy pattern as MSG, but Process.Start returns at once instead of waiting for
            ' the viewer.
            Try
                If Dir$(getTempFolder() & "Image.tif") <> "" Then
                    SetAttr(getTempFolder() & "Image.tif", vbNormal)
                    Kill(getTempFolder() & "Image.tif")
                End If
                FileCopy(fileLocName, getTempFolder() & "Image.tif")
                If docRow.RowState = DataRowState.Unchanged Then
                    Kill(fileLocName)
                End If
                SetAttr(getTempFolder() & "Image.tif", vbReadOnly)
                System.Diagnostics.Process.Start(getTempFolder() & "Image.tif")
            Catch ex As Exception
                MsgBox("Error - " & ex.Message, MsgBoxStyle.Information, "The Key")
            End Try
            Return True
        ElseIf open Then


            ' Read-only clients get a read-only temp file, and the check further down skips change
            ' detection for them.
            If ClientReadOnly Then SetAttr(fileLocName, vbReadOnly)

            ' Size and timestamp are captured before opening so the comparison after the viewer
            ' closes can tell whether the file was edited.
            Dim lastSize As Long = FileLen(fileLocName)
            Dim lastModifiedDate As Date = FileDateTime(fileLocName)

            Select Case docRow.ext
                ' Only "DOC" goes to Word here; DOCX and RTF go to Case Else.
                Case "DOC" 'word document
                    Call MSWordFunc(fileLocName, False)


                ' HTM opens read-only and returns at once, so no change detection or temp cleanup
                ' happens for it.
                Case "HTM"
                    Try
                        SetAttr(fileLocName, vbReadOnly)
                        Process.Start(fileLocName)
                    Catch ex As Exception
                        ShowError(ex, "unable to open HTM or PDF file")
                        MsgBox("Error opening file " & ex.Message, MsgBoxStyle.Information, "The Key")
                        Return False
                    End Try

                    Return True
                Case Else


                    'stop this while it's being open (needs to wait till closed)
                    ShellandWait(fileLocName, "")


            End Select

            ' If the file is gone once the viewer closes, nothing can be compared.
            If Dir$(fileLocName) = "" Then
                Return False
            End If

            'if readOnly don't allow save
            Threading.Thread.Sleep(1200) 'brief sleep while the software untouches the file
            If ClientReadOnly = True Then
                Return True
            End If

            ' Either a size or a timestamp difference counts as a change; for example 10240 bytes
            ' before and 10752 after marks the row with the current time and keeps the temp file.
            If lastSize <> FileLen(fileLocName) Or lastModifiedDate <> FileDateTime(fileLocName) Then
                'file changed
                docRow.Item("Last_Modified_Date") = Now
            Else
                ' An untouched file for an unchanged row is removed; a failure to delete only
                ' shows a message.
                If docRow.RowState = DataRowState.Unchanged Then
                    Try
                        Kill(fileLocName)
                    Catch ex As Exception
                        MsgBox("Error deleting temp file " & fileLocName, MsgBoxStyle.Information, "The Key")
                    End Try
                End If
            End If

        End If



        Return True
    End Function


    ''' <summary>
    ''' Rows are marked deleted in the table, not removed from storage here; the array from Select
    ''' stays fixed while Delete runs.
    ''' </summary>
    Public Sub DeleteDocs(ByVal productId As String)
        Dim docRows() As ClientDataSet.DocumentsRow = DB.Documents.Select("ProductId = " & dbS(productId))
        Dim i As Integer

        For i = docRows.Length - 1 To 0 Step -1
            docRows(i).Delete()
        Next
    End Sub

    Public Function GetMortgageCaseAccounts(ByVal productID As String) As DataSet
        ' Clone copies only the schema, so the returned data set holds copies of the matching
        ' account rows.
        Dim resultsDt As DataTable = DB.ClientProductAcc.Clone
        Return ConvertToDataset(DB.ClientProductAcc.Select("[productid] = " & dbS(productID)), resultsDt)
    End Function

    ''' <summary>
    ''' AddressType is written into the filter by its enum name and Applicant by its integer value.
    ''' </summary>
    Public Function GetAddressList(ByVal AddressType As AddressTypes, ByVal Applicant As Applicant) As List(Of ClientDataSet.ClientAddressRow)
        Dim addressesRows As List(Of ClientDataSet.ClientAddressRow) = New List(Of ClientDataSet.ClientAddressRow)
        Dim criteria = String.Format("Address_Type = '{0}' AND  Client = {1}", AddressType, CInt(Applicant))
        Dim allclientAddresses As ClientDataSet.ClientAddressesRow() = DB.ClientAddresses.Select(criteria)

        For Each clientaddress As ClientDataSet.ClientAddressesRow In allclientAddresses
            ' Link rows that are deleted or have no ClientAddressUID are skipped; each remaining
            ' UID may add any number of matching address rows.
            If clientaddress.RowState <> DataRowState.Deleted AndAlso Not clientaddress.IsClientAddressUIDNull Then
                criteria = String.Format("UID ='{0}'", clientaddress.ClientAddressUID)
                Dim results As ClientDataSet.ClientAddressRow() = DB.ClientAddress.Select(criteria)
                addressesRows.AddRange(results)
            End If

        Next
        Return addressesRows
    End Function

    Private Sub AddAddresses(ByRef tempDS As DataSet)
        ' For each address type in enum order, App1 is added before App2, giving at most two
        ' tables per type.
        For Each addressType As AddressTypes In [Enum].GetValues(GetType(AddressTypes))
            AddAddress(addressType, Applicant.App1, tempDS)
            AddAddress(addressType, Applicant.App2, tempDS)
        Next
    End Sub

    Private Sub AddAddress(ByVal addressType As AddressTypes, ByVal applicant As Applicant, ByRef tempDS As DataSet)
        For Each clientAddress As ClientDataSet.ClientAddressesRow In DB.ClientAddresses
            ' Only the first link row whose address is found is used; Exit Sub stops further
            ' matches, which also avoids adding two tables with the same name.
            If clientAddress.Address_Type = addressType.ToString And clientAddress.Client = applicant Then
                Dim clientAdd As ClientDataSet.ClientAddressRow = DB.ClientAddress.FindByClientRefUID(ClientRef, clientAddress.ClientAddressUID)
                If Not IsNothing(clientAdd) Then
                    ' ImportRow copies the row into a schema-only clone, leaving the source row
                    ' and its state untouched.
                    Dim dt As DataTable = DB.ClientAddress.Clone
                    dt.ImportRow(clientAdd)
                    ' Tables are named after the type and applicant, for example "<type>_App1".
                    dt.TableName = addressType.ToString & "_" & applicant.ToString
                    tempDS.Tables.Add(dt)
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Codes are single upper-case letters matched exactly; "m" or an empty string returns
    ''' "unknown".
    ''' </summary>
    Private Function GetFrequencyStringFromLetter(ByVal letter As String) As String
        Select Case letter
            Case "M"
                Return "Monthly"
            Case "W"
                Return "Weekly"
            Case "Q"
                Return "Quarterly"
            Case "A"
                Return "Annually"
            Case "S"
                Return "Single Payment"
            Case Else
                Return "unknown"
        End Select
    End Function

End Class
