/*
 * Reads script files stored as XML and pulls out data from the child elements of the top-level
 * element named "root". FillCommandList turns each such child into a CommandData holding a flat
 * string dictionary, and checks a FormatVersion element against the version given to the
 * constructor. The two static methods each load a file by name and scan the same children for
 * given element and field names, without any reader state. Every method shows a message box and
 * returns false when the file cannot be loaded.
 */
using System;
using System.Collections.Generic;
using System.Xml;
using System.Windows;  // for messagebox

namespace ATXmlReader
{
    public class ATXmlReader
    {
        /// <summary>
        /// Highest FormatVersion that FillCommandList accepts; a larger number in the file makes it
        /// throw.
        /// </summary>
        private int m_currentFormatVersion;
        /// <summary>
        /// Set only when FillCommandList meets a FormatVersion element, so it stays 0 on a new
        /// reader whose file has none.
        /// </summary>
        public int fileVersion { get; set; }
        private string m_xmlFileName;

        public ATXmlReader(string xmlFileName, int currentFormatVersion)
        {
            this.m_currentFormatVersion = currentFormatVersion;
            this.m_xmlFileName = xmlFileName;
        }

        /// <summary>
        /// Appends to the caller's list without clearing it. Returns false only when loading fails,
        /// and true otherwise, even if no "root" element exists.
        /// </summary>
        public bool FillCommandList(System.Collections.Generic.List<CommandData> commandList)
        {
            XmlDocument document = new XmlDocument();
            // With no resolver, external resources such as DTDs or entities are not fetched during
            // Load.
            document.XmlResolver = null;
            try
            {
                // Any load failure, such as a missing file or malformed XML, ends up in the catch
                // below.
                document.Load(m_xmlFileName);
            }
            catch (Exception)
            {
                MessageBox.Show(m_xmlFileName + " is not a valid AT script. No AT commands are loaded", "Error", MessageBoxButton.OK);
                return false;
            }

            // Walks the document's top-level nodes and uses only the one named "root", so the XML
            // declaration and comments are passed over.
            foreach (XmlNode root in document)
            {
                if (root.Name == "root")
                {
                    foreach (XmlNode node in root)
                    {
                        // Only elements are commands; a comment among them has no attributes.
                        if (node.NodeType != XmlNodeType.Element) continue;
                        if (node.Name == "FormatVersion")
                        {
                            // Convert.ToInt32 throws on non-numeric text, and nothing here catches
                            // it.
                            fileVersion = System.Convert.ToInt32(node.InnerText);

                            if (fileVersion > m_currentFormatVersion)
                            {
                                MessageBox.Show("Script file format is newer than is supported by this version of AT.\nNo script data has been read. Please upgrade NetSim\n",
                                                "Error",
                                                MessageBoxButton.OK,
                                                MessageBoxImage.Error);
                                // Elements are handled in document order, so commands placed
                                // before FormatVersion are already in commandList when this
                                // throws.
                                throw new Exception("UnsupportedFileFormat");
                            }
                        }
                        else
                        {
                            // The element name is kept twice: in the CommandData and under the
                            // "COMMAND" key.
                            CommandData data = new CommandData(node.Name);
                            data.dataDictionary.Add("COMMAND", node.Name);

                            // Copies every attribute except ID as a string pair. An attribute
                            // named COMMAND would hit a key that is already present, and
                            // Dictionary.Add throws on that.
                            foreach (XmlAttribute att in node.Attributes)
                            {
                                if (att.Name != "ID")
                                {
                                    data.dataDictionary.Add(att.Name, att.Value);
                                }
                            }

                            // Child names that repeat get a number appended. For three Param
                            // children: Param is free; then Param is taken, so count becomes 1 and
                            // Param1 is added; then Param and Param1 are both taken, so Param2 is
                            // added.
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                string name = childNode.Name;
                                int count = 0;
                                while (data.dataDictionary.ContainsKey(name))
                                {
                                    name = childNode.Name + (++count);
                                }
                                // InnerText joins all text below the child, so nested markup is
                                // flattened.
                                data.dataDictionary.Add(name, childNode.InnerText);
                            }
                            commandList.Add(data);
                        }
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Returns true at the first child named commandField, under an element named
        /// subroutineCommand, whose text matches subscriptName ignoring case. A load failure also
        /// returns false.
        /// </summary>
        public static bool FileHasReferencesToSubscript(string filename, string subroutineCommand, string commandField, string subscriptName)
        {
            XmlDocument document = new XmlDocument();
            document.XmlResolver = null;
            try
            {
                document.Load(filename);
            }
            catch (Exception)
            {
                MessageBox.Show(filename + " is not a valid AT script. References not found", "Error", MessageBoxButton.OK);
                return false;
            }

            foreach (XmlNode root in document)
            {
                if (root.Name == "root")
                {
                    foreach (XmlNode node in root)
                    {
                        if (node.Name == subroutineCommand)
                        {
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                // ToUpper uses the current culture for the case-insensitive
                                // comparison.
                                if ((childNode.Name == commandField) && (childNode.InnerText.ToUpper() == subscriptName.ToUpper()))
                                {
                                    return true;
                                }
                            }
                        }
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Makes one pass over the root's children and appends to each caller list without clearing
        /// it or removing duplicates. Returns true if at least one subroutineCommand element
        /// exists, even one with no parameters.
        /// </summary>
        public static bool GetFieldValues(
            string filename,
            string subroutineCommand,
            string paramField,
            List<string> vals,
            string localVarCommand,
            string varnameString,
            string localVarFile,
            string saveValueCommand,
            string saveValueVarField,
            List<string> localVariables,
            List<string> localVariableFiles,
            string checkEventCommand,
            string tableCommand,
            string taskNameString,
            string setvarCommand,
            string vartypeString,
            string localvartypeString,
            List<string> taskNames,
            string loopCommand,
            string uniqueNameString,
            List<string> collectionList,
            string isLockedString, ref bool isLocked)
        {
            bool found = false;
            // Reset before loading, so a file that fails to load reports unlocked.
            isLocked = false;

            XmlDocument document = new XmlDocument();
            document.XmlResolver = null;
            try
            {
                document.Load(filename);
            }
            catch (Exception)
            {
                MessageBox.Show(filename + " is not a valid AT script. Skipped", "Error", MessageBoxButton.OK);
                return false;
            }

            foreach (XmlNode root in document)
            {
                if (root.Name == "root")
                {
                    foreach (XmlAttribute att in root.Attributes)
                    {
                        if (att.Name == "IsLocked")
                        {
                            // Only the exact, case-sensitive text "True" marks the file as locked.
                            if (att.InnerText == "True")
                            {
                                isLocked = true;
                            }
                        }
                    }

                    foreach (XmlNode node in root)
                    {
                        if (node.Name == subroutineCommand)
                        {
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                // StartsWith also accepts longer names, so paramField "Param"
                                // collects Param, Param1 and Param2 in document order.
                                if (childNode.Name.StartsWith(paramField))
                                {
                                    vals.Add(childNode.InnerText);
                                }
                            }
                            // Set for the element itself, whether or not any parameter child
                            // matched.
                            found = true;
                        }
                        else if (node.Name == localVarCommand)
                        {
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                // The two checks are independent, so one element can add to both
                                // localVariables and localVariableFiles.
                                if ((childNode.Name == varnameString) && (childNode.InnerText != ""))
                                {
                                    localVariables.Add(childNode.InnerText);
                                }
                                if ((childNode.Name == localVarFile) && (childNode.InnerText != ""))
                                {
                                    localVariableFiles.Add(childNode.InnerText);
                                }
                            }
                        }
                        else if ((node.Name == checkEventCommand) || (node.Name == tableCommand))
                        {
                            // Check-event and table commands both add their task names to the same
                            // list.
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                if ((childNode.Name == taskNameString) && (childNode.InnerText != ""))
                                {
                                    taskNames.Add(childNode.InnerText);
                                }
                            }
                        }
                        else if (node.Name == loopCommand)
                        {
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                if ((childNode.Name == uniqueNameString) && (childNode.InnerText != ""))
                                {
                                    collectionList.Add(childNode.InnerText);
                                }
                            }
                        }
                        else if (node.Name == setvarCommand)
                        {
                            // Holds the latest non-empty name seen so far. A type child counts
                            // only if a name child comes before it: with the type child first,
                            // varName is still empty and nothing is added.
                            string varName = "";
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                if ((childNode.Name == varnameString) && (childNode.InnerText != ""))
                                {
                                    varName = childNode.InnerText;
                                }
                                if ((childNode.Name == vartypeString) && (childNode.InnerText == localvartypeString) && (varName != ""))
                                {
                                    localVariables.Add(varName);
                                }
                            }
                        }
                        else if (node.Name == saveValueCommand)
                        {
                            // Each non-empty save-value target is also counted as a local
                            // variable.
                            foreach (XmlNode childNode in node.ChildNodes)
                            {
                                if ((childNode.Name == saveValueVarField) && (childNode.InnerText != ""))
                                {
                                    localVariables.Add(childNode.InnerText);
                                }
                            }
                        }
                    }
                }
            }

            return found;
        }
    }

    /// <summary>
    /// Holds one command's fields as string pairs. When built by FillCommandList, the element name
    /// is under "COMMAND" and attribute and child names are the other keys.
    /// </summary>
    public class CommandData
    {
        public CommandData(string initialCommandName)
        {
            commandName = initialCommandName;
            // Starts empty; the public setter lets callers replace the whole dictionary.
            dataDictionary = new Dictionary<string, string>();
        }
        private String commandName { get; set; }
        public Dictionary<string, string> dataDictionary { get; set; }
    }
}
