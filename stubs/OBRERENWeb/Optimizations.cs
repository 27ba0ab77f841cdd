// Stand-in for OBRERENWeb.optimizations (compiled regular expressions of the OBRERENWeb library), written from what
// part 003's callers say of them: clsOptimizationLibHelper.PrepareKey removes VendorPattern1's matches and turns the
// matches of VendorPattern2..5 into "ue", "ae", "oe" and "ss"; clsTool.RefreshSTSAllocation removes LeaveDigits'
// matches to keep the number of "12 Nm", "3000 1/min", "i = 5" or "10 bar".
using System.Text.RegularExpressions;

namespace OBRERENWeb.optimizations
{
    /// <summary>Everything a lookup key drops: all but letters, digits and the umlauts/ß that the next patterns spell out.</summary>
    public class VendorPattern1 : Regex
    {
        public VendorPattern1() : base("[^A-Za-z0-9äöüÄÖÜß]", RegexOptions.Compiled) { }
    }

    /// <summary>ü / Ü (spelt "ue").</summary>
    public class VendorPattern2 : Regex
    {
        public VendorPattern2() : base("[üÜ]", RegexOptions.Compiled) { }
    }

    /// <summary>ä / Ä (spelt "ae").</summary>
    public class VendorPattern3 : Regex
    {
        public VendorPattern3() : base("[äÄ]", RegexOptions.Compiled) { }
    }

    /// <summary>ö / Ö (spelt "oe").</summary>
    public class VendorPattern4 : Regex
    {
        public VendorPattern4() : base("[öÖ]", RegexOptions.Compiled) { }
    }

    /// <summary>ß (spelt "ss").</summary>
    public class VendorPattern5 : Regex
    {
        public VendorPattern5() : base("ß", RegexOptions.Compiled) { }
    }

    /// <summary>Everything but the digits and decimal separators of a number.</summary>
    public class LeaveDigits : Regex
    {
        public LeaveDigits() : base("[^0-9.,]", RegexOptions.Compiled) { }
    }
}
