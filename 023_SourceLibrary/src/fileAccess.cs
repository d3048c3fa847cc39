/*
 * Reads Excel workbooks and delimited text files into tables through the Jet OLE DB provider,
 * looks up keys in "key=value" text, reads a text file into one string and appends INI-style lines
 * to a file. getExcelSheetNames returns bare sheet names, and getDataTableFromXLS adds the "$"
 * back. The three INI writers each append to the end of the file, so a section is built by calling
 * setIniHeading, then setIniValue per entry, then setIniCRLF.
 */
using System;
using System.IO;
using System.Text;
using System.Data;
using System.Data.OleDb;

namespace SourceLibrary
{
    public static class FileAccess
    {
        /// <summary>
        /// Lists sheets from the provider's table schema, where each appears as a TABLE_NAME such
        /// as "Sheet1$" or "'My Sheet$'". It returns null when the schema table is null and an
        /// empty array when anything throws; the finally block closes the connection either way.
        /// </summary>
        public static String[] getExcelSheetNames(String excelFile)
        {
            String[] output;
            OleDbConnection connection = null;
            DataTable dt = null;
            try
            {
                String[] excelSheets;
              
                String connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + excelFile + ";Extended Properties=" + '"' + "Excel 8.0;" + '"';

                connection = new OleDbConnection(connectionString);
                connection.Open();

                dt = connection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, null);
                if (dt == null)
                {
                    return null;
                }
                excelSheets = new String[0];
                String strCurrentSheetName = "";
                int x = 0;
                foreach (DataRow row in dt.Rows)
                {
                    strCurrentSheetName = row["TABLE_NAME"].ToString();
                    // Every '$' and quote is removed wherever it occurs, so "'My Sheet$'" becomes
                    // "My Sheet".
                    strCurrentSheetName = strCurrentSheetName.Replace("$", "");     // remove the '$'
                    strCurrentSheetName = strCurrentSheetName.Replace("'", "");     // remove the '
                    // Drops names ending in "_" or containing "Print_" or "FilterDatabase", the
                    // forms the schema lists for defined names such as Print_Area and
                    // _FilterDatabase.
                    if (!strCurrentSheetName.EndsWith("_")
                        && strCurrentSheetName.Contains("Print_") == false
                        && strCurrentSheetName.Contains("FilterDatabase") == false)
                    {
                        // The array grows by one per kept name, and x is always the next free
                        // slot.
                        Array.Resize<String>(ref excelSheets, excelSheets.Length + 1);
                        excelSheets[x] = strCurrentSheetName;
                        x += 1;
                    }
                }
                output = excelSheets;
            }
            catch (Exception)
            {
                output = new String[0];
            }
            finally
            {
                if (connection != null)
                {
                    connection.Close();
                    connection.Dispose();
                }
                if (dt != null)
                {
                    dt.Dispose();
                }
            }
            return output;

        }

        public static DataTable getDataTableFromXLS(String strFilePath, String strSheetName, String strExtraSQL)
        {
            try
            {
                String ConnectionString = string.Empty;
                // HDR=Yes takes the first row as column names, and IMEX=1 reads mixed-type columns
                // as text.
                ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + strFilePath + ";Extended Properties=" + '"' + "Excel 8.0;HDR=Yes;IMEX=1;MAXSCANROWS=16;" + '"';

                // Sheet "Data" with extra "WHERE [Id] > 5" gives SELECT * FROM [Data$] WHERE [Id]
                // > 5; strExtraSQL is appended as it stands.
                String selectSQL = "SELECT * FROM [" + strSheetName + "$] " + strExtraSQL;
                OleDbConnection objConnection = new OleDbConnection(ConnectionString);
                objConnection.Open();

                OleDbCommand cmd = new OleDbCommand(selectSQL, objConnection);
                OleDbDataAdapter da = new OleDbDataAdapter();

                da.SelectCommand = cmd;
                DataTable dt = new DataTable();

                da.Fill(dt);
                objConnection.Close();
                da = null;
                return dt;
            }
            catch (Exception)
            {
                // A missing file, a missing sheet or any other failure yields an empty table with
                // no columns.
                return new DataTable();
            }

        }

