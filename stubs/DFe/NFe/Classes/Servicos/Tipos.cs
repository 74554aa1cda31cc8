// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Servicos.Tipos),
// written from the program's callers: code lists of the NF-e services.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;

namespace NFe.Classes.Servicos.Tipos
{
    /// <summary>Whether the authorization is answered at once (indSinc).</summary>
    public enum IndicadorSincronizacao
    {
        [XmlEnum("0")] Assincrono = 0,
        [XmlEnum("1")] Sincrono = 1
    }

    /// <summary>Event types; the numeric value is the layout code.</summary>
    public enum NFeTipoEvento
    {
        [XmlEnum("110110")] TeNfeCartaCorrecao = 110110,
        [XmlEnum("110111")] TeNfeCancelamento = 110111,
        [XmlEnum("210200")] TeMdConfirmacaoDaOperacao = 210200,
        [XmlEnum("210210")] TeMdCienciaDaOperacao = 210210,
        [XmlEnum("210220")] TeMdDesconhecimentoDaOperacao = 210220,
        [XmlEnum("210240")] TeMdOperacaoNaoRealizada = 210240
    }
}
