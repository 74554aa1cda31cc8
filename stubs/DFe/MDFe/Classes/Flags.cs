// Stand-in for the outside electronic-fiscal-documents library (MDFe.Classes.Flags and
// MDFe.Utils.Flags), written from the program's callers: the code lists of the public MDF-e 3.00
// layout. Where the callers use two names for one code, both stand for that code; where they
// assign the code as text, the numeric value is the code.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;

namespace MDFe.Classes.Flags
{
    public enum ModeloDocumento
    {
        [XmlEnum("58")] MDFe = 58
    }

    public enum MDFeTipoEmitente
    {
        [XmlEnum("1")] PrestadorServico = 1,
        [XmlEnum("2")] Outros = 2
    }

    public enum MDFeTpTransp
    {
        [XmlEnum("1")] ETC = 1,
        [XmlEnum("2")] TAC = 2,
        [XmlEnum("3")] CTC = 3
    }

    public enum MDFeModal
    {
        [XmlEnum("1")] Rodoviario = 1,
        [XmlEnum("2")] Aereo = 2,
        [XmlEnum("3")] Aquaviario = 3,
        [XmlEnum("4")] Ferroviario = 4
    }

    public enum MDFeTipoEmissao
    {
        [XmlEnum("1")] Normal = 1,
        [XmlEnum("2")] ContingenciaOffLine = 2
    }

    public enum MDFeIdentificacaoProcessoEmissao
    {
        [XmlEnum("0")] AplicativoContribuinte = 0
    }

    public enum MDFeVersaoModal
    {
        [XmlEnum("1.00")] Versao100 = 100,
        [XmlEnum("3.00")] Versao300 = 300
    }

    public enum MDFeCUnid
    {
        [XmlEnum("01")] KG = 1,
        [XmlEnum("02")] TON = 2
    }

    /// <summary>Type of wheelset of the vehicle.</summary>
    public enum MDFeTpRod
    {
        [XmlEnum("01")] Truck = 1,
        [XmlEnum("02")] Toco = 2,
        [XmlEnum("03")] CavaloMecanico = 3,
        [XmlEnum("04")] VAN = 4,
        [XmlEnum("05")] Utilitario = 5,
        [XmlEnum("06")] Outros = 6
    }

    /// <summary>Type of body of the vehicle.</summary>
    public enum MDFeTpCar
    {
        [XmlEnum("00")] NaoAplicavel = 0,
        [XmlEnum("01")] Aberta = 1,
        [XmlEnum("02")] FechadaBau = 2,
        [XmlEnum("03")] Granelera = 3,
        [XmlEnum("04")] PortaContainer = 4,
        [XmlEnum("05")] Sider = 5
    }

    /// <summary>Who is responsible for the insurance.</summary>
    public enum MDFeRespSeg
    {
        [XmlEnum("1")] EmitenteDoMDFe = 1,
        [XmlEnum("2")] ContratanteDoServicoDeTransporte = 2
    }

    /// <summary>Type of the predominant cargo.</summary>
    public enum tpCarga
    {
        [XmlEnum("01")] GranelSolido = 1,
        [XmlEnum("02")] GranelLiquido = 2,
        [XmlEnum("03")] Frigorificada = 3,
        [XmlEnum("04")] Conteinerizada = 4,
        [XmlEnum("05")] CargaGeral = 5,
        [XmlEnum("06")] Neogranel = 6,
        [XmlEnum("07")] PerigosaGranelSolido = 7,
        [XmlEnum("08")] PerigosaGranelLiquido = 8,
        [XmlEnum("09")] PerigosaCargaFrigorificada = 9,
        [XmlEnum("10")] PerigosaConteinerizada = 10,
        [XmlEnum("11")] PerigosaCargaGeral = 11
    }
}

namespace MDFe.Utils.Flags
{
    /// <summary>Layout version of the MDF-e services.</summary>
    public enum VersaoServico
    {
        [XmlEnum("3.00")] Versao300 = 300,
        [XmlEnum("3.00")] ve300 = 300
    }
}
