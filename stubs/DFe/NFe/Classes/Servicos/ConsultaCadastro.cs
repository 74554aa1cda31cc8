// Stand-in for the outside electronic-fiscal-documents library
// (NFe.Classes.Servicos.ConsultaCadastro), written from the program's callers: the query of a
// taxpayer's registration and its answer.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;

namespace NFe.Classes.Servicos.ConsultaCadastro
{
    /// <summary>Which document the query searches by.</summary>
    public enum ConsultaCadastroTipoDocumento
    {
        Ie = 0,
        Cnpj = 1,
        Cpf = 2
    }

    [XmlRoot("ConsCad", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class ConsCad
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infConsEnv infCons { get; set; }
    }

    public class infConsEnv
    {
        public string xServ { get; set; } = "CONS-CAD";

        public string UF { get; set; }

        public string IE { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }
    }

    [XmlRoot("retConsCad", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retConsCad
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infConsRet infCons { get; set; }
    }

    public class infConsRet
    {
        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }
    }
}
