// Stand-in for the outside electronic-fiscal-documents library (DFe.Classes.Flags), written from
// the program's callers: only the flags that the program uses, with their layout codes.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;

namespace DFe.Classes.Flags
{
    /// <summary>Document model (field "mod" of the layouts).</summary>
    public enum ModeloDocumento
    {
        [XmlEnum("55")] NFe = 55,
        [XmlEnum("57")] CTe = 57,
        [XmlEnum("58")] MDFe = 58,
        [XmlEnum("65")] NFCe = 65
    }

    /// <summary>Environment (field "tpAmb"): 1 production, 2 homologation. The callers use both
    /// the short and the "ta" names.</summary>
    public enum TipoAmbiente
    {
        [XmlEnum("1")] Producao = 1,
        [XmlEnum("2")] Homologacao = 2,
        [XmlEnum("1")] taProducao = 1,
        [XmlEnum("2")] taHomologacao = 2
    }

    /// <summary>Layout version of the NF-e services; the numeric value is the version times 100.</summary>
    public enum VersaoServico
    {
        [XmlEnum("3.10")] Versao310 = 310,
        [XmlEnum("4.00")] Versao400 = 400
    }
}
