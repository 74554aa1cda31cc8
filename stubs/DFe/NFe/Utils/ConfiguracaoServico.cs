// Stand-in for the outside electronic-fiscal-documents library (NFe.Utils.ConfiguracaoServico),
// written from the program's callers: the settings of the NF-e services (environment, state,
// model, layout version, certificate, folders, time-out). The address of the web services is not
// here: the services read it from the setting DFE_WEBSERVICE_URL.
using System.Net;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes.Informacoes.Identificacao.Tipos;

namespace NFe.Utils
{
    public class ConfiguracaoServico
    {
        private static ConfiguracaoServico _instancia;

        public ConfiguracaoServico()
        {
            Certificado = new ConfiguracaoCertificado();
            VersaoLayout = VersaoServico.Versao400;
            ModeloDocumento = ModeloDocumento.NFe;
            tpEmis = TipoEmissao.teNormal;
            TimeOut = 100000;
        }

        /// <summary>The settings that the whole program shares.</summary>
        public static ConfiguracaoServico Instancia
        {
            get
            {
                if (_instancia == null) _instancia = new ConfiguracaoServico();
                return _instancia;
            }
        }

        public TipoAmbiente tpAmb { get; set; }

        public TipoEmissao tpEmis { get; set; }

        public Estado cUF { get; set; }

        public ModeloDocumento ModeloDocumento { get; set; }

        /// <summary>Layout version of every NF-e service.</summary>
        public VersaoServico VersaoLayout { get; set; }

        /// <summary>Layout version of the authorization service (the same as <see cref="VersaoLayout"/>).</summary>
        public VersaoServico VersaoNFeAutorizacao { get => VersaoLayout; set => VersaoLayout = value; }

        /// <summary>When set, the layout version follows <see cref="VersaoLayout"/> in every service.</summary>
        public bool DefineVersaoServicosAutomaticamente { get; set; }

        /// <summary>Time-out of a web-service call, in milliseconds.</summary>
        public int TimeOut { get; set; }

        public ConfiguracaoCertificado Certificado { get; set; }

        public SecurityProtocolType ProtocoloDeSeguranca { get; set; }

        /// <summary>Removes accents from the XML sent to the services.</summary>
        public bool RemoverAcentos { get; set; }

        /// <summary>Folder of the layout schemas (XSD) used by the validation.</summary>
        public string DiretorioSchemas { get; set; }

        /// <summary>Keeps a copy of every request and answer in <see cref="DiretorioSalvarXml"/>.</summary>
        public bool SalvarXmlServicos { get; set; }

        public string DiretorioSalvarXml { get; set; }

        internal string Versao => VersaoLayout == VersaoServico.Versao310 ? "3.10" : "4.00";
    }
}
