// Stand-in for the Windows Script Host COM library (IWshRuntimeLibrary.WshShell, IWshShortcut). There is no COM here:
// Save() writes the shortcut as a small plain-text file in the freedesktop .desktop format at the given path.
using System.IO;
using System.Text;

namespace IWshRuntimeLibrary
{
    public class WshShell
    {
        public object CreateShortcut(string pathLink)
        {
            return new WshShortcut(pathLink);
        }
    }

    public interface IWshShortcut
    {
        string TargetPath { get; set; }
        string Arguments { get; set; }
        int WindowStyle { get; set; }
        string IconLocation { get; set; }
        void Save();
    }

    public class WshShortcut : IWshShortcut
    {
        private readonly string _fullName;

        public WshShortcut(string fullName)
        {
            _fullName = fullName;
        }

        public string TargetPath { get; set; }
        public string Arguments { get; set; }
        public int WindowStyle { get; set; }
        public string IconLocation { get; set; }

        public void Save()
        {
            var sb = new StringBuilder();
            sb.AppendLine("[Desktop Entry]");
            sb.AppendLine("Type=Application");
            sb.AppendLine("Name=" + Path.GetFileNameWithoutExtension(_fullName));
            sb.AppendLine("Exec=\"" + TargetPath + "\" " + Arguments);
            sb.AppendLine("Icon=" + IconLocation);
            // WindowStyle 7 = minimized, as WSH defines it.
            sb.AppendLine("X-WindowStyle=" + WindowStyle);
            File.WriteAllText(_fullName, sb.ToString());
        }
    }
}
