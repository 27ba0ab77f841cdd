using Inventor;

namespace OBREREN.Cad.iLogicAddIn
{
    internal partial class clsCheckApps
    {
        /// <summary>
        /// Runs the external iLogic rule sRuleName on the document through the automation object of the
        /// iLogic add-in, which is activated first if it is not loaded.
        /// </summary>
        private void runiLogicRuleExt(string sRuleName, Inventor._Document oDoc)
        {
            ApplicationAddIn oiLogicAddIn = _oApp.ApplicationAddIns["{3BDD8D79-2179-4B11-8A5A-257B1C0263AC}"];
            if (!oiLogicAddIn.Activated) oiLogicAddIn.Activate();
            dynamic oiLogicAuto = oiLogicAddIn.Automation;
            oiLogicAuto.RunExternalRule(oDoc, sRuleName);
        }
    }
}
