/*
 * Turns enum values into their EnumDescription texts through reflection and builds lists of every
 * member of an enum type from those texts. GetDescription is the single lookup, and each of the
 * four list methods calls it once per member.
 */
using OBREREN.Global.Enums.Definitions;
using System;
using System.Collections.Generic;
using System.Reflection;

namespace OBREREN.Global.Enums.Functions
{
    ///<summary>
    ///Enumeration helper class
    ///</summary>
    public class EnumHelper
    {

        /// <summary>
        /// Looks up the field named by ToString and returns that field's first EnumDescription. A
        /// value with no named field, such as (Enums.DocTyp)50, gives "50" because GetField finds
        /// nothing, and a field without the attribute gives its name.
        /// </summary>
        public static string GetDescription(System.Enum value)
        {
            if (value == null) throw new ArgumentNullException("value");
            string description = value.ToString();

            var fieldInfo = value.GetType().GetField(description);
            if (fieldInfo == null)
                return description;

            Definitions.Attributes.EnumDescriptionAttribute[] attributes = (Definitions.Attributes.EnumDescriptionAttribute[])fieldInfo.GetCustomAttributes(typeof(Definitions.Attributes.EnumDescriptionAttribute), false);

            if (attributes != null && attributes.Length > 0)
                description = attributes[0].Description;

            return description;
        }

        public static System.Collections.IList ToListWithDescription(Type type)
        {
            System.Collections.ArrayList Result = new System.Collections.ArrayList();
            if (type == null) throw new ArgumentNullException("type");
            // Enum.GetValues throws ArgumentException for a type that is not an enum. It orders
            // values by unsigned magnitude, so a -1 member of a short enum comes last.
            Array Values = Enum.GetValues(type);
            foreach (Enum value in Values)
                Result.Add(new KeyValuePair<Enum, string>(value, GetDescription(value)));
            return Result;
        }

        public static SortedList<Enum, string> ToSortedListWithDescription(Type type)
        {
            SortedList<Enum, string> Result = new SortedList<Enum, string>();
            if (type == null) throw new ArgumentNullException("type");
            Array Values = Enum.GetValues(type);
            // SortedList.Add throws ArgumentException when two members share a number, since the
            // enum value is the key.
            foreach (Enum value in Values)
                Result.Add(value, GetDescription(value));
            return Result;
        }

        public static IList<EnumListObject> ToListOfDescriptionAndIntValue(Type type)
        {
            List<EnumListObject> Result = new List<EnumListObject>();
            if (type == null) throw new ArgumentNullException("type");
            Array Values = Enum.GetValues(type);
            // Convert.ToInt32 keeps the sign, so a -1 member stays -1.
            foreach (Enum value in Values)
                Result.Add(new EnumListObject(Convert.ToInt32(value), GetDescription(value)));
            return Result;
        }

        public static IList<EnumDescriptionObject> ToListOfDescriptionAndTextValues(Type type)
        {
            List<EnumDescriptionObject> Result = new List<EnumDescriptionObject>();
            if (type == null) throw new ArgumentNullException("type");
            Array Values = Enum.GetValues(type);
            foreach (Enum value in Values)
                Result.Add(new EnumDescriptionObject(GetDescription(value),value.ToString()));
            return Result;
        }
    }
}
