// Stand-in for the outside electronic-fiscal-documents library (CTe.Classes.Informacoes.Tipos and
// CTe.Classes.Servicos.Tipos), written from the program's callers: the code lists of the public
// CT-e 3.00 layout. Where the callers use two names for one code, both stand for that code.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;

namespace CTe.Classes.Informacoes.Tipos
{
    public enum tpImp
    {
        [XmlEnum("1")] Retrato = 1,
        [XmlEnum("2")] Paisagem = 2
    }

    public enum tpEmis
    {
        [XmlEnum("1")] teNormal = 1,
        [XmlEnum("1")] Normal = 1,
        [XmlEnum("4")] teEPEC = 4,
        [XmlEnum("5")] teFSDA = 5,
        [XmlEnum("7")] teSVCRS = 7,
        [XmlEnum("7")] ContingenciaSVCRS = 7,
        [XmlEnum("8")] teSVCSP = 8
    }

    public enum tpCTe
    {
        [XmlEnum("0")] Normal = 0,
        [XmlEnum("1")] Complemento = 1,
        [XmlEnum("2")] Anulacao = 2,
        [XmlEnum("3")] Substituto = 3,
        [XmlEnum("3")] Substituicao = 3
    }

    public enum procEmi
    {
        [XmlEnum("0")] AplicativoContribuinte = 0,
        [XmlEnum("1")] AvulsaFisco = 1,
        [XmlEnum("2")] AvulsaContribuite = 2,
        [XmlEnum("3")] ContribuinteAplicativoFisco = 3
    }

    public enum modal
    {
        [XmlEnum("01")] Rodoviario = 1,
        [XmlEnum("02")] Aereo = 2,
        [XmlEnum("03")] Aquaviario = 3,
        [XmlEnum("04")] Ferroviario = 4,
        [XmlEnum("05")] Dutoviario = 5,
        [XmlEnum("06")] Multimodal = 6
    }

    public enum tpServ
    {
        [XmlEnum("0")] Normal = 0,
        [XmlEnum("1")] SubContratacao = 1,
        [XmlEnum("1")] Subcontatacao = 1,
        [XmlEnum("2")] Redespacho = 2,
        [XmlEnum("3")] RedespachoIntermediario = 3,
        [XmlEnum("4")] ServicoVinculadoMultimodal = 4
    }

    public enum retira
    {
        [XmlEnum("0")] Sim = 0,
        [XmlEnum("1")] Nao = 1
    }

    public enum indIEToma
    {
        [XmlEnum("1")] Contribuinte_ICMS = 1,
        [XmlEnum("2")] Isento = 2,
        [XmlEnum("9")] Nao_Contribuinte = 9
    }

    /// <summary>Who takes the service.</summary>
    public enum toma
    {
        [XmlEnum("0")] Remetente = 0,
        [XmlEnum("1")] Expedidor = 1,
        [XmlEnum("2")] Recebedor = 2,
        [XmlEnum("3")] Destinatario = 3,
        [XmlEnum("4")] Outros = 4
    }

    /// <summary>CST of the ICMS of the CT-e; the numeric value is the code.</summary>
    public enum CST
    {
        [XmlEnum("00")] ICMS00 = 0,
        [XmlEnum("20")] ICMS20 = 20,
        [XmlEnum("40")] ICMS40 = 40,
        [XmlEnum("41")] ICMS41 = 41,
        [XmlEnum("51")] ICMS51 = 51,
        [XmlEnum("60")] ICMS60 = 60,
        [XmlEnum("90")] ICMS90 = 90
    }

    /// <summary>Unit of measure of the cargo.</summary>
    public enum cUnid
    {
        [XmlEnum("00")] M3 = 0,
        [XmlEnum("01")] KG = 1,
        [XmlEnum("02")] TON = 2,
        [XmlEnum("03")] UNIDADE = 3,
        [XmlEnum("04")] LTS = 4,
        [XmlEnum("05")] MMBTU = 5
    }

    /// <summary>Type of another document carried.</summary>
    public enum tpDoc
    {
        [XmlEnum("00")] Declaracao = 0,
        [XmlEnum("10")] Dutoviario = 10,
        [XmlEnum("59")] CFeSAT = 59,
        [XmlEnum("65")] NFCe = 65,
        [XmlEnum("99")] Outros = 99
    }

    public enum versaoModal
    {
        [XmlEnum("3.00")] Versao300 = 300
    }
}

namespace CTe.Classes.Servicos.Tipos
{
    /// <summary>Layout version of the CT-e services.</summary>
    public enum versao
    {
        [XmlEnum("2.00")] ve200 = 200,
        [XmlEnum("2.00")] VERSAO_200 = 200,
        [XmlEnum("2.00")] versao200 = 200,
        [XmlEnum("3.00")] ve300 = 300,
        [XmlEnum("3.00")] VERSAO_300 = 300,
        [XmlEnum("3.00")] Versao300 = 300,
        [XmlEnum("4.00")] ve400 = 400
    }
}
