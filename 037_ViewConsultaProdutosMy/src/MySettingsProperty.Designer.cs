namespace View.Consulta.Produtos.My
{
    
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule()]
    [global::Microsoft.VisualBasic.HideModuleName()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    internal sealed class MySettingsProperty
    {
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::View.Consulta.Produtos.My.MySettings Settings
        {
            get
            {
                return global::View.Consulta.Produtos.My.MySettings.Default;
            }
        }
    }
}
