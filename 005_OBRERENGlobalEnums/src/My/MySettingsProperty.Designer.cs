#pragma warning disable 1591

namespace OBREREN.Global.Enums.My {
    [Microsoft.VisualBasic.HideModuleNameAttribute()]
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    internal sealed class MySettingsProperty {
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::OBREREN.Global.Enums.My.MySettings Settings {
            get {
                return global::OBREREN.Global.Enums.My.MySettings.Default;
            }
        }
    }
}

#pragma warning restore 1591
