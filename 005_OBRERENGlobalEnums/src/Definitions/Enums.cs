/*
 * Holds eight enums nested in the sealed Enums class. Each is backed by short, and each member
 * carries an EnumDescription text that EnumHelper.GetDescription reads back through reflection.
 * Callers thus get a display string, file extension or MIME type from a value instead of its name.
 * DocTyp and MIME_Typ use the same names and numbers, 0 to 21 for extensions and 100 to 117 for
 * roles, so a value cast from one to the other through short finds its partner. Changing a number
 * or a description here changes what the helper returns.
 */
namespace OBREREN.Global.Enums.Definitions
{
    /// <summary>
    /// The class only groups the enums and has no members of its own, so callers name them as
    /// Enums.DocTyp, Enums.Turrets and so on.
    /// </summary>
    public sealed class Enums
    {

        /// <summary>
        /// For the extension members the description is the extension with its leading dot, which
        /// GetDescription returns; for the roles from 100 up it is the member name itself. For
        /// example, DocTyp.PDF gives ".pdf", while DocTyp.Preview gives "Preview".
        /// </summary>
        public enum DocTyp : short
        {
            /// <summary>
            /// NotDefined is -1, and Enum.GetValues orders values by unsigned magnitude. As a
            /// short, -1 is 0xFFFF, so it comes after Viewing (117) in every list the helper builds
            /// rather than first.
            /// </summary>
            [Attributes.EnumDescription("NotDefined")]
            NotDefined = -1,
            [Attributes.EnumDescription(".pdf")]
            PDF = 0,
            [Attributes.EnumDescription(".dxf")]
            DXF = 1,
            [Attributes.EnumDescription(".stp")]
            STP = 2,
            [Attributes.EnumDescription(".stl")]
            STL = 3,
            [Attributes.EnumDescription(".sat")]
            SAT = 4,
            [Attributes.EnumDescription(".bmp")]
            BMP = 5,
            [Attributes.EnumDescription(".png")]
            PNG = 6,
            [Attributes.EnumDescription(".jpg")]
            JPG = 7,
            [Attributes.EnumDescription(".gif")]
            GIF = 8,
            [Attributes.EnumDescription(".zip")]
            ZIP = 9,
            [Attributes.EnumDescription(".docx")]
            DOCX = 10,
            [Attributes.EnumDescription(".xlsx")]
            XLSX = 11,
            [Attributes.EnumDescription(".pptx")]
            PPTX = 12,
            [Attributes.EnumDescription(".doc")]
            DOC = 13,
            [Attributes.EnumDescription(".xls")]
            XLS = 14,
            [Attributes.EnumDescription(".ppt")]
            PPT = 15,
            [Attributes.EnumDescription(".xml")]
            XML = 16,
            [Attributes.EnumDescription(".csv")]
            CSV = 17,
            /// <summary>
            /// The description ".tif" differs from the name TIFF, so an extension has to come from
            /// GetDescription and not from ToString.
            /// </summary>
            [Attributes.EnumDescription(".tif")]
            TIFF = 18,
            /// <summary>
            /// The lower-case name is used as it stands, so ToString gives "obj", which has the
            /// same letters as its extension without the dot.
            /// </summary>
            [Attributes.EnumDescription(".obj")]
            obj = 19,
            [Attributes.EnumDescription(".iam")]
            IAM = 20,
            /// <summary>
            /// IPT closes the extension range at 21. A new extension would take 22 and needs a
            /// MIME_Typ member with the same number, or the cast between the two enums finds no
            /// named partner.
            /// </summary>
            [Attributes.EnumDescription(".ipt")]
            IPT = 21,
            /// <summary>
            /// Document roles of the tool files (MMShared): what a file is for, not its extension.
            /// They start at 100 so that they never meet an extension code.
            /// </summary>
            [Attributes.EnumDescription("Preview")]
            Preview = 100,
            /// <summary>
            /// The roles carry their own name as description, so GetDescription and ToString agree
            /// for every value from 100 to 117, and neither yields a file extension.
            /// </summary>
            [Attributes.EnumDescription("STEP_2DView")]
            STEP_2DView = 101,
            [Attributes.EnumDescription("DocPicture")]
            DocPicture = 102,
            [Attributes.EnumDescription("_3DImage")]
            _3DImage = 103,
            [Attributes.EnumDescription("_3DBody")]
            _3DBody = 104,
            [Attributes.EnumDescription("_2DView")]
            _2DView = 105,
            [Attributes.EnumDescription("STEP_Solid_Template")]
            STEP_Solid_Template = 106,
            [Attributes.EnumDescription("STEP_Assembly_Template")]
            STEP_Assembly_Template = 107,
            [Attributes.EnumDescription("OBJ3DView")]
            OBJ3DView = 108,
            [Attributes.EnumDescription("xmlDIN400")]
            xmlDIN400 = 109,
            [Attributes.EnumDescription("_3DViewing")]
            _3DViewing = 110,
            [Attributes.EnumDescription("STEP_Datei")]
            STEP_Datei = 111,
            [Attributes.EnumDescription("STL_Datei")]
            STL_Datei = 112,
            [Attributes.EnumDescription("SAT_Datei")]
            SAT_Datei = 113,
            [Attributes.EnumDescription("Solid_Template")]
            Solid_Template = 114,
            [Attributes.EnumDescription("Solid_Assembly_Template")]
            Solid_Assembly_Template = 115,
            [Attributes.EnumDescription("Mediapool_Bitmap")]
            Mediapool_Bitmap = 116,
            /// <summary>
            /// Viewing is the highest number at 117. A role added after it needs a MIME_Typ member
            /// with the same name and number to keep the two enums aligned.
            /// </summary>
            [Attributes.EnumDescription("Viewing")]
            Viewing = 117
        }

