/*
 * Two small holder classes each carry one enum member as a key and a value, and they are filled by
 * EnumHelper's list methods. The backing fields are hidden from the debugger, so only the
 * properties show.
 */
using System.Diagnostics;

namespace OBREREN.Global.Enums
{
    /// <summary>
    /// Value holds the description and Key the member name, as ToListOfDescriptionAndTextValues
    /// passes them: DocTyp.PDF becomes Value ".pdf", Key "PDF".
    /// </summary>
    public class EnumDescriptionObject
    {

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _Value;


        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _Key;

        public EnumDescriptionObject(string Description, string StringKey)
        {
            this.Value = Description;
            this.Key = StringKey;

        }

        public string Value
        {
            get
            {
                return _Value;
            }

            set
            {
                _Value = value;
            }
        }

        public string Key
        {
            get
            {
                return _Key;
            }

            set
            {
                _Key = value;
            }
        }
    }

    /// <summary>
    /// Value holds the member's number and Key its description, so Turrets.None becomes Value -1,
    /// Key "Keine Auswahl".
    /// </summary>
    public class EnumListObject
    {

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _Value;


        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _Key;

        public EnumListObject(int IntValue, string StringKey)
        {
            this.Value = IntValue;
            this.Key = StringKey;

        }
        public int Value
        {
            get
            {
                return _Value;
            }

            set
            {
                _Value = value;
            }
        }

        public string Key
        {
            get
            {
                return _Key;
            }

            set
            {
                _Key = value;
            }
        }
    }
}
