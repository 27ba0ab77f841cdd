using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Inventor;
using OBREREN.Global.ToolBox.Settings;
using SolvoVo;
using Xunit;

namespace OBREREN.Tests
{
    // The Params add-in (004), started as the host starts it, with its stored settings pointing at the SQL Server
    // stand-in (SQLSTUB_HOST, SQLSTUB_PORT, SQLSTUB_USER, SQLSTUB_PASSWORD; defaults 127.0.0.1, 14330, mmtest, mmtest).
    // One class, so the tests share the add-in's settings and its AddIns.xml one after the other.
    public class ParamsAddInTests : IDisposable
    {
        private static string Setting(string name, string fallback)
        {
            string value = Environment.GetEnvironmentVariable(name);
            return string.IsNullOrEmpty(value) ? fallback : value;
        }

        private static readonly string Server = Setting("SQLSTUB_HOST", "127.0.0.1") + "," + Setting("SQLSTUB_PORT", "14330");
        private static readonly string User = Setting("SQLSTUB_USER", "mmtest");
        private static readonly string Password = Setting("SQLSTUB_PASSWORD", "mmtest");

        /// <summary>
        /// The add-in list that one test fills with the add-ins to switch off while the window is
        /// open.
        /// </summary>
        private readonly string xmlFile = Path.Combine(Path.GetDirectoryName(typeof(SolvoVo_AddInServer).Assembly.Location), "AddIns.xml");
        private readonly StandInApplication app = new StandInApplication();
        private readonly SolvoVo_AddInServer server = new SolvoVo_AddInServer();
        private readonly ButtonDefinition button;

        public ParamsAddInTests()
        {
            StoreStandInSettings();
            File.WriteAllText(xmlFile, "<AddIns/>");
            server.Activate(app.AddAddIn(server), true);
            // The button is looked up by its internal name, so Activate must already have created
            // it.
            button = (ButtonDefinition)app.Controls.Item("SolvoVo_cmdBtn1");
        }

        public void Dispose()
        {
            // Windows() returns a copied list, so closing forms does not change the collection
            // being looped over.
            foreach (Form window in Windows()) window.Close();
            server.Deactivate();
            File.Delete(xmlFile);
        }

        // What a user stores in the settings dialog: catalogue and ERP copy on the stand-in, with its SQL login.
        private static void StoreStandInSettings()
        {
            // Loading first keeps every stored setting that is not overwritten here when Save
            // writes them back.
            clsOBREREN.obrerenSettingsWrapper.Load();
            var mm = clsOBREREN.obrerenSettingsWrapper.NativSettingsObject;
            mm.Server = mm.ServerDorveren = Server;
            mm.User = mm.UserDorveren = User;
            mm.Password = mm.PasswordDorveren = Password;
            clsOBREREN.obrerenSettingsWrapper.Save();
            clsOBREREN.obrerenSettingsWrapperParams.Load();
            var katalog = clsOBREREN.obrerenSettingsWrapperParams.NativSettingsObject.KatalogSQLSettings;
            // SQL login rather than Windows authentication, so the user and password below are
            // used.
            katalog.AuthTyp = SettingsDefinition.SqlAuthType.SQL;
            katalog.Server = Server;
            katalog.User = User;
            katalog.Password = Password;
            clsOBREREN.obrerenSettingsWrapperParams.Save();
        }

        private static object Execute(string database, string sql, params object[] values)
        {
            using (var cn = new SqlConnection("Data Source=" + Server + ";Initial Catalog=" + database + ";User ID=" + User + ";Password=" + Password))
            {
                cn.Open();
                using (var cmd = new SqlCommand(sql, cn))
                {
                    for (int i = 0; i < values.Length; i++) cmd.Parameters.AddWithValue("p" + i, values[i]);
                    return cmd.ExecuteScalar();
                }
            }
        }

        private static List<frmSolvoVo> Windows() => System.Windows.Forms.Application.OpenForms.OfType<frmSolvoVo>().ToList();

        /// <summary>
        /// The search walks nested controls and takes the first match; a missing name throws on the
        /// [0] index.
        /// </summary>
        private static T Find<T>(Form window, string name) where T : Control => (T)window.Controls.Find(name, true)[0];

        /// <summary>
        /// This GUID is the one the XML lists in lower case; the class does nothing itself, and the
        /// test reads only the Activated state the host keeps for it.
        /// </summary>
        [Guid("CF4D953D-C20B-45EC-B29E-44307B106016")]
        public class ProfileAddIn : ApplicationAddInServer
        {
            public void Activate(ApplicationAddInSite AddInSiteObject, bool FirstTime) { }
            public void Deactivate() { }
            public void ExecuteCommand(int CommandID) { }
            public object Automation => null;
        }

