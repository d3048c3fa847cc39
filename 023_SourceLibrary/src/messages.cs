/*
 * Writes timestamped lines to a text log file and entries to the Windows Application event log.
 * Both methods report success as true and any failure as false instead of throwing.
 */
using System;
using System.IO;
using System.Diagnostics;

namespace SourceLibrary
{
    public static class Messages
    {
        public static Boolean writeToLogFile(String strLogFileName, String strLogEntry)
        {
             String strFilePath = @"" + strLogFileName;

            try
            {
                StreamWriter sw = new StreamWriter(strFilePath, true);
                // Each line is DateTime.Now in the current culture's format, a colon, the unpadded
                // millisecond count (7, not 007), " - " and then the entry. The writer opens in
                // append mode and creates the file if it is missing.
                sw.WriteLine(Convert.ToString(DateTime.Now) + ":" + Convert.ToString(DateTime.Now.Millisecond) + " - " + strLogEntry);
                sw.Close();
                return true;
            }
            catch
            {
                return false;
            }
        }

        public static Boolean writeToEventLog(String strAppName, String strLogEntry, String strEntryType)
        {
            try
            {
                EventLog myLog = new EventLog();
                myLog.Source = strAppName;
                myLog.Log = "Application";
                System.Diagnostics.EventLogEntryType myEventLogEntryType;
                // The type word is matched case-insensitively. Any other word returns false
                // without writing, and any exception while writing also returns false.
                if (strEntryType.ToLower() == "error")
                {
                    myEventLogEntryType = System.Diagnostics.EventLogEntryType.Error;
                }
                else if (strEntryType.ToLower() == "warning")
                {
                    myEventLogEntryType = System.Diagnostics.EventLogEntryType.Warning;
                }
                else if (strEntryType.ToLower() == "information")
                {
                    myEventLogEntryType = System.Diagnostics.EventLogEntryType.Information;
                }
                else
                {
                    return false;
                }
                myLog.WriteEntry(strLogEntry, myEventLogEntryType);
                return true;
            }
            catch 
            {
                return false;
            }
        }
    }
}
