// Stand-in for the outside electronic-fiscal-documents library (MDFe.Utils.Configuracoes), written
// from the program's callers: the settings of the MDF-e services, shared by the whole program.
// The address of the web services is not here: the services read it from the setting
// DFE_WEBSERVICE_URL.
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using VersaoServico = MDFe.Utils.Flags.VersaoServico;

namespace MDFe.Utils.Configuracoes
{
    public class MDFeConfiguracao
    {
        static MDFeConfiguracao()
        {
            ConfiguracaoCertificado = new ConfiguracaoCertificado();
            VersaoWebService = new MDFeVersaoWebService();
        }

        public static ConfiguracaoCertificado ConfiguracaoCertificado { get; set; }

        /// <summary>Folder of the layout schemas.</summary>
        public static string CaminhoSchemas { get; set; }

        /// <summary>Keeps a copy of every request and answer in <see cref="CaminhoSalvarXml"/>.</summary>
        public static bool IsSalvarXml { get; set; }

        public static string CaminhoSalvarXml { get; set; }

        /// <summary>Adds the QR code (infMDFeSupl) when the MDF-e is sent.</summary>
        public static bool IsAdicionaQrCode { get; set; }

        public static MDFeVersaoWebService VersaoWebService { get; set; }
    }

    /// <summary>Version, environment, state and time-out of the MDF-e web services.</summary>
    public class MDFeVersaoWebService
    {
        public VersaoServico VersaoLayout { get; set; } = VersaoServico.Versao300;

        public TipoAmbiente TipoAmbiente { get; set; }

        public Estado UfEmitente { get; set; }

        /// <summary>Time-out of a web-service call, in milliseconds.</summary>
        public int TimeOut { get; set; } = 100000;
    }
}
