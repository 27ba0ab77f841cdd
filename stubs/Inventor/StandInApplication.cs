// Stand-in for Autodesk Inventor itself, in process: the application object the add-ins get through their site. It
// holds the documents (new/open/activate/save/close raise the application events before and after, as Inventor does;
// PropertySets[4] holds the user properties), the add-in list with a stand-in iLogic add-in, the command definitions
// and the ribbons, and prints what it does to stdout. Documents are kept in memory; no CAD file is read or written.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;

namespace Inventor
{
    public class StandInApplication : Application, ApplicationEvents, CommandManager, SoftwareVersion, UserInterfaceManager, UserInterfaceEvents
    {
        public readonly List<StandInDocument> Documents = new List<StandInDocument>();
        public readonly StandInItems<ApplicationAddIn> AddIns;
        public readonly StandInItems<ControlDefinition> Controls;
        public readonly StandInItems<StandInRibbonItem> RibbonList;
        // What the add-ins made happen: "<rule> on <document>" for every external iLogic rule, and executed commands.
        public readonly List<string> RulesRun = new List<string>();
        public readonly List<string> CommandsExecuted = new List<string>();

        private readonly Dictionary<DocumentTypeEnum, int> newCount = new Dictionary<DocumentTypeEnum, int>();
        private HandlingCodeEnum handling;

        public StandInApplication()
        {
            AddIns = new StandInItems<ApplicationAddIn>(this, a => a.ClassIdString);
            Controls = new StandInItems<ControlDefinition>(this, c => c.InternalName);
            RibbonList = new StandInItems<StandInRibbonItem>(this, r => r.InternalName);
            AddIns.Add(new StandInAddIn(this, new StandIniLogicAddIn(), false));
            Controls.Add(new StandInButton(this, "Zoom All", "AppZoomallCmd"));
            foreach (string name in new[] { "ZeroDoc", "Part", "Assembly", "Drawing", "Presentation" })
            {
                var ribbon = new StandInRibbonItem(this, RibbonList, name);
                RibbonList.Add(ribbon);
                ribbon.Items.Add(new StandInRibbonItem(this, ribbon.Items, "id_TabTools"));
                ribbon.Items.Add(new StandInRibbonItem(this, ribbon.Items, "id_AddInsTab"));
            }
        }

        public ApplicationEvents ApplicationEvents => this;
        public ApplicationAddIns ApplicationAddIns => AddIns;
        public _Document ActiveDocument { get; private set; }
        public CommandManager CommandManager => this;
        public SoftwareVersion SoftwareVersion => this;
        public UserInterfaceManager UserInterfaceManager => this;
        public int Major => 27;
        public ControlDefinitions ControlDefinitions => Controls;
        public Ribbons Ribbons => RibbonList;
        public UserInterfaceEvents UserInterfaceEvents => this;

        public event ApplicationEventsSink_OnNewDocumentEventHandler OnNewDocument;
        public event ApplicationEventsSink_OnOpenDocumentEventHandler OnOpenDocument;
        public event ApplicationEventsSink_OnActivateDocumentEventHandler OnActivateDocument;
        public event ApplicationEventsSink_OnSaveDocumentEventHandler OnSaveDocument;
        public event ApplicationEventsSink_OnCloseDocumentEventHandler OnCloseDocument;
        public event ApplicationEventsSink_OnTerminateDocumentEventHandler OnTerminateDocument;
        public event UserInterfaceEventsSink_OnResetEnvironmentsEventHandler OnResetEnvironments;
        public event UserInterfaceEventsSink_OnResetRibbonInterfaceEventHandler OnResetRibbonInterface;

        public void Print(string text) => Console.WriteLine("Inventor: " + text);

        public void StopActiveCommand() => Print("no active command to stop");

        // Puts a loaded add-in server into the add-in list and returns its site, for the host's Activate(site, true).
        public StandInAddIn AddAddIn(ApplicationAddInServer server)
        {
            var addIn = new StandInAddIn(this, server, true);
            AddIns.Add(addIn);
            Print("add-in " + server.GetType().FullName + " " + addIn.ClassIdString + " loaded");
            return addIn;
        }

