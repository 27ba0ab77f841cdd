/*
 * Activates or deactivates the running Inventor add-ins whose GUIDs are listed in an XML file,
 * leaving out the add-in whose GUID is passed as myGUID. It loads the file, reads each AddIn
 * element under the root AddIns element, and compares its GUID attribute, case-insensitively, with
 * every loaded add-in's class id. Any error on one entry or one add-in is ignored, so the
 * remaining entries are still processed.
 */
using System;
using System.IO;
using System.Windows.Forms;
using System.Xml;

namespace SolvoVo
{
    class clsAddIns
    {
        internal void toggleAddIns(Inventor.Application oApp, bool bActive, string sXMLname, string myGUID)
        {

            // A missing file is reported and no add-in is changed.
            if (!File.Exists(sXMLname))
            {
                MessageBox.Show("Die Datei '" + sXMLname + "' fehlt. AddIns können nicht ein-/ausgeschaltete werden.", "Error: AddIns", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }

            Inventor.ApplicationAddIns oAppAddIns = oApp.ApplicationAddIns; //Get the collection of AddIns
            XmlDocument xmlDoc = new XmlDocument();
            xmlDoc.Load(sXMLname);
            XmlNode xNode = xmlDoc.SelectSingleNode("AddIns");
            XmlNodeList xNodeList = xNode.SelectNodes("AddIn");

            for (int i = 0; i < xNodeList.Count; i++)
            {
                if (xNodeList[i].NodeType == XmlNodeType.Comment) continue;
                try
                {
                    // An entry without a GUID attribute throws here, and the outer catch skips
                    // just that entry.
                    string sItemGUID = (((XmlAttribute)xNodeList[i].Attributes.GetNamedItem("GUID"))).Value.ToString().ToUpper();
                    foreach (Inventor.ApplicationAddIn AppAddin in oAppAddIns)
                    {
                        if (AppAddin.ClassIdString.ToUpper() == sItemGUID && AppAddin.ClassIdString.ToUpper() != myGUID.ToUpper())
                        {

                            // Only on deactivation, and only for this one class id, its ribbon tab
                            // is deleted from each ribbon; ribbons are indexed from 1, and ribbons
                            // without the tab throw and are skipped.
                            if (!bActive) // AddIn deaktivieren
                                if (AppAddin.ClassIdString.ToUpper() == "{CF4D953D-C20B-45EC-B29E-44307B106016}") //PROCAD Profile
                                    for (int j = 1; j <= oApp.UserInterfaceManager.Ribbons.Count; j++)
                                    {
                                        try { oApp.UserInterfaceManager.Ribbons[j].RibbonTabs["PROCAD:Profile:RibbonTab"].Delete(); }
                                        catch { }
                                    }

                            try
                            {
                                System.Threading.Thread.Sleep(200); //um der Ribben-Tab die Zeit für deactivierung  zu lassen
                                // Activation or deactivation failures are ignored.
                                if (bActive) AppAddin.Activate(); else AppAddin.Deactivate();
                            }
                            catch
                            { 
                            }
                        }
                    }
                }
                catch
                {
                }
            }

        }

    }
}
