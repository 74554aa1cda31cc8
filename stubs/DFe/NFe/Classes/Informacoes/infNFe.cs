// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Informacoes), written
// from the program's callers: the NF-e information groups with the element names and order of the
// public NF-e 4.00 layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Utils;
using NFe.Classes.Informacoes.Cobranca;
using NFe.Classes.Informacoes.Destinatario;
using NFe.Classes.Informacoes.Detalhe;
using NFe.Classes.Informacoes.Emitente;
using NFe.Classes.Informacoes.Identificacao;
using NFe.Classes.Informacoes.Observacoes;
using NFe.Classes.Informacoes.Pagamento;
using NFe.Classes.Informacoes.Total;
using NFe.Classes.Informacoes.Transporte;

namespace NFe.Classes.Informacoes
{
    public class infNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        [XmlAttribute]
        public string Id { get; set; }

        public ide ide { get; set; }

        public emit emit { get; set; }

        public dest dest { get; set; }

        public retirada retirada { get; set; }

        public entrega entrega { get; set; }

        [XmlElement("autXML")]
        public List<autXML> autXML { get; set; }

        [XmlElement("det")]
        public List<det> det { get; set; } = new List<det>();

        public total total { get; set; }

        public transp transp { get; set; }

        public cobr cobr { get; set; }

        [XmlElement("pag")]
        public List<pag> pag { get; set; }

        public infAdic infAdic { get; set; }

        public global::Shared.NFe.Classes.Informacoes.InfRespTec.infRespTec infRespTec { get; set; }
    }

    /// <summary>Pick-up place (retirada) and delivery place (entrega) share the layout type TLocal.</summary>
    public class retirada
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string xNome { get; set; }

        public string xLgr { get; set; }

        public string nro { get; set; }

        public string xCpl { get; set; }

        public string xBairro { get; set; }

        public long cMun { get; set; }

        public string xMun { get; set; }

        public string UF { get; set; }

        public string CEP { get; set; }

        public int? cPais { get; set; }

        public bool ShouldSerializecPais() => cPais.HasValue;

        public string xPais { get; set; }

        public string fone { get; set; }

        public string email { get; set; }

        public string IE { get; set; }
    }

    public class entrega : retirada
    {
    }

    /// <summary>Who may download the document.</summary>
    public class autXML
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }
    }
}

namespace Shared.NFe.Classes.Informacoes.InfRespTec
{
    /// <summary>Technical responsible for the issuing system.</summary>
    public class infRespTec
    {
        public string CNPJ { get; set; }

        public string xContato { get; set; }

        public string email { get; set; }

        public string fone { get; set; }
    }
}
