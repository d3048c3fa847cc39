' Builds an input file for an external forms loader and then starts the loader. Export reads the
' EnForms mapping rows in SEQ order and writes one "F1,tag,value" line per row. The value comes
' from a MailMerge field, optionally translated through Mappings.LookupValue, or from the row's
' fixed SetValue. The constructor must run first, because it creates the Mappings and MailMerge
' objects that Export depends on.
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.Win32
Imports crmDBA
Imports Independentsoft.Webdav.Exchange
Imports System.Data.OleDb

Public Class EnForm

  Private m_StartupPath As String
  ''' <summary>
  ''' Opened on the startup path's config folder and used twice: once to read the EnForms rows and
  ''' once to translate merge values.
  ''' </summary>
  Private map As Mappings
  ''' <summary>
  ''' Supplies merge-field values for the product, user and client passed to the constructor.
  ''' </summary>
  Private mmerge As MailMerge
  Private m_ProductID As String

  ''' <summary>
  ''' Lines are joined with vbCrLf, so a row with DataTag "Name" whose merge value is "Smith" and
  ''' has no mapping table produces "F1,Name,Smith". Any failure shows a message and returns before
  ''' the loader is started.
  ''' </summary>
  Public Sub Export(ByVal productId As String)
    Dim strSQL As String
    Dim dr As DataRow
    Dim ds As DataSet

    Dim dataFile As String
    Dim output As String
    Dim DataTag As String
    Dim mergeField As String
    Dim fieldValue As String
    Dim invalueDate As Date

    strSQL = "SELECT EnForms.* FROM(EnForms) ORDER BY EnForms.SEQ"
    ds = map.getDS(strSQL)
    ' Mappings.getDS reports its own errors and returns an empty DataSet instead of throwing, so a
    ' failed query shows up here as zero tables.
    If ds.Tables.Count = 0 Then
      MsgBox("Error reading the EnForms mappings", MsgBoxStyle.Information, "The Key")
      Exit Sub
    End If
    output = String.Empty
    dataFile = RegValue(RegistryHive.LocalMachine, "SOFTWARE\BellaTia\Client Care Desktop\EnformsLoader", "Input File Path")
    Dim ProgramPath As String = RegValue(RegistryHive.LocalMachine, "SOFTWARE\BellaTia\Client Care Desktop\EnformsLoader", "Input File Path")

    If dataFile = "" Then
      MsgBox("Error starting EnForms application, no registry key found, please check enforms is installed correctly", MsgBoxStyle.Information, "The Key")
      Exit Sub
    End If
    For Each dr In ds.Tables(0).Rows
      DataTag = dr.Item("DataTag")
      ' Rows with a MergeField take their value from merge data. Other rows use SetValue as a
      ' literal, which may be empty.
      If dbnonull(dr.Item("MergeField")) <> "" Then
        mergeField = GetMergeField(dbnonull(dr.Item("MergeField")))
        If dbnonull(dr.Item("Mapping_Table")) = "" Then
          ' Date-looking merge values are parsed with the current culture and rewritten as
          ' dd/MM/yyyy, so the loader gets one date layout. Values sent through a mapping table
          ' skip this step.
          If IsDate(mergeField) Then
            invalueDate = mergeField
            mergeField = invalueDate.ToString("dd/MM/yyyy")
          End If
          output = output & "F1," & DataTag & "," & mergeField & vbCrLf

        Else
          ' The lookup returns "" when nothing matches, so that row becomes "F1,tag," with an
          ' empty value.
          output = output & "F1," & DataTag & "," & map.LookupValue(dbnonull(dr.Item("Mapping_Table")), mergeField, dbnonull(dr.Item("Mapping_Input")), dbnonull(dr.Item("Mapping_Output"))) & vbCrLf
        End If
      Else
        fieldValue = dbnonull(dr.Item("SetValue"))
        output = output & "F1," & DataTag & "," & fieldValue & vbCrLf
      End If

    Next dr

    ' The loader is only started after the input file has been written.
    If Not SaveTextToFile(output, dataFile, "") Then
      MsgBox("Error writing the EnForms input file, please check the input file path", MsgBoxStyle.Information, "The Key")
      Exit Sub
    End If


    Try
      ' Launched with the "save" argument and not waited on.
      Process.Start("C:\Program Files\EnForms\EnformsLoader.exe", "save")
    Catch ex As Exception
      MsgBox("Error starting Enforms, please check it is installed correctly", MsgBoxStyle.Information, "The Key")
      Exit Sub
    End Try

  End Sub

  Private Function GetMergeField(ByVal name As String) As String
    GetMergeField = mmerge.GetValue(name)
  End Function

  Public Sub getDS(ByVal strSQL As String)
    Dim ds As DataSet = Nothing

    Dim dbConn As IDbConnection = New OleDb.OleDbConnection("")
    dbConn.Open()


    Dim da As IDbDataAdapter
    da = New OleDbDataAdapter()
    da.SelectCommand = New OleDbCommand(strSQL, dbConn)
    da.Fill(ds)

  End Sub

  Public Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
    Return DataAccess.GetFileContents(FullPath, ErrInfo)
  End Function

  ' Save Data to Text File with Error if couldn't save

  Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
    ' Every exception is caught, so the return value is the caller's only sign of failure.
    Return DataAccess.SaveTextToFile(strData, FullPath, ErrInfo)
  End Function

  ''' <summary>
  ''' Mappings opens its database here, and MailMerge is bound to this product, user and client for
  ''' every later Export.
  ''' </summary>
  Public Sub New(ByVal startupPath As String, ByRef user As SystemData, ByRef cd As Client, ByVal ProductID As String)
    m_ProductID = ProductID
    m_StartupPath = startupPath
    map = New Mappings(m_StartupPath)
    mmerge = New MailMerge(m_ProductID, user, cd)
  End Sub

End Class