        [Fact]
        public void ButtonOpensTheWindowOnceUntilADocumentIsActivated()
        {
            button.Execute();
            // The second press must not open a second window.
            button.Execute();

            Assert.Single(Windows());
            // The button stays disabled while the window is open; a new document enables it again.
            Assert.False(button.Enabled);
            app.New("Part");
            Assert.True(button.Enabled);
        }

        [Fact]
        public void ListedAddInsAreOffWhileTheWindowIsOpen_NotItself()
        {
            // Both ribbons get a Profile tab, and the XML lists Profile by GUID, an entry with no
            // GUID, and this add-in itself.
            var profile = app.AddAddIn(new ProfileAddIn());
            foreach (StandInRibbonItem ribbon in app.RibbonList.Take(2))
                ribbon.Items.Add(new StandInRibbonItem(app, ribbon.Items, "PROCAD:Profile:RibbonTab"));
            string own = "{" + typeof(SolvoVo_AddInServer).GUID.ToString() + "}";
            File.WriteAllText(xmlFile, "<AddIns><AddIn GUID='{cf4d953d-c20b-45ec-b29e-44307b106016}'/><AddIn Name='no GUID'/><AddIn GUID='" + own + "'/></AddIns>");

            button.Execute();

            // While the window is open, Profile is deactivated and its tabs removed, but the
            // add-in that owns the window stays active.
            Assert.False(profile.Activated);
            Assert.True(app.AddIns.Single(a => a.ClassIdString == own.ToUpper()).Activated);
            Assert.DoesNotContain(app.RibbonList.SelectMany(r => r.Items), tab => tab.InternalName == "PROCAD:Profile:RibbonTab");
            Windows().Single().Close();
            // Closing the window switches Profile back on.
            Assert.True(profile.Activated);
        }

        [Fact]
        public void WindowShowsAndSavesDefinitionsAndChecksAToolsMNR()
        {
            // A fresh ten-character key keeps this run's rows apart from earlier ones.
            string key = Guid.NewGuid().ToString("N").Substring(0, 10);
            // SCOPE_IDENTITY comes back as a decimal, hence the conversion to int.
            int id = Convert.ToInt32(Execute("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning) VALUES (@p0, @p1); SELECT SCOPE_IDENTITY()", "Fraeser " + key, "D1;L1"));
            Execute("MMKatalog", "INSERT INTO tblDimensionAllocation (fk_tblDimensioningID, STS1) VALUES (@p0, @p1)", id, "FR" + key);
            Execute("MMKatalog", "INSERT INTO tblDocument (MNR, Dimension, FK_tblDimensioningID) VALUES (@p0, @p1, @p2)", "M" + key, "D1=10;L1=50", id);
            // The article ties MNR to STS1, which the allocation above maps to this dimensioning
            // row.
            Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT, STS1) VALUES (@p0, @p1, @p2)", "M" + key, "Fraeser " + key, "FR" + key);

            button.Execute();
            frmSolvoVo window = Windows().Single();
            DataGridView grid = Find<DataGridView>(window, "dgvDefinition");
            // The cell is found anew on each call, so the check after saving reads whatever row
            // the grid shows at that point.
            Func<DataGridViewCell> cell = () => grid.Rows.Cast<DataGridViewRow>().Single(r => !r.IsNewRow && (int)r.Cells["tblDimensioningID"].Value == id).Cells["Dimensioning"];
            grid.CurrentCell = cell();
            grid.BeginEdit(true);
            // Typing into the editing control leaves the edit uncommitted; pressing Save must take
            // it into the database.
            grid.EditingControl.Text = "D1;D2;L1";
            Find<Button>(window, "btnSave").PerformClick();

            Assert.Equal("D1;D2;L1", Execute("MMKatalog", "SELECT Dimensioning FROM tblDimensioning WHERE tblDimensioningID=@p0", id));
            Assert.Equal("D1;D2;L1", cell().Value);
            Find<TextBox>(window, "txtMNR").Text = "M" + key;
            Find<Button>(window, "btnCheck").PerformClick();
            // The status shows the dimensioning's comment, id and new definition, then the tool's
            // stored dimensions.
            Assert.Equal("Fraeser " + key + " (" + id + "): D1;D2;L1" + Environment.NewLine + "Werkzeug: D1=10;L1=50", Find<Label>(window, "lblStatus").Text);
            window.Close();
            Assert.True(button.Enabled);
        }
    }
}
