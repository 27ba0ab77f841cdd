/*
 * Runs the configured jobs. clsXmlFile loads InventorJobs.xml into ten node lists, one per event
 * and timing, and clsCheckApps walks the list it is given for one document. A job element is
 * picked when its trimmed DocumentType attribute is a case-insensitive substring of the document's
 * DocumentTypeEnum name. Its first child can add a condition: a named property in property set 4
 * must equal RunIfValue. An iLogicJob element hands its Name to runiLogicRuleExt, and a RunButton
 * element executes a command through the command manager. The before and after walks use identical
 * logic, and each stores the application in _oApp, which execButton reads.
 */
using System;
using System.Linq;
using System.Xml;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using Inventor;

namespace OBREREN.Cad.iLogicAddIn
{
    internal partial class clsCheckApps
    {
        /// <summary>
        /// Written by each checkJobsToDo* call before any job runs, because execButton takes the
        /// command manager from here rather than from a parameter.
        /// </summary>
        private Inventor.Application _oApp = null;

        /// <summary>
        /// Does nothing when the document is null or the list is null or has no children; the null
        /// document check comes before _oApp is updated.
        /// </summary>
        internal void checkJobsToDoBefore(Inventor.Application oApp, Inventor._Document oDoc, XmlNode xListBefore)
        {
            if (oDoc == null) return;
            else _oApp = oApp;

            if (xListBefore == null || xListBefore.ChildNodes.Count == 0) return;

            Debug.Print("JOBS BEFORE");
            // ChildNodes may include comments or whitespace nodes; nodes that are not elements or
            // have no DocumentType attribute are skipped.
            for (int k = 0; k < xListBefore.ChildNodes.Count; k++)
            {
                XmlNode aNode = xListBefore.ChildNodes[k];
                if (aNode.NodeType != XmlNodeType.Element || aNode.Attributes.GetNamedItem("DocumentType") == null) continue;
                bool bRunNode = true;

                // If reading DocumentType throws, the name "kNoDocument" is used, so only
                // DocumentType values contained in that name still match.
                DocumentTypeEnum eDocType = Inventor.DocumentTypeEnum.kNoDocument;
                try
                {
                    eDocType = oDoc.DocumentType;
                }
                catch { }

                // Both sides are lowercased and the attribute is trimmed. For example,
                // DocumentType=" Part " becomes "part" and matches any type name containing
                // "part". The second test rejects blank values, since "" is contained in every
                // string.
                if (eDocType.ToString().ToLower().Contains(aNode.Attributes.GetNamedItem("DocumentType").Value.Trim().ToLower()) && aNode.Attributes.GetNamedItem("DocumentType").Value.Trim() != "")
                {
                    XmlNode xTest = null;
                    try
                    {
                        // If there is no first child, or it lacks a UserProperty attribute, the
                        // resulting exception is swallowed and bRunNode stays true, so the job
                        // runs unconditionally. A blank UserProperty has the same effect.
                        xTest = aNode.ChildNodes[0];
                        Debug.Print(xTest.Attributes.GetNamedItem("UserProperty").Value + "   PropValue: " + xTest.Attributes.GetNamedItem("RunIfValue").Value);
                        if (xTest.Attributes.GetNamedItem("UserProperty").Value.Trim() != "")
                        {
                            string sProp = xTest.Attributes.GetNamedItem("UserProperty").Value;
                            try
                            {
                                // Index 4 of the document's property sets is searched for the
                                // property named in UserProperty. A missing property, a missing
                                // set or a value that is not a string lands in the catch and
                                // blocks the job.
                                string sCurrentValue = oDoc.PropertySets[4][sProp].Value;
                                // The comparison is exact and case-sensitive: with
                                // RunIfValue="Released", a property value of "released" keeps the
                                // job from running.
                                if (sCurrentValue != xTest.Attributes.GetNamedItem("RunIfValue").Value) bRunNode = false;
                            }
                            catch
                            {
                                bRunNode = false;
                            }
                        }
                    }
                    catch { }



                    // Element names are compared case-insensitively. Elements with any other name
                    // pass the type and condition checks but run nothing.
                    if (aNode.Name.ToLower() == "ilogicjob")
                    {
                        Debug.Print(aNode.Attributes.GetNamedItem("Name").Value + "   Doc-Type:" + aNode.Attributes.GetNamedItem("DocumentType").Value);
                        if (bRunNode) runiLogicRuleExt(aNode.Attributes.GetNamedItem("Name").Value, oDoc);
                    }
                    if (aNode.Name.ToLower() == "runbutton")
                    {
                        Debug.Print(aNode.Attributes.GetNamedItem("ButtonInternalName").Value + "   Doc-Type:" + aNode.Attributes.GetNamedItem("DocumentType").Value);
                        // The command runs through _oApp, which this method set at its start.
                        if (bRunNode) execButton(aNode.Attributes.GetNamedItem("ButtonInternalName").Value, oDoc);
                    }
                }
            }
        }
        /// <summary>
        /// Same steps as checkJobsToDoBefore, applied to an after-list. Changes to the matching or
        /// condition rules have to be made in both methods to keep the phases alike.
        /// </summary>
        internal void checkJobsToDoAfter(Inventor.Application oApp, Inventor._Document oDoc, XmlNode xListAfter)
        {
            if (oDoc == null) return;
            else _oApp = oApp;

            if (xListAfter == null || xListAfter.ChildNodes.Count == 0) return;

            Debug.Print("JOBS AFTER");
            for (int k = 0; k < xListAfter.ChildNodes.Count; k++)
            {
                XmlNode aNode = xListAfter.ChildNodes[k];
                if (aNode.NodeType != XmlNodeType.Element || aNode.Attributes.GetNamedItem("DocumentType") == null) continue;
                bool bRunNode = true;

                DocumentTypeEnum eDocType = Inventor.DocumentTypeEnum.kNoDocument;
                try
                {
                    eDocType = oDoc.DocumentType;
                }
                catch { }

                // Same substring rule as in the before walk: a trimmed, lowercased, non-blank
                // DocumentType must appear inside the lowercased DocumentTypeEnum name.
                if (eDocType.ToString().ToLower().Contains(aNode.Attributes.GetNamedItem("DocumentType").Value.Trim().ToLower()) && aNode.Attributes.GetNamedItem("DocumentType").Value.Trim() != "")
                {
                    XmlNode xTest = null;
                    try
                    {
                        // A missing first child or UserProperty attribute leaves bRunNode true,
                        // just as in the before walk.
                        xTest = aNode.ChildNodes[0];
                        Debug.Print(xTest.Attributes.GetNamedItem("UserProperty").Value + "   PropValue: " + xTest.Attributes.GetNamedItem("RunIfValue").Value);
                        if (xTest.Attributes.GetNamedItem("UserProperty").Value.Trim() != "")
                        {
                            string sProp = xTest.Attributes.GetNamedItem("UserProperty").Value;
                            try
                            {
                                // Any failure to read the property at index 4 blocks the job,
                                // while a value that reads but differs from RunIfValue fails the
                                // exact comparison.
                                string sCurrentValue = oDoc.PropertySets[4][sProp].Value;
                                if (sCurrentValue != xTest.Attributes.GetNamedItem("RunIfValue").Value) bRunNode = false;
                            }
                            catch
                            {
                                bRunNode = false;
                            }
                        }
                    }
                    catch { }


                    if (aNode.Name.ToLower() == "ilogicjob")
                    {
                        Debug.Print(aNode.Attributes.GetNamedItem("Name").Value + "   Doc-Type:" + aNode.Attributes.GetNamedItem("DocumentType").Value);
                        if (bRunNode) runiLogicRuleExt(aNode.Attributes.GetNamedItem("Name").Value, oDoc);
                    }
                    if (aNode.Name.ToLower() == "runbutton")
                    {
                        Debug.Print(aNode.Attributes.GetNamedItem("ButtonInternalName").Value + "   Doc-Type:" + aNode.Attributes.GetNamedItem("DocumentType").Value);
                        if (bRunNode) execButton(aNode.Attributes.GetNamedItem("ButtonInternalName").Value, oDoc);
                    }
                }
            }
        }

