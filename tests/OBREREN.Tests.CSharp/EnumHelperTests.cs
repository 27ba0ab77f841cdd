/*
 * Checks the enum helpers on the program's enums: a description for each member, the number as
 * text for an undefined value, and the list, sorted and key/value forms used to fill pickers.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using OBREREN.Global.Enums.Definitions;
using OBREREN.Global.Enums.Functions;
using Xunit;

namespace OBREREN.Tests
{
    // Enum descriptions and picker lists.
    public class EnumHelperTests
    {
        [Fact]
        public void DescriptionsAndPickerLists()
        {
            Assert.Equal("Capto Frässpindel", EnumHelper.GetDescription(Enums.Turrets.Capto));
            // The test expects an undefined value such as 99 to come back as its number in text,
            // not to throw.
            Assert.Equal("99", EnumHelper.GetDescription((Enums.Turrets)99));

            // The list is expected to end with None, whose description is "Keine Auswahl", rather
            // than start with it.
            var list = EnumHelper.ToListWithDescription(typeof(Enums.Turrets)).Cast<KeyValuePair<Enum, string>>().ToList();
            Assert.Equal(Enums.Turrets.None, list.Last().Key);
            Assert.Equal("Keine Auswahl", list.Last().Value);

            var sorted = EnumHelper.ToSortedListWithDescription(typeof(Enums.SQLFunctionResult));
            // The sorted form is indexed by enum member and gives that member's description.
            Assert.Equal("Add failed. Unique Value allready exists", sorted[Enums.SQLFunctionResult.AddFailedUnique]);

            var ints = EnumHelper.ToListOfDescriptionAndIntValue(typeof(Enums.Turrets));
            // Turrets.None is expected to carry the integer value -1, paired with its description
            // as the key.
            Assert.Contains(ints, o => o.Value == -1 && o.Key == "Keine Auswahl");

            var texts = EnumHelper.ToListOfDescriptionAndTextValues(typeof(Enums.Messeinheiten));
            var rpm = texts.Single(o => o.Value == "1/min");
            // In the text form the value is the description ("1/min") and the key is the member
            // name, so Enum.Parse turns it back into min_umdrehung.
            Assert.Equal(Enums.Messeinheiten.min_umdrehung, Enum.Parse(typeof(Enums.Messeinheiten), rpm.Key));
        }

        [Fact]
        public void SortedListFailsOnSharedValues()
        {
            // The test expects OBREREN_Companies, which by the test's name has members sharing a
            // value, to make the sorted form throw, and a null enum to throw
            // ArgumentNullException.
            Assert.Throws<ArgumentException>(() => EnumHelper.ToSortedListWithDescription(typeof(Enums.OBREREN_Companies)));
            Assert.Throws<ArgumentNullException>(() => EnumHelper.GetDescription(null));
        }
    }
}
