// Stand-in for Autodesk Inventor's API (Autodesk.Inventor.Interop): the interfaces, delegates and enums that the add-ins
// 004 (SolvoVo) and 008 (iLogicAddIn) call, with the called members only. Plain interfaces: no [TypeIdentifier], so the
// add-ins compile against them and Mono, which has no type equivalence, can hand the stand-in's objects to the add-ins.
// StandInApplication.cs implements them.
using System.Collections;
using System.Runtime.CompilerServices;

namespace Inventor
{
    public enum EventTimingEnum { kBefore, kAfter, kAbort }
    public enum HandlingCodeEnum { kEventNotHandled, kEventHandled, kEventCanceled }
    public enum DocumentTypeEnum { kUnknownDocumentObject, kPartDocumentObject, kAssemblyDocumentObject, kDrawingDocumentObject, kPresentationDocumentObject, kNoDocument }
    public enum CommandTypesEnum { kShapeEditCmdType, kQueryOnlyCmdType, kNonShapeEditCmdType }
    public enum ButtonDisplayEnum { kDisplayTextInLearningMode, kAlwaysDisplayText, kNoTextWithIcon }

    public interface NameValueMap { }
    public interface ObjectsEnumerator { }

    public interface ApplicationAddInServer
    {
        void Activate(ApplicationAddInSite AddInSiteObject, bool FirstTime);
        void Deactivate();
        void ExecuteCommand(int CommandID);
        object Automation { get; }
    }

    public interface ApplicationAddInSite
    {
        Application Application { get; }
    }

    public interface Application
    {
        ApplicationEvents ApplicationEvents { get; }
        ApplicationAddIns ApplicationAddIns { get; }
        _Document ActiveDocument { get; }
        CommandManager CommandManager { get; }
        SoftwareVersion SoftwareVersion { get; }
        UserInterfaceManager UserInterfaceManager { get; }
    }

    public interface SoftwareVersion
    {
        int Major { get; }
    }

    public interface ApplicationAddIns : IEnumerable
    {
        [IndexerName("ItemById")]
        ApplicationAddIn this[string ClientId] { get; }
    }

    public interface ApplicationAddIn
    {
        void Activate();
        void Deactivate();
        bool Activated { get; }
        object Automation { get; }
        string ClassIdString { get; }
    }

    public delegate void ApplicationEventsSink_OnNewDocumentEventHandler(_Document DocumentObject, EventTimingEnum BeforeOrAfter, NameValueMap Context, out HandlingCodeEnum HandlingCode);
    public delegate void ApplicationEventsSink_OnOpenDocumentEventHandler(_Document DocumentObject, string FullDocumentName, EventTimingEnum BeforeOrAfter, NameValueMap Context, out HandlingCodeEnum HandlingCode);
    public delegate void ApplicationEventsSink_OnActivateDocumentEventHandler(_Document DocumentObject, EventTimingEnum BeforeOrAfter, NameValueMap Context, out HandlingCodeEnum HandlingCode);
    public delegate void ApplicationEventsSink_OnSaveDocumentEventHandler(_Document DocumentObject, EventTimingEnum BeforeOrAfter, NameValueMap Context, out HandlingCodeEnum HandlingCode);
    public delegate void ApplicationEventsSink_OnCloseDocumentEventHandler(_Document DocumentObject, string FullDocumentName, EventTimingEnum BeforeOrAfter, NameValueMap Context, out HandlingCodeEnum HandlingCode);
    public delegate void ApplicationEventsSink_OnTerminateDocumentEventHandler(_Document DocumentObject, string FullDocumentName, EventTimingEnum BeforeOrAfter, NameValueMap Context, out HandlingCodeEnum HandlingCode);

    public interface ApplicationEvents
    {
        event ApplicationEventsSink_OnNewDocumentEventHandler OnNewDocument;
        event ApplicationEventsSink_OnOpenDocumentEventHandler OnOpenDocument;
        event ApplicationEventsSink_OnActivateDocumentEventHandler OnActivateDocument;
        event ApplicationEventsSink_OnSaveDocumentEventHandler OnSaveDocument;
        event ApplicationEventsSink_OnCloseDocumentEventHandler OnCloseDocument;
        event ApplicationEventsSink_OnTerminateDocumentEventHandler OnTerminateDocument;
    }