        /// <summary>
        /// Each description holds a full company name for display, while the member names are short
        /// codes. Only GetDescription yields the full name.
        /// </summary>
        public enum OBREREN_Companies : short
        {
            [Attributes.EnumDescription("OBREREN Solmeto GmbH & Co.KG")]
            OBREREN = 0,
            [Attributes.EnumDescription("Solmeto Spannwerkzeuge GmbH")]
            WSW = 1,
            [Attributes.EnumDescription("Northbrook Machining Corp.")]
            Command = 2,
            [Attributes.EnumDescription("OBREREN Korea")]
            OBREREN_KOREA = 3,
            [Attributes.EnumDescription("OBREREN China")]
            OBREREN_CHINA = 4,
            [Attributes.EnumDescription("OBREREN Russland")]
            OBREREN_RUSSIA = 5,
            [Attributes.EnumDescription("OBREREN Tool Holder Technologies (Taicang) Co. Ltd")]
            OBREREN_TOOL_HOLDER = 3
        }

        /// <summary>
        /// Nach dieser Liste: DocType im MIME-Header: https://www.freeformatter.com/mime-types-list.html
        /// </summary>
        public enum MIME_Typ : short
        {
            /// <summary>
            /// Members mirror DocTyp by name and number, so (MIME_Typ)(short)DocTyp.PNG is
            /// MIME_Typ.PNG and GetDescription gives "image/png". DocTyp.NotDefined (-1) has no
            /// partner here: its cast gives "-1" back, because ToString of an unnamed value yields
            /// its number and GetField then finds no field.
            /// </summary>
            [Attributes.EnumDescription("application/pdf")]
            PDF = 0,

            [Attributes.EnumDescription("application/dxf")]
            DXF = 1,

            [Attributes.EnumDescription("application/stp")]
            STP = 2,

            [Attributes.EnumDescription("application/vnd.ms-pki.stl")]
            STL = 3,

            [Attributes.EnumDescription("application/x-sat")]
            SAT = 4,

            [Attributes.EnumDescription("image/vnd.wap.wbmp")]
            BMP = 5,

