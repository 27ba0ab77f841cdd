using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;

using Inventor;
using stdole;

using SolvoVo;

using OBREREN.Global;
using OBREREN.Global.ToolBox;
using OBREREN.Global.ToolBox.Settings;

using OBREREN.MediaManagement;

using OBREREN.MediaManagement.MMShared;
using OBREREN.MediaManagement.MMShared.tool.@params;

namespace SolvoVo
{
    /// <summary>
    /// Shared settings objects and the params instance used across the add-in. Each settings
    /// wrapper has its own section name: a settings file holds one settings object.
    /// </summary>
    public class clsOBREREN
    {
        public static OBREREN.MediaManagement.MMShared.clsMyAppSettings obrerenSettings = new OBREREN.MediaManagement.MMShared.clsMyAppSettings();
        public static OBREREN.MediaManagement.MMShared.clsAppSettingsWrapper obrerenSettingsWrapper = new OBREREN.MediaManagement.MMShared.clsAppSettingsWrapper("ShellPart_Params_MMShared", (ISettingsContainer)obrerenSettings, false);

        public static OBREREN.MediaManagement.MMShared.tool.@params.clsParams cSolvoVo = null;

        public static OBREREN.MediaManagement.Params.ParamsShared.clsMyAppSettings obrerenSettingsParams = new OBREREN.MediaManagement.Params.ParamsShared.clsMyAppSettings();
        public static OBREREN.MediaManagement.Params.ParamsShared.clsAppSettingsWrapper obrerenSettingsWrapperParams = new OBREREN.MediaManagement.Params.ParamsShared.clsAppSettingsWrapper("ShellPart_Params", (ISettingsContainer)obrerenSettingsParams, false);
    }

    [Guid("1dd476bc-a125-4920-a4db-d56e95e24bee")]
    public partial class SolvoVo_AddInServer : ApplicationAddInServer
    {
        // Inventor application object.
        private Inventor.Application _oApp = null;

        /// <summary>
        /// Button that opens the parameters window; it stays disabled while the window is open.
        /// </summary>
        private Inventor.ButtonDefinition cmdBtn1 = null;
        private Image imgBtn1_S = null;
        private Image imgBtn1_L = null;

        private string sAppPath = "";
        private string sAddInGUID = "";

        private Inventor.ApplicationEvents oAppEvents;
        private Inventor.UserInterfaceEvents oUIevents;

        private ApplicationEventsSink_OnActivateDocumentEventHandler OnActivateDocumentEvent = null;
        private ApplicationEventsSink_OnTerminateDocumentEventHandler OnTerminateDocumentEvent = null;

        private frmSolvoVo frmParams = null;

        private RibbonPanel oListPanel = null;
        private UserInterfaceEventsSink_OnResetEnvironmentsEventHandler UserInterfaceEventsSink_OnResetEnvironmentsEventDelegate;
        private UserInterfaceEventsSink_OnResetRibbonInterfaceEventHandler UserInterfaceEventsSink_OnResetRibbonInterfaceEventDelegate;