    // Declared in this order (Document, then _Document deriving from it) so that a _Document can be passed where a
    // Document is asked for, as 008's clsCheckApps.execButton does.
    public interface Document
    {
        string FullFileName { get; }
        string DisplayName { get; }
        DocumentTypeEnum DocumentType { get; }
        PropertySets PropertySets { get; }
    }
    public interface _Document : Document { }

    public interface PropertySets : IEnumerable
    {
        PropertySet this[object Index] { get; }
    }
    public interface PropertySet : IEnumerable
    {
        string Name { get; }
        Property this[object Index] { get; }
    }
    public interface Property
    {
        string Name { get; }
        dynamic Value { get; set; }
    }

    public interface CommandManager
    {
        ControlDefinitions ControlDefinitions { get; }
        void StopActiveCommand();
    }

    public interface ControlDefinitions : IEnumerable
    {
        ControlDefinition this[object Index] { get; }
        ButtonDefinition AddButtonDefinition(string DisplayName, string InternalName, CommandTypesEnum Classification, object ClientId, string DescriptionText = "", string ToolTipText = "", object StandardIcon = null, object LargeIcon = null, ButtonDisplayEnum ButtonDisplay = ButtonDisplayEnum.kDisplayTextInLearningMode);
    }

    public interface ControlDefinition
    {
        string InternalName { get; }
        bool Enabled { get; set; }
        void Execute();
    }

    public delegate void ButtonDefinitionSink_OnExecuteEventHandler(NameValueMap Context);

    public interface ButtonDefinition : ControlDefinition
    {
        event ButtonDefinitionSink_OnExecuteEventHandler OnExecute;
    }

    public interface UserInterfaceManager
    {
        Ribbons Ribbons { get; }
        UserInterfaceEvents UserInterfaceEvents { get; }
    }

    public delegate void UserInterfaceEventsSink_OnResetEnvironmentsEventHandler(ObjectsEnumerator Environments, NameValueMap Context);
    public delegate void UserInterfaceEventsSink_OnResetRibbonInterfaceEventHandler(NameValueMap Context);

    public interface UserInterfaceEvents
    {
        event UserInterfaceEventsSink_OnResetEnvironmentsEventHandler OnResetEnvironments;
        event UserInterfaceEventsSink_OnResetRibbonInterfaceEventHandler OnResetRibbonInterface;
    }

    // Items are looked up by their 1-based position or by their internal name.
    public interface Ribbons : IEnumerable
    {
        int Count { get; }
        Ribbon this[object Index] { get; }
    }
    public interface Ribbon
    {
        string InternalName { get; }
        RibbonTabs RibbonTabs { get; }
    }
    public interface RibbonTabs : IEnumerable
    {
        int Count { get; }
        RibbonTab this[object Index] { get; }
        RibbonTab Add(string DisplayName, string InternalName, string ClientId, string TargetTabInternalName = "", bool InsertBeforeTargetTab = false, bool Contextual = false);
    }
    public interface RibbonTab
    {
        string InternalName { get; }
        RibbonPanels RibbonPanels { get; }
        void Delete();
    }
    public interface RibbonPanels : IEnumerable
    {
        int Count { get; }
        RibbonPanel this[object Index] { get; }
        RibbonPanel Add(string DisplayName, string InternalName, string ClientId, string TargetPanelInternalName = "", bool InsertBeforeTargetPanel = false);
    }
    public interface RibbonPanel
    {
        string InternalName { get; }
        CommandControls CommandControls { get; }
        void Delete();
    }
    public interface CommandControls : IEnumerable
    {
        int Count { get; }
        CommandControl AddButton(ButtonDefinition ButtonDefinition, bool UseLargeIcon = false, bool ShowText = true, string TargetControlInternalName = "", bool InsertBeforeTargetControl = false);
    }
    public interface CommandControl
    {
        ControlDefinition ControlDefinition { get; }
    }
}