            [Attributes.EnumDescription("image/png")]
            PNG = 6,

            [Attributes.EnumDescription("image/jpeg")]
            JPG = 7,

            [Attributes.EnumDescription("image/gif")]
            GIF = 8,


            [Attributes.EnumDescription("application/zip")]
            ZIP = 9,

            [Attributes.EnumDescription("application/vnd.openxmlformats-officedocument.wordprocessingml.document")]
            DOCX = 10,

            [Attributes.EnumDescription("application/vnd.openxmlformats-officedocument.spreadsheetml.sheet")]
            XLSX = 11,

            [Attributes.EnumDescription("application/vnd.openxmlformats-officedocument.presentationml.presentation")]
            PPTX = 12,

            [Attributes.EnumDescription("application/msword")]
            DOC = 13,

            [Attributes.EnumDescription("application/msexcel")]
            XLS = 14,

            [Attributes.EnumDescription("application/mspowerpoint")]
            PPT = 15,

            [Attributes.EnumDescription("application/xml")]
            XML = 16,

            [Attributes.EnumDescription("text/comma-separated-values")]
            CSV = 17,

            [Attributes.EnumDescription("image/tiff")]
            TIFF = 18,
            /// <summary>
            /// The members obj, IAM and IPT all describe as "application/octet-stream", as do most
            /// roles. A MIME text therefore cannot be mapped back to a single member.
            /// </summary>
            [Attributes.EnumDescription("application/octet-stream")]
            obj = 19,
            [Attributes.EnumDescription("application/octet-stream")]
            IAM = 20,
            [Attributes.EnumDescription("application/octet-stream")]
            IPT = 21,
            /// <summary>
            /// The document roles of DocTyp, same names and numbers.
            /// </summary>
            [Attributes.EnumDescription("application/octet-stream")]
            Preview = 100,
            [Attributes.EnumDescription("application/octet-stream")]
            STEP_2DView = 101,
            [Attributes.EnumDescription("application/octet-stream")]
            DocPicture = 102,
            [Attributes.EnumDescription("application/octet-stream")]
            _3DImage = 103,
            [Attributes.EnumDescription("application/octet-stream")]
            _3DBody = 104,
            [Attributes.EnumDescription("application/octet-stream")]
            _2DView = 105,
            [Attributes.EnumDescription("application/octet-stream")]
            STEP_Solid_Template = 106,
            [Attributes.EnumDescription("application/octet-stream")]
            STEP_Assembly_Template = 107,
            [Attributes.EnumDescription("application/octet-stream")]
            OBJ3DView = 108,
            /// <summary>
            /// xmlDIN400 is the only role that describes as "application/xml", the same text as the
            /// XML member at 16.
            /// </summary>
            [Attributes.EnumDescription("application/xml")]
            xmlDIN400 = 109,
            [Attributes.EnumDescription("application/octet-stream")]
            _3DViewing = 110,
            [Attributes.EnumDescription("application/octet-stream")]
            STEP_Datei = 111,
            [Attributes.EnumDescription("application/octet-stream")]
            STL_Datei = 112,
            [Attributes.EnumDescription("application/octet-stream")]
            SAT_Datei = 113,
            [Attributes.EnumDescription("application/octet-stream")]
            Solid_Template = 114,
            [Attributes.EnumDescription("application/octet-stream")]
            Solid_Assembly_Template = 115,
            [Attributes.EnumDescription("application/octet-stream")]
            Mediapool_Bitmap = 116,
            [Attributes.EnumDescription("application/octet-stream")]
            Viewing = 117
        }

