// Host example: does what Autodesk Inventor does for its add-ins, with the in-process stand-in of stubs/Inventor.
// It creates each add-in server by its type, activates it with a site, performs the host actions given on the
// command line, runs a message loop while an add-in window is open, and unloads the add-ins at the end.
using System;
using System.Threading;
using Inventor;

namespace InventorHost
{
    internal static class Program
    {
        // The add-in servers to load, by type name (assembly-qualified; their assemblies sit beside this program).
        private static readonly string[] AddInTypes =
        {
            "OBREREN.Cad.iLogicAddIn.StandardAddInServer, OBREREN.Cad.iLogicAddIn",
            "SolvoVo.SolvoVo_AddInServer, SolvoVo",
        };

        private const string Usage = "usage: InventorHost.exe [new Part|Assembly|Drawing|Presentation] [open <file>] [activate <name>] [save] [close] [prop <name>=<value>] [click <ButtonInternalName>] [sql <user>:<password>@<server>] ...";

        private static int Main(string[] args)
        {
            var app = new StandInApplication();
            foreach (string typeName in AddInTypes)
            {
                var server = (ApplicationAddInServer)Activator.CreateInstance(Type.GetType(typeName, true));
                server.Activate(app.AddAddIn(server), true);
            }

            for (int i = 0; i < args.Length; i++)
            {
                string action = args[i];
                string arg = action == "save" || action == "close" || i + 1 == args.Length ? "" : args[++i];
                Console.WriteLine("> " + action + " " + arg);
                switch (action)
                {
                    case "new": app.New(arg); break;
                    case "open": app.Open(arg); break;
                    case "activate": app.Activate(arg); break;
                    case "save": app.Save(); break;
                    case "close": app.Close(); break;
                    case "prop": app.SetUserProperty(arg.Split('=')[0], arg.Substring(arg.IndexOf('=') + 1)); break;
                    case "click": app.CommandManager.ControlDefinitions[arg].Execute(); break;
                    case "sql": StoreSqlSettings(arg); break;
                    default:
                        Console.WriteLine(Usage);
                        return 1;
                }
            }

            // Inventor keeps running while an add-in's window is open: pump messages until the last one is closed.
            while (System.Windows.Forms.Application.OpenForms.Count > 0)
            {
                System.Windows.Forms.Application.DoEvents();
                Thread.Sleep(20);
            }

            foreach (ApplicationAddIn addIn in app.ApplicationAddIns) addIn.Deactivate();
            Console.WriteLine("rules run: " + string.Join(", ", app.RulesRun));
            Console.WriteLine("commands executed: " + string.Join(", ", app.CommandsExecuted));
            return 0;
        }

        // Stores the Params add-in's (004) database settings, as its settings dialog would: the catalogue and the ERP
        // article copy on <server> with the SQL login <user>:<password>. The add-in has loaded them at Activate.
        private static void StoreSqlSettings(string arg)
        {
            string login = arg.Substring(0, arg.LastIndexOf('@'));
            string server = arg.Substring(arg.LastIndexOf('@') + 1);
            string user = login.Substring(0, login.IndexOf(':'));
            string password = login.Substring(login.IndexOf(':') + 1);

            var mm = SolvoVo.clsOBREREN.obrerenSettingsWrapper.NativSettingsObject;
            mm.Server = mm.ServerDorveren = server;
            mm.User = mm.UserDorveren = user;
            mm.Password = mm.PasswordDorveren = password;
            SolvoVo.clsOBREREN.obrerenSettingsWrapper.Save();

            var katalog = SolvoVo.clsOBREREN.obrerenSettingsWrapperParams.NativSettingsObject.KatalogSQLSettings;
            katalog.AuthTyp = OBREREN.Global.ToolBox.Settings.SettingsDefinition.SqlAuthType.SQL;
            katalog.Server = server;
            katalog.User = user;
            katalog.Password = password;
            SolvoVo.clsOBREREN.obrerenSettingsWrapperParams.Save();
            Console.WriteLine("settings stored: " + SolvoVo.clsOBREREN.obrerenSettingsWrapper.SettingsDB + ", " + SolvoVo.clsOBREREN.obrerenSettingsWrapperParams.SettingsDB);
        }
    }
}
