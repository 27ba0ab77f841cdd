// Stand-in for System.Management (WMI): ManagementObjectSearcher, ManagementObjectCollection, ManagementObject,
// PropertyDataCollection, PropertyData; only the members Functions.SerialPortHelper calls (the searcher and the collection
// are disposed by Using and hold nothing to release). It answers
// "Select * from Win32_PnPEntity [where <Property> like '<pattern>']" from Linux sysfs: every serial port under
// /sys/class/tty that has a device behind it (and, for UARTs, a chip present) is one entity, named
// "<USB product or driver> (/dev/<port>)", with the hardware ids Windows would give: USB\VID_x&PID_y&REV_z and
// USB\VID_x&PID_y for USB devices, ACPI\<id> and *<id> for PnP devices, else the kernel's modalias. WMI_SYSFS, where set,
// names the sysfs folder to read instead of /sys.
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace System.Management
{
    public class ManagementObjectSearcher : IDisposable
    {
        private static readonly Regex Wql = new Regex(
            @"^\s*select\s+\*\s+from\s+(\w+)(?:\s+where\s+(\w+)\s+like\s+'((?:[^'\\]|\\.)*)')?\s*$",
            RegexOptions.IgnoreCase);

        private readonly string _query;

        public ManagementObjectSearcher(string queryString)
        {
            _query = queryString;
        }

        public void Dispose()
        {
        }

        public ManagementObjectCollection Get()
        {
            var m = Wql.Match(_query);
            // Only Win32_PnPEntity is answered, and only with serial ports. Any other class, and
            // any where clause other than a single like, throws ManagementException. WMI itself
            // answers other classes (such as Win32_SerialPort) and accepts the =, <>, and and or
            // conditions of WQL.
            if (!m.Success || !m.Groups[1].Value.Equals("Win32_PnPEntity", StringComparison.OrdinalIgnoreCase))
                throw new ManagementException("Invalid query");
            IEnumerable<ManagementObject> found = SerialPnPEntities();
            if (m.Groups[2].Success)
            {
                var property = m.Groups[2].Value;
                var like = LikeToRegex(Regex.Replace(m.Groups[3].Value, @"\\(.)", "$1"));
                found = found.Where(o => o.Properties[property].Value is string s && like.IsMatch(s));
            }
            return new ManagementObjectCollection(found.ToList());
        }

        // WQL LIKE: % any run, _ one character; compared without case.
        private static Regex LikeToRegex(string pattern)
        {
            var sb = new StringBuilder("^");
            for (int i = 0; i < pattern.Length; i++)
            {
                char c = pattern[i];
                // WQL's LIKE also treats [ ] as a set or range of characters, with ^ inside the
                // brackets to negate it. This stub escapes brackets, so in a pattern they match
                // only the bracket characters themselves.
                if (c == '%') sb.Append(".*");
                else if (c == '_') sb.Append('.');
                else sb.Append(Regex.Escape(c.ToString()));
            }
            return new Regex(sb.Append('$').ToString(), RegexOptions.IgnoreCase | RegexOptions.Singleline);
        }

        private static IEnumerable<ManagementObject> SerialPnPEntities()
        {
            var sys = Environment.GetEnvironmentVariable("WMI_SYSFS") ?? "/sys";
            var ttyClass = sys + "/class/tty";
            if (!Directory.Exists(ttyClass)) yield break;
            foreach (var tty in Directory.GetDirectories(ttyClass).OrderBy(d => d, StringComparer.Ordinal))
            {
                var device = Path.Combine(tty, "device");
                if (!Directory.Exists(device)) continue;
                // A UART slot without a chip reports type 0 (PORT_UNKNOWN).
                if (ReadFirstLine(Path.Combine(tty, "type")) == "0") continue;
                var port = "/dev/" + Path.GetFileName(tty);
                var ancestors = Ancestors(device, RealPath(sys) + "/devices").ToList();
                var description = ancestors.Select(a => ReadFirstLine(Path.Combine(a, "product"))).FirstOrDefault(p => p != null)
                                  ?? ancestors.Where(a => LinkName(Path.Combine(a, "subsystem")) != "serial-base")
                                              .Select(a => LinkName(Path.Combine(a, "driver"))).FirstOrDefault(d => d != null)
                                  ?? Path.GetFileName(tty);
                var props = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase)
                {
                    { "Name", description + " (" + port + ")" },
                    { "HardwareID", HardwareIds(ancestors) }
                };
                yield return new ManagementObject(props);
            }
        }

        private static string[] HardwareIds(List<string> ancestors)
        {
            foreach (var a in ancestors)
            {
                var vid = ReadFirstLine(Path.Combine(a, "idVendor"));
                var pid = ReadFirstLine(Path.Combine(a, "idProduct"));
                if (vid != null && pid != null)
                {
                    var usb = "USB\\VID_" + vid.ToUpperInvariant() + "&PID_" + pid.ToUpperInvariant();
                    var rev = ReadFirstLine(Path.Combine(a, "bcdDevice"));
                    return rev == null ? new[] { usb } : new[] { usb + "&REV_" + rev.ToUpperInvariant(), usb };
                }
                var pnp = ReadFirstLine(Path.Combine(a, "id"));
                if (pnp != null && LinkName(Path.Combine(a, "subsystem")) == "pnp")
                    return new[] { "ACPI\\" + pnp, "*" + pnp };
            }
            var alias = ancestors.Select(a => ReadFirstLine(Path.Combine(a, "modalias"))).FirstOrDefault(m => m != null);
            return alias == null ? new string[0] : new[] { alias };
        }

        // The device's own sysfs folder and its parents up to <sysfs>/devices.
        private static IEnumerable<string> Ancestors(string path, string devices)
        {
            for (var d = new DirectoryInfo(RealPath(path)); d != null && d.FullName != devices && d.FullName != "/"; d = d.Parent)
                yield return d.FullName;
        }

        private static string RealPath(string path)
        {
            IntPtr p = realpath(path, IntPtr.Zero);
            if (p == IntPtr.Zero) return null;
            try { return Runtime.InteropServices.Marshal.PtrToStringAnsi(p); }
            finally { free(p); }
        }

        private static string LinkName(string path)
        {
            var target = RealPath(path);
            return target == null ? null : Path.GetFileName(target);
        }

        private static string ReadFirstLine(string file)
        {
            try
            {
                return File.Exists(file) ? File.ReadAllLines(file).FirstOrDefault()?.Trim() : null;
            }
            catch (IOException)
            {
                return null;
            }
            catch (UnauthorizedAccessException)
            {
                return null;
            }
        }

        [Runtime.InteropServices.DllImport("libc")]
        private static extern IntPtr realpath(string path, IntPtr resolved);

        [Runtime.InteropServices.DllImport("libc")]
        private static extern void free(IntPtr p);
    }

    public class ManagementObjectCollection : IEnumerable, IDisposable
    {
        private readonly List<ManagementObject> _items;

        internal ManagementObjectCollection(List<ManagementObject> items)
        {
            _items = items;
        }

        public int Count
        {
            get { return _items.Count; }
        }

        public IEnumerator GetEnumerator()
        {
            return _items.GetEnumerator();
        }

        public void Dispose()
        {
        }
    }

    public class ManagementObject
    {
        internal ManagementObject(Dictionary<string, object> values)
        {
            Properties = new PropertyDataCollection(values);
        }

        public PropertyDataCollection Properties { get; }
    }

    public class PropertyDataCollection
    {
        private readonly Dictionary<string, object> _values;

        internal PropertyDataCollection(Dictionary<string, object> values)
        {
            _values = values;
        }

        public PropertyData this[string propertyName]
        {
            get
            {
                if (!_values.ContainsKey(propertyName)) throw new ManagementException("Not found");
                return new PropertyData(_values[propertyName]);
            }
        }
    }

    public class PropertyData
    {
        internal PropertyData(object value)
        {
            Value = value;
        }

        public object Value { get; }
    }

    public class ManagementException : SystemException
    {
        public ManagementException(string message) : base(message)
        {
        }
    }
}
