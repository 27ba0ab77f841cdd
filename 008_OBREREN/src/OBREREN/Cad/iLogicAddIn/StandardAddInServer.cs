/*
 * Acts as the Inventor add-in entry point. Activate loads the job lists from InventorJobs.xml
 * beside the assembly and subscribes five document events; Deactivate removes the same five
 * handlers. Each handler first sets HandlingCode to kEventHandled, then hands the event's document
 * and the matching before- or after-list from clsXmlFile to clsCheckApps, which runs the listed
 * jobs. Several handlers act only when the event's document is the application's active document,
 * compared by full file name. Activate must run before any event arrives, because the handlers
 * rely on the objects it creates.
 */
using System.Runtime.InteropServices;
using Microsoft.Win32;
using Inventor;

namespace OBREREN.Cad.iLogicAddIn
{
    /// <summary>
    /// This is the primary AddIn Server class that implements the ApplicationAddInServer interface
    /// that all Inventor AddIns are required to implement. The communication between Inventor and
    /// the AddIn is via the methods on this interface.
    /// </summary>
    [GuidAttribute("202adbdd-3f99-477d-8d00-5b51a98ed43c")]
    public partial class StandardAddInServer : Inventor.ApplicationAddInServer
    {
        /// <summary>
        /// Set in Activate from the site and cleared in Deactivate. Handlers use it for the
        /// active-document test and pass it to clsCheckApps.
        /// </summary>
        private Inventor.Application _oApp;

        /// <summary>
        /// Holds the ten per-event job lists read in Activate; handlers only read its fields.
        /// </summary>
        clsXmlFile cXml = null;
        clsCheckApps cApps = null;

        /// <summary>
        /// Kept in a field so that Deactivate removes the handlers from the same event source they
        /// were added to.
        /// </summary>
        private Inventor.ApplicationEvents oAppEvents;

        /// <summary>
        /// Inventor creates the object through COM; all setup is deferred to Activate.
        /// </summary>
        public StandardAddInServer()
        { }

        /// <summary>
        /// Called by Inventor when the AddIn is loaded: reads the jobs file InventorJobs.xml from the AddIn's
        /// folder and hooks the document events that run its jobs.
        /// </summary>
        public void Activate(Inventor.ApplicationAddInSite addInSiteObject, bool firstTime)
        {
            _oApp = addInSiteObject.Application;
            cXml = new clsXmlFile();
            cApps = new clsCheckApps();

            // When the file is missing, readXML only shows a message and every list stays null.
            // checkJobsToDo* then return at once, so the add-in loads but does nothing on events.
            cXml.readXML(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "InventorJobs.xml"));

            oAppEvents = _oApp.ApplicationEvents;
            oAppEvents.OnNewDocument += ApplicationEvents_OnNewDocument;
            oAppEvents.OnOpenDocument += ApplicationEvents_OnOpenDocument;
            oAppEvents.OnActivateDocument += DocumentEvents_OnActivateDocument;
            oAppEvents.OnSaveDocument += ApplicationEvents_OnSaveDocument;
            oAppEvents.OnCloseDocument += ApplicationEvents_OnCloseDocument;
        }

        /// <summary>
        /// Called by Inventor when the AddIn is unloaded: unhooks the document events.
        /// </summary>
        public void Deactivate()
        {
            oAppEvents.OnNewDocument -= ApplicationEvents_OnNewDocument;
            oAppEvents.OnOpenDocument -= ApplicationEvents_OnOpenDocument;
            oAppEvents.OnActivateDocument -= DocumentEvents_OnActivateDocument;
            oAppEvents.OnSaveDocument -= ApplicationEvents_OnSaveDocument;
            oAppEvents.OnCloseDocument -= ApplicationEvents_OnCloseDocument;
            // Dropping the references after unhooking lets the COM objects they point to be
            // released.
            oAppEvents = null;
            _oApp = null;
        }

        public void ExecuteCommand(int commandID)
        { }

        #region ApplicationAddInServer Members

        public object Automation
        {
            // This property is provided to allow the AddIn to expose an API 
            // of its own to other programs. Typically, this  would be done by
            // implementing the AddIn's API interface in a class and returning 
            // that class object through this property.
            get { return null; }
        }

