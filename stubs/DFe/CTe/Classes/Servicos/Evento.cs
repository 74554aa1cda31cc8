// Stand-in for the outside electronic-fiscal-documents library (CTe.Classes.Servicos.Evento),
// written from the program's callers: the events of a CT-e (cancellation, correction letter,
// service in disagreement) and their answer, with the element names of the public CT-e 3.00
// layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using CTe.Classes.Servicos.Evento.Flags;
using CTe.Classes.Servicos.Tipos;

namespace CTe.Classes.Servicos.Evento.Flags
{
    /// <summary>Event types; the numeric value is the layout code.</summary>
    public enum CTeTipoEvento
    {
        [XmlEnum("110110")] CartaCorrecao = 110110,
        [XmlEnum("110111")] Cancelamento = 110111,
        [XmlEnum("610110")] PrestacaoDoServicoEmDesacordo = 610110
    }
}

namespace CTe.Classes.Servicos.Evento
{
    [XmlRoot("eventoCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class eventoCTe
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public infEventoEnv infEvento { get; set; }

        [XmlElement(Namespace = "http://www.w3.org/2000/09/xmldsig#")]
        public Signature Signature { get; set; }
    }

    public class infEventoEnv
    {
        [XmlAttribute]
        public string Id { get; set; }

        public Estado cOrgao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string CNPJ { get; set; }

        public string chCTe { get; set; }

        [XmlIgnore]
        public DateTimeOffset dhEvento { get; set; }

        [XmlElement("dhEvento")]
        public string ProxyDhEvento { get => XmlValor.DataHora(dhEvento); set => dhEvento = XmlValor.DataHoraOffset(value); }

        public CTeTipoEvento tpEvento { get; set; }

        public int nSeqEvento { get; set; }

        public detEvento detEvento { get; set; }
    }

    /// <summary>Details of the event: the group of its type.</summary>
    public class detEvento
    {
        [XmlAttribute]
        public versao versaoEvento { get; set; }

        [XmlElement("evCancCTe", typeof(evCancCTe))]
        [XmlElement("evCCeCTe", typeof(evCCeCTe))]
        [XmlElement("evPrestDesacordo", typeof(evPrestDesacordo))]
        public object EventoContainer { get; set; }
    }

    public class evCancCTe
    {
        public string descEvento { get; set; } = "Cancelamento";

        public string nProt { get; set; }

        public string xJust { get; set; }
    }

    /// <summary>Correction letter.</summary>
    public class evCCeCTe
    {
        public string descEvento { get; set; } = "Carta de Correcao";

        [XmlElement("infCorrecao")]
        public List<infCorrecao> infCorrecao { get; set; }

        public string xCondUso { get; set; } = "A Carta de Correcao e disciplinada pelo Art. 58-B do CONVENIO/SINIEF 06/89: Fica permitida a utilizacao de carta de correcao, para regularizacao de erro ocorrido na emissao de documentos fiscais relativos a prestacao de servico de transporte, desde que o erro nao esteja relacionado com: I - as variaveis que determinam o valor do imposto tais como: base de calculo, aliquota, diferenca de preco, quantidade, valor da prestacao;II - a correcao de dados cadastrais que implique mudanca do emitente, tomador, remetente ou do destinatario;III - a data de emissao ou de saida.";
    }

    /// <summary>One corrected field.</summary>
    public class infCorrecao
    {
        /// <summary>
        /// The layout's infCorrecao also has an optional nroItemAlterado after valorAlterado, which
        /// this stub has no element for.
        /// </summary>
        public string grupoAlterado { get; set; }

        public string campoAlterado { get; set; }

        public string valorAlterado { get; set; }
    }

    /// <summary>The taker declares the service in disagreement.</summary>
    public class evPrestDesacordo
    {
        public string descEvento { get; set; }

        public string indDesacordoOper { get; set; }

        public string xObs { get; set; }
    }

    [XmlRoot("retEventoCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class retEventoCTe : RetornoBase
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public infEventoRet infEvento { get; set; }
    }

    /// <summary>
    /// The layout's infEvento in an answer also carries cOrgao, tpEvento, xEvento, nSeqEvento and
    /// dhRegEvento. This stub keeps only the members shown, and XmlSerializer drops the other
    /// elements of a received answer without error.
    /// </summary>
    public class infEventoRet
    {
        [XmlAttribute]
        public string Id { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public string chCTe { get; set; }

        public string nProt { get; set; }
    }
}