        /// <summary>
        /// Looks the control definition up by its internal name in the ControlDefinitions of _oApp.
        /// A failed lookup throws into the empty catch, leaving oControl null, which is reported
        /// with a message box instead of an exception. A null document or a blank name returns
        /// before any lookup.
        /// </summary>
        private void execButton(string sIntName, Inventor.Document oCurrentDoc)
        {
            if (oCurrentDoc == null) return;

            if (sIntName.Trim() == "") return;
            ControlDefinition oControl = null;
            try
            {
                // The string is passed as the VARIANT index of ControlDefinitions, which selects
                // the definition by name.
                oControl = _oApp.CommandManager.ControlDefinitions[sIntName];
            }
            catch { }
            if (oControl != null) oControl.Execute();
            else System.Windows.Forms.MessageBox.Show("Der Command-Button '" + sIntName + "' konnte nicht gefunden werden", "Error: Button", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
        }
    }

    internal class clsXmlFile
    {
        private string sAppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) + "\\";

        /// <summary>
        /// Each field holds the element for one event under TimingBefore, whose child elements are
        /// the jobs. A field stays null when the file, the section or the element is missing, and
        /// the check methods treat null as an empty list.
        /// </summary>
        internal XmlNode xBeforeOnNew = null;
        internal XmlNode xBeforeOnOpen = null;
        internal XmlNode xBeforeOnActivate = null;
        internal XmlNode xBeforeOnSave = null;
        internal XmlNode xBeforeOnClose = null;