        public SolvoVo_AddInServer()
        {
        }
        // This function is called by Inventor when the AddIn is loaded.
        // The FirstTime flag is true the first time the AddIn is loaded,
        // then the ribbon panel for its button is created.
        public void Activate(ApplicationAddInSite addInSiteObject, bool firstTime)
        {
            _oApp = addInSiteObject.Application;
            sAppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            sAddInGUID = "{" + GetType().GUID.ToString().ToUpper() + "}";

            // The stored settings of the library parts, which reach their databases through modObjects.AppSettings.
            clsOBREREN.obrerenSettingsWrapper.Load();
            OBREREN.MediaManagement.MMShared.modObjects.AppSettings = clsOBREREN.obrerenSettingsWrapper;
            clsOBREREN.obrerenSettingsWrapperParams.Load();
            OBREREN.MediaManagement.Params.ParamsShared.modObjects.AppSettings = clsOBREREN.obrerenSettingsWrapperParams;

            oAppEvents = _oApp.ApplicationEvents;
            OnActivateDocumentEvent = new ApplicationEventsSink_OnActivateDocumentEventHandler(OnActivateDocumentEventHandler);
            oAppEvents.OnActivateDocument += OnActivateDocumentEvent;
            OnTerminateDocumentEvent = new ApplicationEventsSink_OnTerminateDocumentEventHandler(OnTerminateDocumentEventHandler);
            oAppEvents.OnTerminateDocument += OnTerminateDocumentEvent;

            oUIevents = _oApp.UserInterfaceManager.UserInterfaceEvents;
            UserInterfaceEventsSink_OnResetEnvironmentsEventDelegate = new UserInterfaceEventsSink_OnResetEnvironmentsEventHandler(UserInterfaceEvents_OnResetEnvironments);
            oUIevents.OnResetEnvironments += UserInterfaceEventsSink_OnResetEnvironmentsEventDelegate;
            UserInterfaceEventsSink_OnResetRibbonInterfaceEventDelegate = new UserInterfaceEventsSink_OnResetRibbonInterfaceEventHandler(UserInterfaceEvents_OnResetRibbonInterface);
            oUIevents.OnResetRibbonInterface += UserInterfaceEventsSink_OnResetRibbonInterfaceEventDelegate;

            imgBtn1_S = new Bitmap(SystemIcons.Application.ToBitmap(), 16, 16);
            imgBtn1_L = new Bitmap(SystemIcons.Application.ToBitmap(), 32, 32);
            IPictureDisp picBtn1_S = null;
            IPictureDisp picBtn1_L = null;
            try
            {
                picBtn1_S = ImageToPictureConverter.Convert(imgBtn1_S);
                picBtn1_L = ImageToPictureConverter.Convert(imgBtn1_L);
            }
            catch (NotImplementedException)
            {
                // No COM (Mono): the button gets no icons.
            }

            cmdBtn1 = _oApp.CommandManager.ControlDefinitions.AddButtonDefinition("OBREREN Params", "SolvoVo_cmdBtn1", CommandTypesEnum.kNonShapeEditCmdType, sAddInGUID, "Öffnet das Parameterfenster", "OBREREN Params", picBtn1_S, picBtn1_L);
            cmdBtn1.OnExecute += cmdBtn1_OnExecute;

            if (firstTime)
            {
                oListPanel = _oApp.UserInterfaceManager.Ribbons["Part"].RibbonTabs["id_AddInsTab"].RibbonPanels.Add("OBREREN Params", "SolvoVo_ParamsPanel", sAddInGUID);
                oListPanel.CommandControls.AddButton(cmdBtn1, true);
            }
        }
        // This function is called by Inventor when the AddIn is unloaded. 
        // The AddIn will be unloaded either manually by the user or
        // when the Inventor session is terminated
        public void Deactivate()
        {
            // release objects
            oUIevents = null; //signal to the GC that this object is no longer used
            // The panel may never have been created, so a null or failed delete is ignored.
            try
            {
                oListPanel.Delete();
            }
            catch { }

            _oApp = null;
            // Forces collection so released COM references are freed before Inventor finishes
            // unloading the add-in.
            System.GC.Collect();
            System.GC.WaitForPendingFinalizers();
        }

        // This is a new function in the ApplicationAddInServer interface.
        // Most AddIns will not implement this function.
        public void ExecuteCommand(int commandID)
        {
        }

        // This property is provided to allow the AddIn to expose an API 
        // of its own to other programs. Typically, this  would be done by
        // implementing the AddIn server component interface and 
        // returning that component from this property.
        public object Automation
        {
            get
            {
                // No automation API is exposed to other programs.
                return null;
            }
        }