        /// <summary>
        /// New documents run the before-list on kBefore and the after-list on kAfter, with no
        /// active-document test in either phase.
        /// </summary>
        private void ApplicationEvents_OnNewDocument(Inventor._Document DocumentObject, Inventor.EventTimingEnum BeforeOrAfter, Inventor.NameValueMap Context, out Inventor.HandlingCodeEnum HandlingCode)
        {
            // Assigned first so the out parameter is set on every path, including when no timing
            // branch matches.
            HandlingCode = Inventor.HandlingCodeEnum.kEventHandled;

            if (BeforeOrAfter == Inventor.EventTimingEnum.kBefore)
            {
                cApps.checkJobsToDoBefore(_oApp, DocumentObject, cXml.xBeforeOnNew);
            }
            if (BeforeOrAfter == Inventor.EventTimingEnum.kAfter)
            {
                cApps.checkJobsToDoAfter(_oApp, DocumentObject, cXml.xAfterOnNew);
            }

        }
        private void ApplicationEvents_OnOpenDocument(Inventor._Document DocumentObject, string FullDocumentName, Inventor.EventTimingEnum BeforeOrAfter, Inventor.NameValueMap Context, out Inventor.HandlingCodeEnum HandlingCode)
        {
            HandlingCode = Inventor.HandlingCodeEnum.kEventHandled;

            if (BeforeOrAfter == Inventor.EventTimingEnum.kBefore)
            {
                cApps.checkJobsToDoBefore(_oApp, DocumentObject, cXml.xBeforeOnOpen);
            }
            if (BeforeOrAfter == Inventor.EventTimingEnum.kAfter)
            {
                // After an open, jobs run only if the opened document is the active one, so a
                // document opened without becoming active gets no after-open jobs.
                if (_oApp.ActiveDocument.FullFileName == DocumentObject.FullFileName) cApps.checkJobsToDoAfter(_oApp, DocumentObject, cXml.xAfterOnOpen);
            }
        }
        /// <summary>
        /// The before-phase has no active-document test, while the after-phase repeats the test
        /// used for open.
        /// </summary>
        private void DocumentEvents_OnActivateDocument(Inventor._Document DocumentObject, Inventor.EventTimingEnum BeforeOrAfter, Inventor.NameValueMap oValueMap, out Inventor.HandlingCodeEnum HandlingCode)
        {
            HandlingCode = Inventor.HandlingCodeEnum.kEventHandled;

            if (BeforeOrAfter == Inventor.EventTimingEnum.kBefore)
            {
                cApps.checkJobsToDoBefore(_oApp, DocumentObject, cXml.xBeforeOnActivate);
            }
            if (BeforeOrAfter == Inventor.EventTimingEnum.kAfter)
            {
                if (_oApp.ActiveDocument.FullFileName == DocumentObject.FullFileName) cApps.checkJobsToDoAfter(_oApp, DocumentObject, cXml.xAfterOnActivate);
            }
        }
        /// <summary>
        /// Both phases are gated on the document being active, so saving a document that is not the
        /// active one runs no save jobs at all.
        /// </summary>
        private void ApplicationEvents_OnSaveDocument(Inventor._Document DocumentObject, Inventor.EventTimingEnum BeforeOrAfter, Inventor.NameValueMap Context, out Inventor.HandlingCodeEnum HandlingCode)
        {
            HandlingCode = Inventor.HandlingCodeEnum.kEventHandled;

            if (BeforeOrAfter == Inventor.EventTimingEnum.kBefore)
            {
                if (_oApp.ActiveDocument.FullFileName == DocumentObject.FullFileName) cApps.checkJobsToDoBefore(_oApp, DocumentObject, cXml.xBeforeOnSave);
            }
            if (BeforeOrAfter == Inventor.EventTimingEnum.kAfter)
            {
                if (_oApp.ActiveDocument.FullFileName == DocumentObject.FullFileName) cApps.checkJobsToDoAfter(_oApp, DocumentObject, cXml.xAfterOnSave);
            }
        }
        /// <summary>
        /// The before-phase requires the document to be active. The after-phase runs its jobs for
        /// every closed document, with no such check.
        /// </summary>
        private void ApplicationEvents_OnCloseDocument(Inventor._Document DocumentObject, string FullDocumentName, Inventor.EventTimingEnum BeforeOrAfter, Inventor.NameValueMap Context, out Inventor.HandlingCodeEnum HandlingCode)
        {
            HandlingCode = Inventor.HandlingCodeEnum.kEventHandled;

            if (BeforeOrAfter == Inventor.EventTimingEnum.kBefore)
            {
                if (_oApp.ActiveDocument.FullFileName == DocumentObject.FullFileName) cApps.checkJobsToDoBefore(_oApp, DocumentObject, cXml.xBeforeOnClose);
            }
            if (BeforeOrAfter == Inventor.EventTimingEnum.kAfter)
            {
                cApps.checkJobsToDoAfter(_oApp, DocumentObject, cXml.xAfterOnClose);
            }

        }



        #endregion

    }
}
