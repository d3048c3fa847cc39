/*
 * Sends one SMTP message built from the given sender, recipients, subject and body, and reports
 * the outcome as a returned string instead of throwing.
 */
using System;
using System.Net.Mail;

namespace SourceLibrary
{
    public static class EmailTools
    {
        #region Send Email
        public static String SendEmail(String EmailTo, String EmailCC, String EmailBCC, String EmailFromAddress, String EmailFromName, String EmailSubject, String EmailBody, String MailServerAddress, int MailServerPort)
        {
            // The result stays "OK" only when Send returns; any exception replaces it with that
            // exception's message, so callers must compare against "OK". The To, CC and BCC
            // strings may each hold comma-separated addresses, and an empty CC or BCC is skipped.
            String ReturnString = "OK";
            try
            {
                MailMessage mm = new MailMessage();
                mm.From = new System.Net.Mail.MailAddress(EmailFromAddress, EmailFromName);
                mm.To.Add(EmailTo);
                mm.Subject = EmailSubject;
                mm.Body = EmailBody;
                if (!string.IsNullOrEmpty(EmailCC))
                {
                    mm.CC.Add(EmailCC);
                }
                if (!string.IsNullOrEmpty(EmailBCC))
                {
                    mm.Bcc.Add(EmailBCC);
                }

                SmtpClient sc = new SmtpClient(MailServerAddress, MailServerPort);
                sc.Send(mm);
            }
            catch (Exception Ex)
            {
                ReturnString = Ex.Message;
            }
            return ReturnString;
        }
        #endregion
    }
}