        //*************************************************************************************
        private void UserInterfaceEvents_OnResetEnvironments(
            ObjectsEnumerator environments,
            NameValueMap context)
        {
        }
        //*************************************************************************************
        private void UserInterfaceEvents_OnResetRibbonInterface(
            NameValueMap context)
        {
        }
        //*************************************************************************************
        // called when the active document changes.
        //*************************************************************************************
        private void OnActivateDocumentEventHandler(
            Inventor._Document oDocument,
            Inventor.EventTimingEnum oTiming,
            Inventor.NameValueMap oValueMap,
            out Inventor.HandlingCodeEnum oHandling)
        {
            // Only after the document change is the button re-enabled; before it, the event is
            // just marked handled.
            if (oTiming == EventTimingEnum.kAfter)
            {
                try
                {
                    // Setting Enabled can throw if the button was not created; that is ignored so
                    // the handler never fails.
                    try
                    {
                        cmdBtn1.Enabled = true;
                    }
                    catch { }
                }
                finally
                {
                    // Assigned in finally because an out parameter must be set on every path.
                    oHandling = HandlingCodeEnum.kEventHandled;
                }
            }
            else
            {
                oHandling = HandlingCodeEnum.kEventHandled;
            }
        }

        //*************************************************************************************
        // called when the active document changes or the document in
        // its editor terminates.
        //*************************************************************************************
        private void OnTerminateDocumentEventHandler(
            Inventor._Document oDocument,
            string sFullDocName,
            Inventor.EventTimingEnum oTiming,
            Inventor.NameValueMap oValueMap,
            out Inventor.HandlingCodeEnum oHandling)
        {
            // Same pattern as document activation: the button is enabled again once a document has
            // closed.
            if (oTiming == EventTimingEnum.kAfter)
            {
                try
                {
                    try
                    {
                        cmdBtn1.Enabled = true;
                    }
                    catch { }
                }
                finally
                {
                    oHandling = HandlingCodeEnum.kEventHandled;
                }
            }
            else
            {
                oHandling = HandlingCodeEnum.kEventHandled;
            }
        }

        //*************************************************************************************
        private void cmdBtn1_OnExecute(NameValueMap Context)
        {
            try
            {
                // Only Inventor major version 27 is supported; any other version shows a message
                // and opens nothing.
                if (_oApp.SoftwareVersion.Major != 27)
                {
                    MessageBox.Show("Diese Applikation ist nicht mit dieser Inventor Version kompatibel", "Error: Versionskonflikt", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    return;
                }

                // Ends any running command so it does not conflict with the window.
                _oApp.CommandManager.StopActiveCommand();

                System.Windows.Forms.Application.EnableVisualStyles();

                // The window gets the button and this add-in's GUID, so it can enable the button
                // again and leave this add-in out when toggling.
                frmParams = new frmSolvoVo(_oApp, cmdBtn1, sAddInGUID);
                // Disabled before showing, which keeps a second window from being opened while
                // this one is open.
                cmdBtn1.Enabled = false;

                // Modeless, so Inventor stays usable while the window is open.
                frmParams.Show();
            }
            catch (Exception ex)
            {
                // Any failure is shown to the user instead of reaching Inventor.
                MessageBox.Show("An unexpected error occurred:\r" + ex.Message, "OBREREN Params AddIn", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        /// <summary>
        /// Derives from AxHost only to reach its protected static converter from Image to
        /// IPictureDisp, the picture type COM expects for button icons.
        /// </summary>
        public sealed class ImageToPictureConverter : System.Windows.Forms.AxHost
        {
            /// <summary>
            /// Private so the class is only used through its static Convert method.
            /// </summary>
            private ImageToPictureConverter() : base(null)
            {
                // Prevents this class from accidentally being instantiated. 
            }

            public static stdole.IPictureDisp Convert(System.Drawing.Image image)
            {
                return (IPictureDisp)GetIPictureDispFromPicture(image);
            }
        }
    }
}
