using System;
using System.IO;
using System.Windows.Forms;

using OBREREN.Global.ToolBox.ErrorHandling;
using OBREREN.MediaManagement.MMShared.tool.@params;
using OBREREN.MediaManagement.Params.ParamsShared;

namespace SolvoVo
{
    /// <summary>
    /// The parameters window: the dimension definitions of the catalogue (editable, saved with
    /// Speichern), their allocation rules, and the check of a tool's MNR with the parser. While it
    /// is open the add-ins listed in AddIns.xml beside the add-in are switched off; when it closes
    /// they are switched on again and the button is enabled again.
    /// </summary>
    public class frmSolvoVo : Form
    {
        private Inventor.Application _oApp = null;
        private Inventor.ButtonDefinition cmdBtn1 = null;
        private string sAddInGUID = "";
        private string sXMLname = "";

        private clsParamsDefinition cDefinition = null;
        private clsParamsAllocation cAllocation = null;

        private TextBox txtMNR = new TextBox { Name = "txtMNR", Width = 150 };
        private Button btnCheck = new Button { Name = "btnCheck", Text = "Prüfen", AutoSize = true };
        private Button btnSave = new Button { Name = "btnSave", Text = "Speichern", AutoSize = true };
        private Label lblStatus = new Label { Name = "lblStatus", Dock = DockStyle.Bottom, Height = 40 };
        private DataGridView dgvDefinition = new DataGridView { Name = "dgvDefinition", Dock = DockStyle.Fill };
        private DataGridView dgvAllocation = new DataGridView { Name = "dgvAllocation", Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false };

        public frmSolvoVo(Inventor.Application oApp, Inventor.ButtonDefinition oButton, string sGUID)
        {
            _oApp = oApp;
            cmdBtn1 = oButton;
            sAddInGUID = sGUID;
            sXMLname = Path.Combine(Path.GetDirectoryName(GetType().Assembly.Location), "AddIns.xml");

            Text = "OBREREN Params";
            Width = 900;
            Height = 600;

            FlowLayoutPanel pnlTop = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 35 };
            pnlTop.Controls.Add(new Label { Text = "MNR", AutoSize = true });
            pnlTop.Controls.Add(txtMNR);
            pnlTop.Controls.Add(btnCheck);
            pnlTop.Controls.Add(btnSave);
            SplitContainer split = new SplitContainer { Dock = DockStyle.Fill, Orientation = Orientation.Horizontal };
            split.Panel1.Controls.Add(dgvDefinition);
            split.Panel2.Controls.Add(dgvAllocation);
            Controls.Add(split);
            Controls.Add(pnlTop);
            Controls.Add(lblStatus);

            // Both load their rows from the catalogue when created.
            cDefinition = new clsParamsDefinition();
            cDefinition.ErrorHandling += ShowError;
            cAllocation = new clsParamsAllocation();
            cAllocation.ErrorHandling += ShowError;
            dgvDefinition.DataSource = cDefinition.Dimensioning;
            dgvAllocation.DataSource = cAllocation.Allocation;

            btnSave.Click += btnSave_Click;
            btnCheck.Click += btnCheck_Click;
            Load += frmSolvoVo_Load;
            FormClosed += frmSolvoVo_FormClosed;
        }

        private void frmSolvoVo_Load(object sender, EventArgs e)
        {
            new clsAddIns().toggleAddIns(_oApp, false, sXMLname, sAddInGUID);
        }

        private void frmSolvoVo_FormClosed(object sender, FormClosedEventArgs e)
        {
            new clsAddIns().toggleAddIns(_oApp, true, sXMLname, sAddInGUID);
            cmdBtn1.Enabled = true;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            dgvDefinition.EndEdit();
            // The edited row stays in edit until the grid leaves it, which a click on Speichern does not do.
            dgvDefinition.BindingContext[dgvDefinition.DataSource].EndCurrentEdit();
            // SaveDefinition empties and refills the table; under Mono a bound grid then moves onto its new-row line
            // before it gets the rows back, adds a row there and shows only that, so it is unbound meanwhile.
            dgvDefinition.DataSource = null;
            if (cDefinition.SaveDefinition()) lblStatus.Text = "Gespeichert.";
            dgvDefinition.DataSource = cDefinition.Dimensioning;
        }

        // The parser finds the definition allocated to the tool's STS; the tool's stored parameters are shown beside it.
        private void btnCheck_Click(object sender, EventArgs e)
        {
            try
            {
                OBREREN.MediaManagement.MMShared.clsMyAppSettings s = OBREREN.MediaManagement.MMShared.modObjects.AppSettings.NativSettingsObject;
                OBREREN.MediaManagement.Params.Parser.Parser oParser = new OBREREN.MediaManagement.Params.Parser.Parser(s.ServerDorveren, s.DatabaseDorveren, s.UserDorveren, s.PasswordDorveren, s.Server, s.Database, s.User, s.Password);
                OBREREN.MediaManagement.Params.Parser.ParseReturnObject ret = oParser.Parse(txtMNR.Text);
                if (ret.HasErrors) return;

                clsOBREREN.cSolvoVo = new clsParams();
                clsOBREREN.cSolvoVo.Load(txtMNR.Text, "", "");
                lblStatus.Text = ret.Description + " (" + ret.DimensioningID + "): " + ret.Params + Environment.NewLine + "Werkzeug: " + clsOBREREN.cSolvoVo.ParamsData.ParamsValueString;
            }
            catch (Exception ex)
            {
                lblStatus.Text = ex.Message;
            }
        }

        private void ShowError(ErrorArgs Detail)
        {
            lblStatus.Text = Detail.FunctionName + ": " + (Detail.SystemException == null ? "" : Detail.SystemException.Message);
        }
    }
}
