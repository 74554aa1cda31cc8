// Stand-in for the outside electronic-fiscal-documents library
// (CTe.Classes.Informacoes.infCTeNormal), written from the program's callers: the group of a
// normal or substitute CT-e (cargo, documents carried, previous documents, modal, substitution)
// with the element names and order of the public CT-e 3.00 layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Entidades;
using DFe.Utils;
using CTe.Classes.Informacoes.Tipos;
using CTe.Classes.Informacoes.infCTeNormal.docAnteriores;
using CTe.Classes.Informacoes.infCTeNormal.infCargas;
using CTe.Classes.Informacoes.infCTeNormal.infCteSubs;
using CTe.Classes.Informacoes.infCTeNormal.infDocumentos;
using CTe.Classes.Informacoes.infCTeNormal.infModals;

namespace CTe.Classes.Informacoes.infCTeNormal
{
    public class infCTeNorm
    {
        public infCarga infCarga { get; set; }

        public infDoc infDoc { get; set; }

        public docAnt docAnt { get; set; }

        public infModal infModal { get; set; }

        public infCteSub infCteSub { get; set; }
    }

    /// <summary>The cargo.</summary>
    public class infCarga
    {
        [XmlIgnore] public decimal? vCarga { get; set; }
        [XmlElement("vCarga")] public string ProxyVCarga { get => XmlValor.Dec(vCarga, 2); set => vCarga = XmlValor.DecN(value); }

        public string proPred { get; set; }

        public string xOutCat { get; set; }

        [XmlElement("infQ")]
        public List<infQ> infQ { get; set; }
    }

    /// <summary>Documents carried.</summary>
    public class infDoc
    {
        [XmlElement("infNFe")]
        public List<infNFe> infNFe { get; set; }

        [XmlElement("infOutros")]
        public List<infOutros> infOutros { get; set; }
    }

    /// <summary>Previous transport documents.</summary>
    public class docAnt
    {
        [XmlElement("emiDocAnt")]
        public List<emiDocAnt> emiDocAnt { get; set; }
    }

    /// <summary>Modal information; the modal group is written inside.</summary>
    public class infModal
    {
        [XmlAttribute]
        public versaoModal versaoModal { get; set; }

        [XmlElement("rodo", typeof(rodo))]
        public object ContainerModal { get; set; }
    }

    /// <summary>The CT-e that a substitute CT-e replaces.</summary>
    public class infCteSub
    {
        public string chCte { get; set; }

        public string refCteAnu { get; set; }

        public tomaICMS tomaICMS { get; set; }
    }
}

namespace CTe.Classes.Informacoes.infCTeNormal.infCargas
{
    /// <summary>Quantity of the cargo in one unit.</summary>
    public class infQ
    {
        public cUnid cUnid { get; set; }

        public string tpMed { get; set; }

        [XmlIgnore] public decimal qCarga { get; set; }
        [XmlElement("qCarga")] public string ProxyQCarga { get => XmlValor.Dec(qCarga, 4); set => qCarga = XmlValor.Dec(value); }
    }
}

namespace CTe.Classes.Informacoes.infCTeNormal.infDocumentos
{
    public class infNFe
    {
        public string chave { get; set; }
    }

    public class infOutros
    {
        public tpDoc tpDoc { get; set; }

        public string descOutros { get; set; }

        public string nDoc { get; set; }
    }
}

namespace CTe.Classes.Informacoes.infCTeNormal.docAnteriores
{
    /// <summary>Issuer of previous documents.</summary>
    public class emiDocAnt
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        [XmlIgnore]
        public Estado UF { get; set; }

        [XmlElement("UF")]
        public string ProxyUF { get => Sigla.De(UF); set => UF = Sigla.Para(value); }

        public string xNome { get; set; }

        [XmlElement("idDocAnt")]
        public List<idDocAnt> idDocAnt { get; set; }
    }

    public class idDocAnt
    {
        [XmlElement("idDocAntEle")]
        public List<idDocAntEle> idDocAntEle { get; set; }
    }

    /// <summary>An electronic previous document.</summary>
    public class idDocAntEle
    {
        public string chCTe { get; set; }
    }
}

namespace CTe.Classes.Informacoes.infCTeNormal.infModals
{
    /// <summary>Road modal.</summary>
    [XmlRoot("rodo", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class rodo
    {
        public string RNTRC { get; set; }
    }
}

namespace CTe.Classes.Informacoes.infCTeNormal.infCteSubs
{
    /// <summary>Document of the taker, in a substitution.</summary>
    public class tomaICMS
    {
        public string refNFe { get; set; }

        public string refCte { get; set; }
    }
}
