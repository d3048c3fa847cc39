' Fills mail-merge text from the dataset the client builds for one product. GetValue resolves one
' <<Table.Field>> token, and replaceText replaces every such token in a block of text. Both read
' only row 0 of each table. replaceText also fills a few fixed placeholders from the loaded client
' record, so the Client passed to the constructor must have Client(0) loaded.
Option Strict On


Public Class MailMerge
    Private clientDS As DataSet

    Private m_dbaClient As Client


    Sub New(ByVal productID As String, ByRef us As SystemData, ByVal cl As Client)
        clientDS = cl.getDataSetForPrint(productID, us)
        m_dbaClient = cl
    End Sub

    ''' <summary>
    ''' "&lt;&lt;Client.Surname_1&gt;&gt;" becomes Tables("Client").Rows(0)("Surname_1"). A missing
    ''' table, column or row shows a message and yields "".
    ''' </summary>
    Function GetValue(ByVal fieldName As String) As String
        Dim value As String
        'remove the angled brackets from around the field name
        fieldName = fieldName.Replace("<<", "")
        fieldName = fieldName.Replace(">>", "")

        'split the fieldnames into a tablename and fieldName
        Dim parts() As String = fieldName.Split(New Char() {"."c})

        'lookup the tablename and fieldName and return the value
        Try
            value = DataAccess.dbnonull(clientDS.Tables(parts(0)).Rows(0).Item(parts(1)))
        Catch ex As Exception
            'usually a fiedname is not found in the driver file
            DataAccess.MsgBox("Mail Merge Field " + fieldName + " Not found", vbInformation, "The Key")
            value = ""
        End Try


        Return value
    End Function

    Function replaceText(ByVal data As String, Optional ByVal encode As Boolean = False) As String
        Dim mergeFld As String
        Dim mergeValue As String
        For Each table As DataTable In clientDS.Tables
            If table.Rows.Count > 0 And table.TableName.StartsWith("Remove") = False Then


                For Each column As DataColumn In table.Columns
                    If column.ColumnName <> "UID" Then
                        ' Tokens are upper-cased and Replace is case-sensitive, so templates must
                        ' write them in upper case, e.g. <<CLIENT.SURNAME_1>>.
                        mergeFld = UCase("<<" & table.TableName & "." & column.ColumnName & ">>")
                        mergeValue = String.Empty
                        If table.Rows.Count > 0 Then
                            If table.Rows(0).Item(column) Is System.DBNull.Value Then
                                mergeValue = ""
                            Else
                                mergeValue = CStr(table.Rows(0).Item(column))
                                ' Only values containing "/" that parse as dates are reformatted
                                ' to the short date form; other values pass through unchanged.
                                If mergeValue.IndexOf("/") <> -1 AndAlso IsDate(mergeValue) Then
                                    mergeValue = CDate(mergeValue).ToShortDateString
                                End If
                            End If
                        End If

                        If encode Then
                            ' Only ampersands are escaped when encode is set.
                            mergeValue = mergeValue.Replace("&", "&amp;")
                        End If
                        data = data.Replace(mergeFld, mergeValue)
                    End If
                Next
            End If

        Next

        ' A single GUID is created per call, so every "$GUID" in the text gets the same value.
        data = data.Replace("$GUID", Guid.NewGuid.ToString)


        ' Dates of birth are written with dashes between year, month and day; a missing date
        ' leaves the placeholder empty.
        If m_dbaClient.DB.Client(0).IsDOB_1Null Then
            data = data.Replace("[DOB1yyyymmdd]", "")
        Else
            data = data.Replace("[DOB1yyyymmdd]", m_dbaClient.DB.Client(0).DOB_1.ToString("yyyy-MM-dd"))
        End If
        If m_dbaClient.DB.Client(0).IsDOB_2Null Then
            data = data.Replace("[DOB2yyyymmdd]", "")
        Else
            data = data.Replace("[DOB2yyyymmdd]", m_dbaClient.DB.Client(0).DOB_2.ToString("yyyy-MM-dd"))
        End If

        If m_dbaClient.isJoint() Then
            data = data.Replace("[Joint/Single]", "Joint")
        Else
            data = data.Replace("[Joint/Single]", "Single")
        End If

        Return data
    End Function


End Class