        // type: Part, Assembly, Drawing or Presentation. At kBefore there is no document object yet.
        public void New(string type)
        {
            var docType = (DocumentTypeEnum)Enum.Parse(typeof(DocumentTypeEnum), "k" + type + "DocumentObject", true);
            Action<_Document, EventTimingEnum> raise = (d, t) => OnNewDocument?.Invoke(d, t, null, out handling);
            Raise("OnNewDocument", null, EventTimingEnum.kBefore, raise);
            newCount.TryGetValue(docType, out int n);
            newCount[docType] = ++n;
            var doc = new StandInDocument("", type + n, docType);
            Documents.Add(doc);
            Print("new document " + doc.DisplayName + " (" + docType + ")");
            ActivateDocument(doc);
            Raise("OnNewDocument", doc, EventTimingEnum.kAfter, raise);
        }

        public void Open(string path)
        {
            string fullName = Path.GetFullPath(path);
            Action<_Document, EventTimingEnum> raise = (d, t) => OnOpenDocument?.Invoke(d, fullName, t, null, out handling);
            Raise("OnOpenDocument", null, EventTimingEnum.kBefore, raise);
            var doc = new StandInDocument(fullName, Path.GetFileName(fullName), TypeOfFile(fullName));
            Documents.Add(doc);
            Print("opened " + doc.DisplayName + " (" + doc.DocumentType + ")");
            ActivateDocument(doc);
            Raise("OnOpenDocument", doc, EventTimingEnum.kAfter, raise);
        }

        // name: the display name (e.g. Part1, bracket.ipt) or the full file name of an open document.
        public void Activate(string name) => ActivateDocument(Documents.First(d => d.DisplayName == name || d.FullFileName == name));

        public void Save()
        {
            var doc = ActiveDocument;
            Action<_Document, EventTimingEnum> raise = (d, t) => OnSaveDocument?.Invoke(d, t, null, out handling);
            Raise("OnSaveDocument", doc, EventTimingEnum.kBefore, raise);
            Print("saved " + doc.DisplayName);
            Raise("OnSaveDocument", doc, EventTimingEnum.kAfter, raise);
        }

        // Closes the active document; the last one opened before it becomes active.
        public void Close()
        {
            var doc = ActiveDocument;
            Action<_Document, EventTimingEnum> raise = (d, t) => OnCloseDocument?.Invoke(d, doc.FullFileName, t, null, out handling);
            Action<_Document, EventTimingEnum> terminate = (d, t) => OnTerminateDocument?.Invoke(d, doc.FullFileName, t, null, out handling);
            Raise("OnCloseDocument", doc, EventTimingEnum.kBefore, raise);
            Documents.Remove((StandInDocument)doc);
            ActiveDocument = null;
            Print("closed " + doc.DisplayName);
            if (Documents.Count > 0) ActivateDocument(Documents.Last());
            Raise("OnCloseDocument", doc, EventTimingEnum.kAfter, raise);
            Raise("OnTerminateDocument", doc, EventTimingEnum.kBefore, terminate);
            Raise("OnTerminateDocument", doc, EventTimingEnum.kAfter, terminate);
        }

        // Sets a user-defined property (PropertySets[4]) of the active document.
        public void SetUserProperty(string name, string value)
        {
            var doc = (StandInDocument)ActiveDocument;
            doc.Sets[3].Set(name, value);
            Print(doc.DisplayName + ": user property " + name + " = " + value);
        }

        private void ActivateDocument(_Document doc)
        {
            Action<_Document, EventTimingEnum> raise = (d, t) => OnActivateDocument?.Invoke(d, t, null, out handling);
            Raise("OnActivateDocument", doc, EventTimingEnum.kBefore, raise);
            ActiveDocument = doc;
            Print("active document " + doc.DisplayName);
            Raise("OnActivateDocument", doc, EventTimingEnum.kAfter, raise);
        }

        private void Raise(string name, _Document doc, EventTimingEnum timing, Action<_Document, EventTimingEnum> raise)
        {
            Print("event " + name + " " + timing + (doc == null ? "" : " " + doc.DisplayName));
            raise(doc, timing);
        }

        private static DocumentTypeEnum TypeOfFile(string fileName)
        {
            switch (Path.GetExtension(fileName).ToLowerInvariant())
            {
                case ".ipt": return DocumentTypeEnum.kPartDocumentObject;
                case ".iam": return DocumentTypeEnum.kAssemblyDocumentObject;
                case ".idw": case ".dwg": return DocumentTypeEnum.kDrawingDocumentObject;
                case ".ipn": return DocumentTypeEnum.kPresentationDocumentObject;
                default: return DocumentTypeEnum.kUnknownDocumentObject;
            }
        }
    }