        /// <summary>
        /// Only NoUnit has an explicit number, and the rest count up from it: μm 1, mm 2, bar 3,
        /// Grad_Celsius 4, up to KiloNewton 10. Inserting or reordering a member shifts the number
        /// of every member after it.
        /// </summary>
        public enum Messeinheiten : short
        {
            [Attributes.EnumDescription("NoUnit")]
            NoUnit = 0,
            /// <summary>
            /// The name μm uses a non-ASCII letter, which C# allows in identifiers, and ToString
            /// returns it unchanged.
            /// </summary>
            [Attributes.EnumDescription("μm")]
            μm,
            [Attributes.EnumDescription("mm")]
            mm,
            [Attributes.EnumDescription("bar")]
            bar,
            /// <summary>
            /// Where the name differs from the symbol, as Grad_Celsius for "°C" or min_umdrehung
            /// for "1/min", only GetDescription yields the unit text.
            /// </summary>
            [Attributes.EnumDescription("°C")]
            Grad_Celsius,
            [Attributes.EnumDescription("min")]
            min,
            [Attributes.EnumDescription("K")]
            K,
            [Attributes.EnumDescription("1/min")]
            min_umdrehung,
            [Attributes.EnumDescription("Nm")]
            Nm,
            [Attributes.EnumDescription("N")]
            Newton,
            [Attributes.EnumDescription("kN")]
            KiloNewton
        }

        /// <summary>
        /// 0 means success and each other value names a failure. The descriptions are full
        /// sentences, so GetDescription yields message text rather than a name.
        /// </summary>
        public enum SQLFunctionResult : short
        {
            [Attributes.EnumDescription("OK")]
            OK = 0,
            [Attributes.EnumDescription("Unknown Error")]
            UnknownError = 1,
            [Attributes.EnumDescription("Delete failed. Delete all relations first.")]
            DeleteFailedRelations = 2,
            [Attributes.EnumDescription("Add failed. Unique Value allready exists")]
            AddFailedUnique = 3
        }

        /// <summary>
        /// Plain fields take 0 to 19 and their text fields 20 to 39, so STSn is n - 1 and STSn_Text
        /// is STSn + 20. For example, STS5 is 4 and STS5_Text is 24. Each description equals its
        /// member name.
        /// </summary>
        public enum STSFields : short
        {

            [Attributes.EnumDescription("STS1")]
            STS1 = 0,

            [Attributes.EnumDescription("STS2")]
            STS2 = 1,

            [Attributes.EnumDescription("STS3")]
            STS3 = 2,

            [Attributes.EnumDescription("STS4")]
            STS4 = 3,

            [Attributes.EnumDescription("STS5")]
            STS5 = 4,

            [Attributes.EnumDescription("STS6")]
            STS6 = 5,

            [Attributes.EnumDescription("STS7")]
            STS7 = 6,

            [Attributes.EnumDescription("STS8")]
            STS8 = 7,

            [Attributes.EnumDescription("STS9")]
            STS9 = 8,

            [Attributes.EnumDescription("STS10")]
            STS10 = 9,

            [Attributes.EnumDescription("STS11")]
            STS11 = 10,

            [Attributes.EnumDescription("STS12")]
            STS12 = 11,

            [Attributes.EnumDescription("STS13")]
            STS13 = 12,

            [Attributes.EnumDescription("STS14")]
            STS14 = 13,

            [Attributes.EnumDescription("STS15")]
            STS15 = 14,

            [Attributes.EnumDescription("STS16")]
            STS16 = 15,

            [Attributes.EnumDescription("STS17")]
            STS17 = 16,

            [Attributes.EnumDescription("STS18")]
            STS18 = 17,

            [Attributes.EnumDescription("STS19")]
            STS19 = 18,

            [Attributes.EnumDescription("STS20")]
            STS20 = 19,
            /// <summary>
            /// The text block starts right after STS20 (19). Adding an STS21 would mean renumbering
            /// every text member to keep the offset of 20 between a field and its text.
            /// </summary>
            [Attributes.EnumDescription("STS1_Text")]
            STS1_Text = 20,

            [Attributes.EnumDescription("STS2_Text")]
            STS2_Text = 21,

            [Attributes.EnumDescription("STS3_Text")]
            STS3_Text = 22,

            [Attributes.EnumDescription("STS4_Text")]
            STS4_Text = 23,