        public static DataTable getDataTableFromCSV(String strFilePath)
        {
            try
            {
                String ConnectionString = string.Empty;
                // The text driver takes the folder as its data source and the file as the table:
                // "C:\in\a.csv" splits into "C:\in\" and "a.csv". With no backslash, LastIndexOf
                // gives -1, so the folder is "" and the whole path becomes the table name.
                String sourceDirectory = strFilePath.Substring(0, strFilePath.LastIndexOf("\\") + 1);
                String fileName = strFilePath.Substring(strFilePath.LastIndexOf("\\") + 1);

                ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + sourceDirectory + ";Extended Properties=" + '"' + "text;HDR=Yes;FMT=Delimited;" + '"';

                OleDbConnection objConnection = new OleDbConnection(ConnectionString);
                objConnection.Open();

                OleDbDataAdapter da = new OleDbDataAdapter("SELECT * FROM " + fileName, objConnection);
                DataTable dt = new DataTable();
                da.Fill(dt);
                objConnection.Close();
                da = null;
                return dt;
            }
            catch (Exception)
            {
                return new DataTable();
            }
        }

        /// <summary>
        /// Returns the value of the first line whose key matches strLookupValue case-insensitively,
        /// or "" when none does. For example, "Red=1\r\nBlue=2" with "blue" gives "2".
        /// </summary>
        public static String getLookupValueFromString(String strLookupData, String strLookupValue)
        {
            String strReplacementValue = "";
            // Only CRLF separates lines, so text joined by bare LF stays one line. Trim applies to
            // the whole text, not to each key.
            String[] lookupDataItems = strLookupData.Trim().Split(new string[] { "\r\n" }, StringSplitOptions.None);

            String strLhs = "";
            String strRhs = "";
            foreach (String strLookupDataItem in lookupDataItems)
            {
                String[] lookupDataItem = strLookupDataItem.Split(new char[1] { '=' });
                // Lines with no '=' or with several, such as "a=b=c", are ignored. Spaces stay in
                // the key, so "Blue = 2" has the key "Blue ".
                if (lookupDataItem.Length == 2)
                {
                    strLhs = lookupDataItem[0];
                    strRhs = lookupDataItem[1];
                    if (strLhs.ToLower() == strLookupValue.ToLower())
                    {
                        strReplacementValue = strRhs;
                        break;
                    }
                }
            }
            return strReplacementValue;
        }

        /// <summary>
        /// Lines are joined with no separator, so line breaks are lost. On a read failure the
        /// result is an error message naming the path.
        /// </summary>
        public static string getStringFromFile(String strFullFilePath)
        {
            String fileContent = "";
            try
            {
                using (StreamReader sr = new StreamReader(strFullFilePath))
                {
                    String line;
                    // Read lines from the file until the end of
                    // the file is reached.
                    while ((line = sr.ReadLine()) != null)
                    {
                        fileContent += line;
                    }
                }
            }
            catch (Exception ex)
            {
                fileContent = "The file could not be read:" + strFullFilePath.ToString() + Environment.NewLine + ex.Message;
            }
            return fileContent;

        }  

        public static void setIniValue(String FileName, String Value, String IniFieldName)
        {
            try
            {
                // OpenWrite creates a missing file and opens it at position 0; the Seek to the end
                // is what turns the write into an append.
                using (FileStream fs = File.OpenWrite(FileName))
                {
                    // GetBytes returns only the encoded text, so no byte-order mark is written.
                    Byte[] title = new UTF8Encoding(true).GetBytes(IniFieldName + "=" + Value + Environment.NewLine);
                    fs.Seek(0, SeekOrigin.End);
                    fs.Write(title, 0, title.Length);
                    fs.Close();
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Appends a section line: "Main" is written as "[Main]" followed by a newline.
        /// </summary>
        public static void setIniHeading(String FileName, String iniHeading)
        {
            try
            {
                using (FileStream fs = File.OpenWrite(FileName))
                {
                        Byte[] title = new UTF8Encoding(true).GetBytes("[" + iniHeading + "]" + Environment.NewLine);
                        fs.Seek(0, SeekOrigin.End);
                        fs.Write(title, 0, title.Length);
                        fs.Close();
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        public static void setIniCRLF(String FileName)
        {
            try
            {
                using (FileStream fs = File.OpenWrite(FileName))
                {
                    Byte[] title = new UTF8Encoding(true).GetBytes(Environment.NewLine);
                    fs.Seek(0, SeekOrigin.End);
                    fs.Write(title, 0, title.Length);
                    fs.Close();
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }
    }
}