    // Inventor's collections: items by 1-based position or by name (an unknown name throws), and the Add methods.
    public class StandInItems<T> : List<T>, ApplicationAddIns, ControlDefinitions, Ribbons, RibbonTabs, RibbonPanels, CommandControls
    {
        protected readonly StandInApplication App;
        private readonly Func<T, string> nameOf;

        public StandInItems(StandInApplication app, Func<T, string> nameOf) { App = app; this.nameOf = nameOf; }

        public T Item(object index) => index is int i ? this[i - 1] : this.First(x => nameOf(x) == (string)index);

        ApplicationAddIn ApplicationAddIns.this[string ClientId] => (ApplicationAddIn)Item(ClientId);
        ControlDefinition ControlDefinitions.this[object Index] => (ControlDefinition)Item(Index);
        Ribbon Ribbons.this[object Index] => (Ribbon)Item(Index);
        RibbonTab RibbonTabs.this[object Index] => (RibbonTab)Item(Index);
        RibbonPanel RibbonPanels.this[object Index] => (RibbonPanel)Item(Index);

        // The icons may be null: Inventor shows the text only then.
        public ButtonDefinition AddButtonDefinition(string DisplayName, string InternalName, CommandTypesEnum Classification, object ClientId, string DescriptionText = "", string ToolTipText = "", object StandardIcon = null, object LargeIcon = null, ButtonDisplayEnum ButtonDisplay = ButtonDisplayEnum.kDisplayTextInLearningMode)
        {
            var button = new StandInButton(App, DisplayName, InternalName);
            Add((T)(object)button);
            App.Print("button " + InternalName + " defined by " + ClientId);
            return button;
        }

        public RibbonTab Add(string DisplayName, string InternalName, string ClientId, string TargetTabInternalName = "", bool InsertBeforeTargetTab = false, bool Contextual = false) => AddRibbonItem(InternalName);
        public RibbonPanel Add(string DisplayName, string InternalName, string ClientId, string TargetPanelInternalName = "", bool InsertBeforeTargetPanel = false) => AddRibbonItem(InternalName);

        private StandInRibbonItem AddRibbonItem(string internalName)
        {
            var item = new StandInRibbonItem(App, (StandInItems<StandInRibbonItem>)(object)this, internalName);
            Add((T)(object)item);
            App.Print("ribbon item " + internalName + " added");
            return item;
        }

        public CommandControl AddButton(ButtonDefinition ButtonDefinition, bool UseLargeIcon = false, bool ShowText = true, string TargetControlInternalName = "", bool InsertBeforeTargetControl = false)
        {
            Add((T)ButtonDefinition);
            App.Print("button " + ButtonDefinition.InternalName + " placed on a ribbon panel");
            return (CommandControl)ButtonDefinition;
        }
    }

    // A ribbon, ribbon tab or ribbon panel: Items holds its tabs or panels, Controls a panel's buttons.
    public class StandInRibbonItem : Ribbon, RibbonTab, RibbonPanel
    {
        private readonly StandInApplication app;
        private readonly StandInItems<StandInRibbonItem> parent;
        public readonly StandInItems<StandInRibbonItem> Items;
        public readonly StandInItems<CommandControl> Controls;

        public StandInRibbonItem(StandInApplication app, StandInItems<StandInRibbonItem> parent, string internalName)
        {
            this.app = app;
            this.parent = parent;
            InternalName = internalName;
            Items = new StandInItems<StandInRibbonItem>(app, i => i.InternalName);
            Controls = new StandInItems<CommandControl>(app, c => c.ControlDefinition.InternalName);
        }

        public string InternalName { get; }
        public RibbonTabs RibbonTabs => Items;
        public RibbonPanels RibbonPanels => Items;
        public CommandControls CommandControls => Controls;

        public void Delete()
        {
            parent.Remove(this);
            app.Print("ribbon item " + InternalName + " deleted");
        }
    }

    // A command button; Execute does what a click does: it raises OnExecute, unless the button is disabled.
    public class StandInButton : ButtonDefinition, CommandControl
    {
        private readonly StandInApplication app;