        /// <summary>
        /// Same layout for the TimingAfter section; the event handlers in StandardAddInServer pick
        /// one field per event and phase.
        /// </summary>
        internal XmlNode xAfterOnNew = null;
        internal XmlNode xAfterOnOpen = null;
        internal XmlNode xAfterOnActivate = null;
        internal XmlNode xAfterOnSave = null;
        internal XmlNode xAfterOnClose = null;

        /// <summary>
        /// A missing file produces only an informational message, and all ten lists stay null.
        /// XmlDocument.Load does not catch parse errors, so a malformed file throws to the caller,
        /// which is Activate.
        /// </summary>
        internal void readXML(string sFileName)
        {
            string sConfigFile = sFileName;
            if (!System.IO.File.Exists(sConfigFile))
            {
                System.Windows.Forms.MessageBox.Show("Die Datei '" + sConfigFile + "' fehlt. iLogic und AddIns können nicht ausgeführt werden.", "Error: XML-Datei fehlt", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
            else
            {
                XmlDocument XMLfile = new XmlDocument();
                // With no resolver, Load does not fetch external DTDs or entities that the file
                // refers to.
                XMLfile.XmlResolver = null;
                XMLfile.Load(sConfigFile);

                //-------------BEFORE---------------
                XmlNode xBeforeSection = XMLfile.SelectSingleNode("InventorJobs//TimingBefore");
                // If the TimingBefore section is absent, the before lists stay null.
                if (xBeforeSection != null)
                {
                    // SelectSingleNode returns only the first direct child of this name, so a
                    // second OnNewDocument element in the same section is never read.
                    xBeforeOnNew = xBeforeSection.SelectSingleNode("OnNewDocument");
                    xBeforeOnOpen = xBeforeSection.SelectSingleNode("OnOpenDocument");
                    xBeforeOnActivate = xBeforeSection.SelectSingleNode("OnActivateDocument");
                    xBeforeOnSave = xBeforeSection.SelectSingleNode("OnSaveDocument");
                    xBeforeOnClose = xBeforeSection.SelectSingleNode("OnCloseDocument");
                }

                //---------------AFTER-------------------
                XmlNode xAfterSection = XMLfile.SelectSingleNode("InventorJobs//TimingAfter");
                // If the TimingAfter section is absent, the after lists stay null.
                if (xAfterSection != null)
                {
                    // Same lookups under TimingAfter; any of them may be null when its element is
                    // absent.
                    xAfterOnNew = xAfterSection.SelectSingleNode("OnNewDocument");
                    xAfterOnOpen = xAfterSection.SelectSingleNode("OnOpenDocument");
                    xAfterOnActivate = xAfterSection.SelectSingleNode("OnActivateDocument");
                    xAfterOnSave = xAfterSection.SelectSingleNode("OnSaveDocument");
                    xAfterOnClose = xAfterSection.SelectSingleNode("OnCloseDocument");
                }
            }
        }
    }
}
