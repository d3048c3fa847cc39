using System;
using System.Xml;
using System.Data;
using System.IO;

namespace SourceLibrary
{
    /// <summary>
    /// XPath helpers on XmlDocument. Most catch errors and return an exception message, "", "NULL"
    /// or an empty document, so callers cannot tell those results apart from real data.
    /// </summary>
    public static class XmlTools
    {
        #region DataSet / Xml Conversion

        /// <summary>
        /// Converts an unstructured Dataset to an XMLDocument Object.
        /// </summary>
        /// <param name="aDataSet">An unstructured Dataset Object</param>
        public static XmlDocument ConvertDataSetToXML(DataSet aDataSet)
        {
            try
            {
                StringWriter stringWriter = new StringWriter();
                aDataSet.WriteXml(stringWriter);
                stringWriter.Close();

                XmlDocument tempXMLDoc = new XmlDocument();
                tempXMLDoc.LoadXml(stringWriter.ToString());
                return tempXMLDoc;
            }
            catch (Exception)
            {
                return new XmlDocument();
            }   
        }

        #endregion

        #region Get Elements
        /// <summary>
        /// Returns the contents of the XML Element (XMLNode) specified as an XML string.
        /// </summary>
        /// <param name="StartNode">XPath expression that is used to select the required element. The required XPath expression - /Row/StyleAttributes/Style/Color</param>
        public static String GetXMLValue(String StartNode, XmlNode myNode)
        {
            try
            {
                XmlDocument myDoc = new XmlDocument();
                myDoc.LoadXml(myNode.OuterXml);
                return GetXMLValue(StartNode, myDoc);
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
        }

        /// <summary>
        /// Returns the contents of the XML Element (XMLDoc) specified as an XML string.
        /// </summary>
        /// <param name="StartNode">XPath expression that is used to select the required element. The required XPath expression - /Row/StyleAttributes/Style/Color</param>
        public static String GetXMLValue(String StartNode, XmlDocument myDoc)
        {
            try
            {
                XmlNode result = myDoc.SelectSingleNode(StartNode);

                // Returns the text of the first match, or "" when nothing matches.
                if (result == null || result.InnerText == "")
                {
                    return "";
                }
                else
                {
                    return (result.InnerText);
                }
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
        }

        /// <summary>
        /// Returns the contents of the XML attribute (XMLNode) specified as an XML string.
        /// </summary>
        /// <param name="StartNode">XPath expression that is used to select the required element. The required XPath expression - /Row/StyleAttributes/Style/Color</param>
        /// <param name="AttributeName">The name of the XML attribute as a String</param>
        public static String GetXMLAttributeValue(String StartNode, String AttributeName, XmlNode myNode)
        {
            try
            {
                XmlDocument myDoc = new XmlDocument();
                myDoc.LoadXml(myNode.OuterXml);
                return GetXMLAttributeValue(StartNode, AttributeName, myDoc);
            }
            catch (Exception ex)
            {
                return ex.ToString();
            }
        }

        /// <summary>
        /// Returns the contents of the XML attribute (XMLDocument) specified as an XML string.
        /// </summary>
        /// <param name="StartNode">XPath expression that is used to select the required element. The required XPath expression - /Row/StyleAttributes/Style/Color</param>
        /// <param name="AttributeName">The name of the XML attribute as a String</param>
        public static String GetXMLAttributeValue(String StartNode, String AttributeName, XmlDocument myDoc)
        {
            String returnString = "";
            try
            {
                returnString = myDoc.SelectSingleNode(StartNode)?.Attributes?.GetNamedItem(AttributeName)?.ToString() ?? "";
                returnString = myDoc.SelectSingleNode(StartNode + "/@" + AttributeName)?.InnerText ?? "";
                return returnString;
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
        }

        /// <summary>
        /// Identifies whether the requested node path (XMLNode) exists.
        /// </summary>
        /// <param name="TargetNode">XPath expression that is used to select the required element. The required XPath expression - /Row/StyleAttributes/Style/Color</param>
        public static bool XMLTagExists(String TargetNode, XmlNode myNode)
        {
            if (myNode.SelectSingleNode(TargetNode) != null)
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Identifies whether the requested node path (XMLDocument) exists.
        /// </summary>
        /// <param name="TargetNode">XPath expression that is used to select the required element. The required XPath expression - /Row/StyleAttributes/Style/Color</param>
        public static bool XMLTagExists(String TargetNode, XmlDocument myDoc)
        {
            if (myDoc.SelectSingleNode(TargetNode) != null)
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Returns the inner XML for the requested node path (XMLDocument) as a String, or "NULL" when the node is not found.
        /// </summary>
        /// <param name="TargetNode">XPath expression that is used to select the required element. The required XPath expression - /Row/StyleAttributes/Style/Color</param>
        public static String GetInnerXML(String TargetNode, XmlDocument myDoc)
        {
            try
            {
                XmlNode targetXmlNode = myDoc.SelectSingleNode(TargetNode);
                if (targetXmlNode != null)
                {
                    return targetXmlNode.InnerXml;
                }
                else
                {
                    return "NULL";
                }
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
        }

        #endregion

        #region General


        /// <summary>
        /// Works on a copy, so myDoc is left unchanged. When NodePath matches nothing, AppendChild
        /// on null throws and an empty document is returned.
        /// </summary>
        public static XmlDocument AddThisNode(String NodePath, String NodeName, String NodeValue, XmlDocument myDoc)
        {
            try
            {
                XmlDocument myClonedDoc = new XmlDocument();
                myClonedDoc.LoadXml(myDoc.OuterXml);

                XmlNode parentNode = myClonedDoc.SelectSingleNode(NodePath);
                XmlElement childNode = myClonedDoc.CreateElement(NodeName);
                childNode.InnerText = NodeValue;
                parentNode.AppendChild(childNode);

                return myClonedDoc;
            }
            catch (Exception)
            {
                return new XmlDocument();
            }

        }

        /// <summary>
        /// Creates a new element with the given value and appends it to the supplied parent element.
        /// </summary>
        /// <param name="xmlDoc">The XML Document used to create the new element.</param>
        /// <param name="pNode">The parent element the new element is appended to.</param>
        /// <param name="nodeName">The name of the new element.</param>
        /// <param name="nodeValue">The text value of the new element.</param>
        public static XmlElement AddNode(
            XmlDocument xmlDoc,
            XmlElement pNode,
            string nodeName,
            string nodeValue)
        {
            try
            {
                XmlElement cNode = xmlDoc.CreateElement(nodeName);
                pNode.AppendChild(cNode);
                cNode.InnerText = nodeValue;
                return cNode;
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// Identifies whether or not a supplied xml node contains any child nodes.
        /// </summary>
        /// <param name="myNode">The XmlNode to check.</param>
        public static bool NodeHasChildNodes(XmlNode myNode)
        {
            try
            {
                Type myType = typeof(XmlNode);
                if (myType.IsInstanceOfType(myNode))
                {
                    if (myNode.HasChildNodes)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
                else
                { return false; }
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Counts every node the path matches, not the children of one node. An invalid XPath
        /// returns 0.
        /// </summary>
        public static int GetNumberOfChildNodes(string StartNode, XmlDocument myDoc)
        {
            try
            {
                return myDoc.SelectNodes(StartNode).Count;
            }
            catch (Exception)
            {
                return 0;
            }
        }
        /// <summary>
        /// Compares without regard to case. Two missing tags match because both give "".
        /// </summary>
        public static Boolean DoTheseTagsMatch(string TagName, XmlDocument myDoc1, XmlDocument myDoc2)
        {
            if (XmlTools.GetXMLValue(TagName, myDoc1).ToLower() == XmlTools.GetXMLValue(TagName, myDoc2).ToLower())
                { return true; }
            else
            { return false; }
        }

        /// <summary>
        /// Replace a node with a new value, or add the node when it does not exist yet.
        /// </summary>
        /// <param name="NodePath">The xPath of the Node to be replaced.</param>
        /// <param name="NodeName">The actual Name of the node to be replaced.</param>
        /// <param name="NewValue">The new Value of the node to replace the CurrentValue.</param>
        /// <param name="myDoc">The XMLDocument object to compare NodePath/NodeName against</param>
        /// <param name="RemoveExistingMatchesFirst">Whether all nodes with this name are removed from the document first.</param>
        public static XmlDocument ReplaceNode(string NodePath, string NodeName, String NewValue, XmlDocument myDoc,bool RemoveExistingMatchesFirst)
        {
            try
            {
                if (RemoveExistingMatchesFirst)
                {
                    XmlNode pathForDel = myDoc.SelectSingleNode("//" + NodeName);
                    while (pathForDel != null)
                    {
                        pathForDel.ParentNode.RemoveChild(pathForDel);
                        pathForDel = myDoc.SelectSingleNode("//" + NodeName);
                    }
                }

                String tempDoc = myDoc.OuterXml;
                XmlDocument resultDoc = new XmlDocument();
                if (XmlTools.XMLTagExists(NodePath + NodeName, myDoc))
                {
                    // The copy's element at NodePath takes the new value, escaped as text, whatever
                    // attributes it has; no other element of that name changes.
                    resultDoc.LoadXml(tempDoc);
                    resultDoc.SelectSingleNode(NodePath + NodeName).InnerText = NewValue;
                }
                else
                {
                    // NodePath ends in the '/' that joins it to NodeName; the parent's own path has none.
                    resultDoc = XmlTools.AddThisNode(NodePath.TrimEnd('/'), NodeName, NewValue, myDoc);
                }
                return resultDoc;
            }
            catch (Exception) 
            {
                return new XmlDocument();
            }
        }

        /// <summary>
        /// Converts an XML boolean value (True/T/Yes/Y counts as true, anything else as false) into a readable format (true/false; y/n; Yes/No; 1/0)
        /// </summary>
        /// <param name="NodePath">The xPath of the Node to be converted.</param>
        /// <param name="NodeName">The actual Name of the node to be replaced.</param>
        /// <param name="myDoc">The XMLDocument object to compare NodePath/NodeName against</param>
        /// <param name="returnFormat">The format of the converted Bool.</param>
        public static XmlDocument ConvertThisNode(string NodePath, string NodeName, XmlDocument myDoc, Strings.ReturnFormat returnFormat)
        {
            XmlNode n;

            try
            {
                XmlDocument resultDoc = new XmlDocument();
                string tempDoc = myDoc.OuterXml;
                String currentVal = "";
                String replacementVal = "";

                n = myDoc.SelectSingleNode(NodePath + NodeName);
                currentVal = n.InnerText;
                replacementVal = Strings.ConvertBool(n.InnerText, returnFormat);

                resultDoc.LoadXml(tempDoc);

                n = resultDoc.SelectSingleNode(NodePath + NodeName);
                n.InnerText = replacementVal;
                currentVal = n.InnerText;

                return resultDoc;
            }
            catch (Exception)
            {
                return new XmlDocument();
            }
        }

        /// <summary>
        /// Inverts an XML boolean value: True/T/Yes/Y becomes "false", any other value becomes "true".
        /// </summary>
        /// <param name="NodePath">The xPath of the Node to be inverted.</param>
        /// <param name="NodeName">The actual Name of the node to be replaced.</param>
        /// <param name="myDoc">The XMLDocument object to compare NodePath/NodeName against</param>
        public static XmlDocument InvertThisNode(string NodePath, string NodeName, XmlDocument myDoc)
        {
            XmlNode n;

            try
            {
                XmlDocument resultDoc = new XmlDocument();
                string tempDoc = myDoc.OuterXml;
                String currentVal = "";
                String replacementVal = "";

                n = myDoc.SelectSingleNode(NodePath + NodeName);
                currentVal = n.InnerText;
                replacementVal = Strings.NegateBool(n.InnerText, Strings.ReturnFormat.RTNTRUEFALSE);

                resultDoc.LoadXml(tempDoc);

                n = resultDoc.SelectSingleNode(NodePath + NodeName);
                n.InnerText = replacementVal;
                currentVal = n.InnerText;

                return resultDoc;

            }
            catch (Exception)
            {
                return new XmlDocument();
            }
        }

        #endregion
    }
}
