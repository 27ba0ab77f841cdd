using System;

namespace OBREREN.Global.Enums.Definitions.Attributes
{
    /// <summary>
    /// The text that EnumHelper shows for an enum member.
    /// </summary>
    [AttributeUsage(AttributeTargets.Field)]
    public class EnumDescriptionAttribute : Attribute
    {
        public EnumDescriptionAttribute(string description)
        {
            Description = description;
        }

        public string Description { get; }
    }
}