        public StandInButton(StandInApplication app, string displayName, string internalName)
        {
            this.app = app;
            DisplayName = displayName;
            InternalName = internalName;
        }

        public string DisplayName { get; }
        public string InternalName { get; }
        public bool Enabled { get; set; } = true;
        public ControlDefinition ControlDefinition => this;
        public event ButtonDefinitionSink_OnExecuteEventHandler OnExecute;

        public void Execute()
        {
            if (!Enabled)
            {
                app.Print("command " + InternalName + " is disabled");
                return;
            }
            app.CommandsExecuted.Add(InternalName);
            app.Print("command " + InternalName + " (" + DisplayName + ") executed");
            OnExecute?.Invoke(null);
        }
    }

    // An entry of the add-in list and the site its server gets. ClassIdString is the server class's [Guid] in braces.
    public class StandInAddIn : ApplicationAddIn, ApplicationAddInSite
    {
        private readonly StandInApplication app;
        private readonly ApplicationAddInServer server;
        private bool loaded;

        public StandInAddIn(StandInApplication app, ApplicationAddInServer server, bool activated)
        {
            this.app = app;
            this.server = server;
            loaded = Activated = activated;
            ClassIdString = "{" + server.GetType().GUID.ToString().ToUpperInvariant() + "}";
        }

        public string ClassIdString { get; }
        public bool Activated { get; private set; }
        public object Automation => Activated ? server.Automation : null;
        public Application Application => app;

        public void Activate()
        {
            if (Activated) return;
            Activated = true;
            server.Activate(this, !loaded);
            loaded = true;
            app.Print("add-in " + ClassIdString + " activated");
        }

        public void Deactivate()
        {
            if (!Activated) return;
            Activated = false;
            server.Deactivate();
            app.Print("add-in " + ClassIdString + " deactivated");
        }
    }

    // The iLogic add-in (load on demand). Its automation object runs external rules; here it records and prints which
    // rule ran on which document, as there is no iLogic rule engine.
    [Guid("3BDD8D79-2179-4B11-8A5A-257B1C0263AC")]
    public class StandIniLogicAddIn : ApplicationAddInServer
    {
        private StandInApplication app;

        public void Activate(ApplicationAddInSite AddInSiteObject, bool FirstTime) => app = (StandInApplication)AddInSiteObject.Application;
        public void Deactivate() { }
        public void ExecuteCommand(int CommandID) { }
        public object Automation => this;

        public void RunExternalRule(object Doc, string FileName)
        {
            app.RulesRun.Add(FileName + " on " + ((Document)Doc).DisplayName);
            Console.WriteLine("iLogic: external rule " + FileName + " ran on " + ((Document)Doc).DisplayName);
        }
    }

    // A document in memory. PropertySets: 1 summary, 2 document summary, 3 design tracking, 4 user defined.
    public class StandInDocument : _Document, PropertySets
    {
        public readonly List<StandInPropertySet> Sets = new List<StandInPropertySet>();

        public StandInDocument(string fullFileName, string displayName, DocumentTypeEnum documentType)
        {
            FullFileName = fullFileName;
            DisplayName = displayName;
            DocumentType = documentType;
            foreach (string name in new[] { "Inventor Summary Information", "Inventor Document Summary Information", "Design Tracking Properties", "Inventor User Defined Properties" })
                Sets.Add(new StandInPropertySet(name));
        }

        public string FullFileName { get; }
        public string DisplayName { get; }
        public DocumentTypeEnum DocumentType { get; }
        public PropertySets PropertySets => this;
        public PropertySet this[object Index] => Index is int i ? Sets[i - 1] : Sets.First(s => s.Name == (string)Index);
        public System.Collections.IEnumerator GetEnumerator() => Sets.GetEnumerator();
    }

    public class StandInPropertySet : List<StandInProperty>, PropertySet
    {
        public StandInPropertySet(string name) { Name = name; }

        public string Name { get; }
        public Property this[object Index] => Index is int i ? base[i - 1] : this.First(p => p.Name == (string)Index);

        public void Set(string name, object value)
        {
            var property = this.FirstOrDefault(p => p.Name == name);
            if (property == null) Add(property = new StandInProperty(name));
            property.Value = value;
        }
    }

    public class StandInProperty : Property
    {
        public StandInProperty(string name) { Name = name; }

        public string Name { get; }
        public dynamic Value { get; set; }
    }
}
