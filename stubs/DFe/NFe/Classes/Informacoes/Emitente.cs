// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Informacoes.Emitente
// and .Destinatario), written from the program's callers: groups "emit" and "dest" of the public
// NF-e layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;
using DFe.Classes.Flags;

namespace NFe.Classes.Informacoes.Emitente
{
    public class emit
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string xNome { get; set; }

        public string xFant { get; set; }

        public enderEmit enderEmit { get; set; }

        public string IE { get; set; }

        public string CNAE { get; set; }

        public CRT CRT { get; set; }
    }

    public class enderEmit
    {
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
    }

    /// <summary>Tax regime of the issuer.</summary>
    public enum CRT
    {
        [XmlEnum("1")] SimplesNacional = 1,
        [XmlEnum("2")] SimplesNacionalExcessoSublimite = 2,
        [XmlEnum("3")] RegimeNormal = 3,
        [XmlEnum("4")] SimplesNacionalMei = 4
    }
}

namespace NFe.Classes.Informacoes.Destinatario
{
    public class dest
    {
        public dest()
        {
        }

        /// <summary>A recipient for a layout version; the group is the same in the 3.10 and 4.00
        /// layouts.</summary>
        public dest(VersaoServico versao)
        {
        }

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string idEstrangeiro { get; set; }

        public string xNome { get; set; }

        public enderDest enderDest { get; set; }

        public indIEDest indIEDest { get; set; }

        public string IE { get; set; }

        public string email { get; set; }
    }

    public class enderDest
    {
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
    }

    /// <summary>State-registration indicator of the recipient.</summary>
    public enum indIEDest
    {
        [XmlEnum("1")] ContribuinteICMS = 1,
        [XmlEnum("2")] Isento = 2,
        [XmlEnum("9")] NaoContribuinte = 9
    }
}
