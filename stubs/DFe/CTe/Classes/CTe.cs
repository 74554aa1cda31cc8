// Stand-in for the outside electronic-fiscal-documents library (CTe.Classes), written from the
// program's callers: the CT-e document, its processed form and protocol, serialized with the
// element names of the public CT-e 3.00 layout (namespace http://www.portalfiscal.inf.br/cte),
// and the settings of the CT-e services. The address of the web services is not here: the
// services read it from the setting DFE_WEBSERVICE_URL.
using System;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using CTe.Classes.Informacoes;
using CTe.Classes.Informacoes.Tipos;
using CTe.Classes.Protocolo;
using CTe.Classes.Servicos.Tipos;

namespace CTe.Classes
{
    [XmlRoot("CTe", Namespace = Namespaces.CTe)]
    public class CTe
    {
        public infCte infCte { get; set; }

        /// <summary>QR code of the CT-e, added on signing when the settings ask for it.</summary>
        public infCTeSupl infCTeSupl { get; set; }

        [XmlElement(Namespace = "http://www.w3.org/2000/09/xmldsig#")]
        public Signature Signature { get; set; }
    }

    public class infCTeSupl
    {
        public string qrCodCTe { get; set; }
    }

    /// <summary>The CT-e with its authorization protocol.</summary>
    [XmlRoot("cteProc", Namespace = Namespaces.CTe)]
    public class cteProc
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public CTe CTe { get; set; }

        public protCTe protCTe { get; set; }
    }

    /// <summary>Settings of the CT-e services, shared by the whole program.</summary>
    public class ConfiguracaoServico
    {
        private static ConfiguracaoServico _instancia;

        public ConfiguracaoServico()
        {
            ConfiguracaoCertificado = new ConfiguracaoCertificado();
            VersaoLayout = versao.ve300;
            TipoEmissao = tpEmis.teNormal;
            TimeOut = 100000;
        }

        public static ConfiguracaoServico Instancia
        {
            get
            {
                if (_instancia == null) _instancia = new ConfiguracaoServico();
                return _instancia;
            }
        }

        public Estado cUF { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public versao VersaoLayout { get; set; }

        public tpEmis TipoEmissao { get; set; }

        public ConfiguracaoCertificado ConfiguracaoCertificado { get; set; }

        /// <summary>Time-out of a web-service call, in milliseconds.</summary>
        public int TimeOut { get; set; }

        /// <summary>Folder of the layout schemas (XSD) used by the validation.</summary>
        public string DiretorioSchemas { get; set; }

        /// <summary>Keeps a copy of every request and answer in <see cref="DiretorioSalvarXml"/>.</summary>
        public bool IsSalvarXml { get; set; }

        public string DiretorioSalvarXml { get; set; }

        /// <summary>Adds the QR code (infCTeSupl) when the CT-e is signed.</summary>
        public bool IsAdicionaQrCode { get; set; }
    }

    internal static class Namespaces
    {
        public const string CTe = "http://www.portalfiscal.inf.br/cte";
    }
}

namespace CTe.Classes.Protocolo
{
    public class protCTe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infProt infProt { get; set; }
    }

    public class infProt
    {
        [XmlAttribute]
        public string Id { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public string chCTe { get; set; }

        [XmlIgnore]
        public DateTimeOffset dhRecbto { get; set; }

        [XmlElement("dhRecbto")]
        public string ProxyDhRecbto { get => XmlValor.DataHora(dhRecbto); set => dhRecbto = XmlValor.DataHoraOffset(value); }

        public string nProt { get; set; }

        public string digVal { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }
    }
}