            [Attributes.EnumDescription("STS5_Text")]
            STS5_Text = 24,

            [Attributes.EnumDescription("STS6_Text")]
            STS6_Text = 25,

            [Attributes.EnumDescription("STS7_Text")]
            STS7_Text = 26,

            [Attributes.EnumDescription("STS8_Text")]
            STS8_Text = 27,

            [Attributes.EnumDescription("STS9_Text")]
            STS9_Text = 28,

            [Attributes.EnumDescription("STS10_Text")]
            STS10_Text = 29,

            [Attributes.EnumDescription("STS11_Text")]
            STS11_Text = 30,

            [Attributes.EnumDescription("STS12_Text")]
            STS12_Text = 31,

            [Attributes.EnumDescription("STS13_Text")]
            STS13_Text = 32,

            [Attributes.EnumDescription("STS14_Text")]
            STS14_Text = 33,

            [Attributes.EnumDescription("STS15_Text")]
            STS15_Text = 34,

            [Attributes.EnumDescription("STS16_Text")]
            STS16_Text = 35,

            [Attributes.EnumDescription("STS17_Text")]
            STS17_Text = 36,

            [Attributes.EnumDescription("STS18_Text")]
            STS18_Text = 37,

            [Attributes.EnumDescription("STS19_Text")]
            STS19_Text = 38,

            [Attributes.EnumDescription("STS20_Text")]
            STS20_Text = 39
        }

        /// <summary>
        /// Each description is the member name, so GetDescription and ToString give the same text.
        /// Renaming a member without its description, or the reverse, makes the two differ.
        /// </summary>
        public enum SpecialDbFields : short
        {
            [Attributes.EnumDescription("Created")]
            Created = 0,

            [Attributes.EnumDescription("CreatedBy")]
            CreatedBy = 1,

            [Attributes.EnumDescription("Modified")]
            Modified = 2,

            [Attributes.EnumDescription("ModifiedBy")]
            ModifiedBy = 3,

            [Attributes.EnumDescription("ModifiedHost")]
            ModifiedHost = 4,

            [Attributes.EnumDescription("CreatedHost")]
            CreatedHost = 5
        }

        /// <summary>
        /// None is -1 and, like DocTyp.NotDefined, sorts last in Enum.GetValues as 0xFFFF. The
        /// helper lists therefore put "Keine Auswahl" after BMT_Star_Vert (11), not at the top.
        /// </summary>
        public enum Turrets : short
        {
            [Attributes.EnumDescription("Keine Auswahl")]
            None = -1,
            [Attributes.EnumDescription("VDI Sternrevolver")]
            VDI_Star = 0,
            [Attributes.EnumDescription("BMT Sternrevolver")]
            BMT = 1,
            [Attributes.EnumDescription("CDI Revolver")]
            CDI = 2,
            [Attributes.EnumDescription("Capto Frässpindel")]
            Capto = 3,
            [Attributes.EnumDescription("HSK Frässpindel")]
            HSK = 4,
            [Attributes.EnumDescription("Prismenrevolver")]
            Prisma = 5,
            [Attributes.EnumDescription("VDI Scheibenrevolver")]
            VDI_Disc = 6,
            [Attributes.EnumDescription("VDI Scheibenrevolver Vertikal")]
            VDI_Disc_Vert = 7,
            [Attributes.EnumDescription("VDI Sternrevolver Vertikal")]
            VDI_Star_Vert = 8,
            [Attributes.EnumDescription("VDI Scheiben-/Sternrevolver")]
            VDI_Star_Disc = 9,
            [Attributes.EnumDescription("VDI Scheibenrevolver mit BMT")]
            VDI_Disc_BMT = 10,
            /// <summary>
            /// The numbers run from 0 to 11 without gaps, with None outside that range at -1.
            /// </summary>
            [Attributes.EnumDescription("BMT Sternrevolver Vertikal")]
            BMT_Star_Vert = 11
        }

    }

}
