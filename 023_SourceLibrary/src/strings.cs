/*
 * Formats strings: pads text to a length, maps booleans or boolean-like text to one of five
 * spellings (optionally negated), doubles apostrophes, decodes UTF-8 bytes, joins lines, and
 * escapes or unescapes the five XML special characters. The four boolean methods share
 * ReturnFormat and one mapping; the string overloads treat "true", "t", "yes" and "y" in any case
 * as true and all other text as false. Several methods return an exception's message in place of a
 * result, so a caller cannot tell that text from a real value.
 */
using System;
using System.Text.RegularExpressions;

namespace SourceLibrary
{
    public static class Strings
    {
        /// <summary>
        /// RTNYN gives y/n, RTNYESNO lowercase yes/no, RTNYesNo capitalised Yes/No, RTNTRUEFALSE
        /// true/false, and RTN10 1/0. Numbering starts at 1, so default(ReturnFormat) is not a
        /// member.
        /// </summary>
        public enum ReturnFormat
        {
            RTNYN = 1,
            RTNYESNO = 2,
            RTNTRUEFALSE = 3,
            RTN10 = 4,
            RTNYesNo = 5
        }

        /// <summary>
        /// Adds chrPadChar one at a time on the chosen side until the length reaches
        /// intTotalLength: "7" with '0', 3 and left padding gives "007". Text already that long or
        /// longer comes back unchanged and is never cut.
        /// </summary>
        public static string padString(string strOldString, char chrPadChar, int intTotalLength, bool boolPadLeft)
        {
            string strNewString = strOldString;
            while (strNewString.Length < intTotalLength)
            {
                if (boolPadLeft)
                { strNewString = chrPadChar + strNewString; }
                else
                { strNewString = strNewString + chrPadChar; }
            }
            return strNewString;
        }

        public static string ConvertBool(bool aBool, ReturnFormat returnFormat)
        {
            string returnString = "";
            // Any ReturnFormat value outside the five members, such as (ReturnFormat)0, falls to
            // default and yields "".
            if (aBool)
            {
                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "Yes";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "yes";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "true";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "y";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "1";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            else
            {
                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "No";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "no";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "false";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "n";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "0";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            return returnString;
        }
        
        // USED WHEN FROM AN XML STRING.
        public static string ConvertBool(string aBool, ReturnFormat returnFormat)
        {
            string returnString = "";
            // Only true, t, yes and y, in any case, count as true. Everything else, including "1",
            // "on" and "", takes the false branch, and aBool must not be null.
            if (aBool.ToLower() == "true" || aBool.ToLower() == "t" ||
               aBool.ToLower() == "yes" || aBool.ToLower() == "y")
            {
                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "Yes";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "yes";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "true";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "y";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "1";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            else
            {
                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "No";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "no";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "false";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "n";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "0";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            return returnString;
        }

        public static string NegateBool(bool aBool, ReturnFormat returnFormat)
        {
            string returnString = "";
            // Returns the spelling of !aBool, so NegateBool(true, RTNYN) gives "n".
            if (aBool)
            {

                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "No";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "no";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "false";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "n";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "0";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            else
            {
                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "Yes";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "yes";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "true";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "y";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "1";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            return returnString;
        }

        // USED WHEN FROM AN XML STRING.
        public static string NegateBool(string aBool, ReturnFormat returnFormat)
        {
            string returnString = "";
            // Uses the same truthy set as the string ConvertBool, so "1" reads as false and is
            // negated to true: NegateBool("1", RTN10) gives "1".
            if (aBool.ToLower() == "true" || aBool.ToLower() == "t" ||
               aBool.ToLower() == "yes" || aBool.ToLower() == "y")
            {
                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "No";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "no";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "false";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "n";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "0";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            else
            {
                switch (returnFormat)
                {
                    case ReturnFormat.RTNYesNo:
                        returnString = "Yes";
                        break;
                    case ReturnFormat.RTNYESNO:
                        returnString = "yes";
                        break;
                    case ReturnFormat.RTNTRUEFALSE:
                        returnString = "true";
                        break;
                    case ReturnFormat.RTNYN:
                        returnString = "y";
                        break;
                    case ReturnFormat.RTN10:
                        returnString = "1";
                        break;
                    default:
                        returnString = "";
                        break;
                }
            }
            return returnString;
        }

        /// <summary>
        /// Doubles every single quote, so "O'Brien" becomes "O''Brien". Empty text is returned as
        /// it is, and on an exception its message is returned instead.
        /// </summary>
        public static string EscapeApostrophes(string strTemp)
        {
            try
            {
                if (strTemp != "")
                {
                    strTemp = Regex.Replace(strTemp, @"'", @"''");
                }

                return strTemp;
            }
            catch (Exception Ex)
            {
                return Ex.Message;
            }
        }

        /// <summary>
        /// Decodes the bytes as UTF-8. This encoder replaces invalid sequences with U+FFFD rather
        /// than throwing, and a null array yields the exception's message.
        /// </summary>
        public static string UTF8ByteArrayToString(Byte[] characters)
        {
            try
            {
                System.Text.UTF8Encoding encoding = new System.Text.UTF8Encoding();
                String constructedString = encoding.GetString(characters);
                return (constructedString);
            }
            catch (Exception Ex)
            {
                return Ex.Message;
            }
        }

        /// <summary>
        /// ("", "b") gives "b", and ("a", "b") gives "a", Environment.NewLine and "b". A null
        /// existing string is not "", so the result starts with a newline.
        /// </summary>
        public static String AppendNewLine(String strExistingString, String strNewLine)
        {
            if (strExistingString == "")
            {
                return strNewLine;
            }
            else
            {
                return (strExistingString + System.Environment.NewLine + strNewLine);
            }
        }

        public static String EscapeXml(String s)
        {
            String xmlString = s;

            // Ampersands are replaced first so the "&" in entities added afterwards is not escaped
            // again: "<a&b>" becomes "&lt;a&amp;b&gt;", whereas replacing & last would turn "&lt;"
            // into "&amp;lt;". Null and "" pass through unchanged.
            if (!string.IsNullOrEmpty(xmlString))
            {
                // order matters
                xmlString = xmlString.Replace("&", "&amp;");
                xmlString = xmlString.Replace("<", "&lt;");
                xmlString = xmlString.Replace(">", "&gt;");
                xmlString = xmlString.Replace("\"", "&quot;");
                xmlString = xmlString.Replace("'", "&apos;");
            }

            return xmlString;
        }

        public static String UnescapeXml(String s)
        {
            String xmlString = s;

            // "&amp;" is replaced last so each entity is unescaped only once: "&amp;lt;" becomes
            // "&lt;", not "<", which reverses EscapeXml exactly.
            if (!string.IsNullOrEmpty(xmlString))
            {
                // order matters
                xmlString = xmlString.Replace("&apos;", "'");
                xmlString = xmlString.Replace("&quot;", "\"");
                xmlString = xmlString.Replace("&gt;", ">");
                xmlString = xmlString.Replace("&lt;", "<");
                xmlString = xmlString.Replace("&amp;", "&");
            }

            return xmlString;
        }
    }
}
