/*
 * Turns a path on a mapped network drive into its UNC form by asking Windows (WNetGetConnection in
 * mpr.dll) for the remote name behind the path's first two characters and appending the rest of
 * the path.
 */
using System;
using System.Text;
using System.IO;
using System.Runtime.InteropServices;
using System.Security.AccessControl;

namespace OBREREN.Cad.iLogicAddIn
{
    partial class StandardAddInServer
    {
        /// <summary>
        /// remoteSize goes in as the buffer's capacity and may come back with the size the call
        /// needed. CharSet.Auto makes the string marshalling follow the platform's default
        /// character set.
        /// </summary>
        [DllImport("mpr.dll", EntryPoint = "WNetGetConnection", CharSet = CharSet.Auto)]
        private static extern int WNetGetConnection(
        string localName,
        System.Text.StringBuilder remoteName,
        ref int remoteSize);

        /// <summary>
        /// Returns "" for blank input, for a directory that does not exist, and for any exception.
        /// It returns the trimmed input when no mapping is found. Example: "Z:\Parts", with Z:
        /// mapped to share path S, becomes S + "\Parts".
        /// </summary>
        internal static string ConvertToUNC(string sPath)
        {
            // Trim treats a whitespace-only path as blank, so it gets the same "" result as an
            // empty one.
            if (sPath.Trim().Length == 0) return "";
            string sNewPath;

            System.IO.DirectoryInfo dim = new System.IO.DirectoryInfo(sPath);
            try
            {
                if (dim.Exists)
                {
                    // Constructing this reads the directory's access rules, so a directory the
                    // user may not read throws here and ends in the empty catch below.
                    DirectorySecurity dir_security = new DirectorySecurity(sPath, AccessControlSections.Access);

                    //Laufwerksbuchstabe rausschneiden und damit die Verbindung auflösen
                    System.Text.StringBuilder sb = new System.Text.StringBuilder(500);
                    int size = sb.Capacity;
                    // Takes the drive part, e.g. "Z:" from "Z:\Parts", on the assumption that the
                    // path starts with a drive letter and colon.
                    string sLaufwerksbuchstabe = sPath.Substring(0, 2);
                    WNetGetConnection(sLaufwerksbuchstabe, sb, ref size);
                    // The builder stays empty when the call fails or the drive is local, which
                    // sends control to the unchanged-path branch.
                    sNewPath = sb.ToString();
                    //Falls WNetGetConnection nicht funktioniert, dann bleibt der Pfad wie er ist.
                    if (sNewPath.Length > 0)
                    {
                        //Den restlichen Pfad wieder anhaengen
                        string sTemp = sNewPath + sPath.Substring(2, sPath.Length - 2);
                        return sTemp.Trim();
                    }
                    else
                    {
                        return sPath.Trim();
                    }
                }
                else
                {
                    // The caller still receives "" after this message, via the return at the end.
                    System.Windows.Forms.MessageBox.Show("Der angegebene Pfad ist nicht existent oder es bestehen keine Zugriffsrechte.", DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") + " - Fehler", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                }
            }
            catch
            {
            }

            // Reached after the error message or after any swallowed exception.
            return "";
        }
    }

}
