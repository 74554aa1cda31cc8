// Stand-in for the outside electronic-fiscal-documents library
// (NFe.Classes.Informacoes.Detalhe.Tributacao), written from the program's callers: the item's
// taxes (ICMS, ICMS for the destination state, IPI, II, PIS, COFINS) with the element names and
// order of the public NF-e 4.00 layout. Each tax group is one of the layout's choices.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;
using DFe.Utils;
using NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual;
using NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.Tipos;
using NFe.Classes.Informacoes.Detalhe.Tributacao.Federal;
using NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.Tipos;

namespace NFe.Classes.Informacoes.Detalhe.Tributacao
{
    /// <summary>
    /// Holds an NF-e item's tax block for XmlSerializer. imposto holds one object per tax group.
    /// ICMS wraps a single ICMSBasico subclass, and that object's runtime type chooses the element
    /// name, such as ICMS00 or ICMSSN102. Each money or rate field pairs an ignored decimal with a
    /// string proxy that XmlValor writes with 2 or 4 decimals and reads back. Nullable fields are
    /// read through DecN and required ones through Dec. Unlike the public library's imposto, this
    /// stub has no ISSQN, PISST or COFINSST members, so those groups can be neither written nor
    /// read.
    /// </summary>
    public class imposto
    {
        [XmlIgnore]
        public decimal? vTotTrib { get; set; }

        [XmlElement("vTotTrib")]
        public string ProxyVTotTrib { get => XmlValor.Dec(vTotTrib, 2); set => vTotTrib = XmlValor.DecN(value); }

        public ICMS ICMS { get; set; }

        public IPI IPI { get; set; }

        public II II { get; set; }

        public PIS PIS { get; set; }

        public COFINS COFINS { get; set; }

        public ICMSUFDest ICMSUFDest { get; set; }
    }
}

namespace NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual
{
    public class ICMS
    {
        /// <summary>
        /// This choice lists only these fifteen groups; the public library's ICMS also maps
        /// ICMSPart and ICMSST from the 4.00 layout. XmlSerializer throws when serializing a
        /// TipoICMS of any ICMSBasico subclass not listed here.
        /// </summary>
        [XmlElement("ICMS00", typeof(ICMS00))]
        [XmlElement("ICMS10", typeof(ICMS10))]
        [XmlElement("ICMS20", typeof(ICMS20))]
        [XmlElement("ICMS30", typeof(ICMS30))]
        [XmlElement("ICMS40", typeof(ICMS40))]
        [XmlElement("ICMS51", typeof(ICMS51))]
        [XmlElement("ICMS60", typeof(ICMS60))]
        [XmlElement("ICMS70", typeof(ICMS70))]
        [XmlElement("ICMS90", typeof(ICMS90))]
        [XmlElement("ICMSSN101", typeof(ICMSSN101))]
        [XmlElement("ICMSSN102", typeof(ICMSSN102))]
        [XmlElement("ICMSSN201", typeof(ICMSSN201))]
        [XmlElement("ICMSSN202", typeof(ICMSSN202))]
        [XmlElement("ICMSSN500", typeof(ICMSSN500))]
        [XmlElement("ICMSSN900", typeof(ICMSSN900))]
        public ICMSBasico TipoICMS { get; set; }
    }

    /// <summary>Base of the ICMS groups.</summary>
    public abstract class ICMSBasico
    {
    }

    /// <summary>
    /// The 4.00 layout and the library's ICMS00 also carry the optional pFCP and vFCP after vICMS;
    /// this stub has no poverty-fund fields, so they are neither written nor read.
    /// </summary>
    public class ICMS00 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        public DeterminacaoBaseIcms modBC { get; set; }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 4); set => pICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }
    }

    /// <summary>
    /// The library's ICMS10 also carries the FCP fields (vBCFCP, pFCP, vFCP, and vBCFCPST, pFCPST,
    /// vFCPST for the substitution part); this stub leaves them all out.
    /// </summary>
    public class ICMS10 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        public DeterminacaoBaseIcms modBC { get; set; }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 4); set => pICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }

        public DeterminacaoBaseIcmsSt modBCST { get; set; }

        [XmlIgnore] public decimal? pMVAST { get; set; }
        [XmlElement("pMVAST")] public string ProxyPMVAST { get => XmlValor.Dec(pMVAST, 4); set => pMVAST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBCST { get; set; }
        [XmlElement("pRedBCST")] public string ProxyPRedBCST { get => XmlValor.Dec(pRedBCST, 4); set => pRedBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSST { get; set; }
        [XmlElement("pICMSST")] public string ProxyPICMSST { get => XmlValor.Dec(pICMSST, 4); set => pICMSST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSST { get; set; }
        [XmlElement("vICMSST")] public string ProxyVICMSST { get => XmlValor.Dec(vICMSST, 2); set => vICMSST = XmlValor.Dec(value); }
    }

    public class ICMS20 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        public DeterminacaoBaseIcms modBC { get; set; }

        [XmlIgnore] public decimal pRedBC { get; set; }
        [XmlElement("pRedBC")] public string ProxyPRedBC { get => XmlValor.Dec(pRedBC, 4); set => pRedBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 4); set => pICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }
    }

    public class ICMS30 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        public DeterminacaoBaseIcmsSt modBCST { get; set; }

        [XmlIgnore] public decimal? pMVAST { get; set; }
        [XmlElement("pMVAST")] public string ProxyPMVAST { get => XmlValor.Dec(pMVAST, 4); set => pMVAST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBCST { get; set; }
        [XmlElement("pRedBCST")] public string ProxyPRedBCST { get => XmlValor.Dec(pRedBCST, 4); set => pRedBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSST { get; set; }
        [XmlElement("pICMSST")] public string ProxyPICMSST { get => XmlValor.Dec(pICMSST, 4); set => pICMSST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSST { get; set; }
        [XmlElement("vICMSST")] public string ProxyVICMSST { get => XmlValor.Dec(vICMSST, 2); set => vICMSST = XmlValor.Dec(value); }
    }

    /// <summary>CST 40, 41 and 50.</summary>
    public class ICMS40 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }
    }

    public class ICMS51 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        /// <summary>
        /// modBC is nullable here, so the proxy gives null and the element is left out when it has
        /// no value. Reading parses the number with int.Parse and casts it without checking that it
        /// is defined. For example, "3" becomes DbiValorOperacao.
        /// </summary>
        [XmlIgnore] public DeterminacaoBaseIcms? modBC { get; set; }
        [XmlElement("modBC")] public string ProxyModBC { get => modBC.HasValue ? ((int)modBC.Value).ToString() : null; set => modBC = string.IsNullOrEmpty(value) ? (DeterminacaoBaseIcms?)null : (DeterminacaoBaseIcms)int.Parse(value); }

        [XmlIgnore] public decimal? pRedBC { get; set; }
        [XmlElement("pRedBC")] public string ProxyPRedBC { get => XmlValor.Dec(pRedBC, 4); set => pRedBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 4); set => pICMS = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMSOp { get; set; }
        [XmlElement("vICMSOp")] public string ProxyVICMSOp { get => XmlValor.Dec(vICMSOp, 2); set => vICMSOp = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pDif { get; set; }
        [XmlElement("pDif")] public string ProxyPDif { get => XmlValor.Dec(pDif, 4); set => pDif = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMSDif { get; set; }
        [XmlElement("vICMSDif")] public string ProxyVICMSDif { get => XmlValor.Dec(vICMSDif, 2); set => vICMSDif = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.DecN(value); }
    }

    /// <summary>ICMS charged before by tax substitution.</summary>
    public class ICMS60 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }
    }

    public class ICMS70 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        public DeterminacaoBaseIcms modBC { get; set; }

        [XmlIgnore] public decimal pRedBC { get; set; }
        [XmlElement("pRedBC")] public string ProxyPRedBC { get => XmlValor.Dec(pRedBC, 4); set => pRedBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 4); set => pICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }

        public DeterminacaoBaseIcmsSt modBCST { get; set; }

        [XmlIgnore] public decimal? pMVAST { get; set; }
        [XmlElement("pMVAST")] public string ProxyPMVAST { get => XmlValor.Dec(pMVAST, 4); set => pMVAST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBCST { get; set; }
        [XmlElement("pRedBCST")] public string ProxyPRedBCST { get => XmlValor.Dec(pRedBCST, 4); set => pRedBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSST { get; set; }
        [XmlElement("pICMSST")] public string ProxyPICMSST { get => XmlValor.Dec(pICMSST, 4); set => pICMSST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSST { get; set; }
        [XmlElement("vICMSST")] public string ProxyVICMSST { get => XmlValor.Dec(vICMSST, 2); set => vICMSST = XmlValor.Dec(value); }
    }

    /// <summary>Other operations; the base and ST groups are optional.</summary>
    public class ICMS90 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        [XmlIgnore] public DeterminacaoBaseIcms? modBC { get; set; }
        [XmlElement("modBC")] public string ProxyModBC { get => modBC.HasValue ? ((int)modBC.Value).ToString() : null; set => modBC = string.IsNullOrEmpty(value) ? (DeterminacaoBaseIcms?)null : (DeterminacaoBaseIcms)int.Parse(value); }

        [XmlIgnore] public decimal? vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBC { get; set; }
        [XmlElement("pRedBC")] public string ProxyPRedBC { get => XmlValor.Dec(pRedBC, 4); set => pRedBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 4); set => pICMS = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.DecN(value); }

        [XmlIgnore] public DeterminacaoBaseIcmsSt? modBCST { get; set; }
        [XmlElement("modBCST")] public string ProxyModBCST { get => modBCST.HasValue ? ((int)modBCST.Value).ToString() : null; set => modBCST = string.IsNullOrEmpty(value) ? (DeterminacaoBaseIcmsSt?)null : (DeterminacaoBaseIcmsSt)int.Parse(value); }

        [XmlIgnore] public decimal? pMVAST { get; set; }
        [XmlElement("pMVAST")] public string ProxyPMVAST { get => XmlValor.Dec(pMVAST, 4); set => pMVAST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBCST { get; set; }
        [XmlElement("pRedBCST")] public string ProxyPRedBCST { get => XmlValor.Dec(pRedBCST, 4); set => pRedBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pICMSST { get; set; }
        [XmlElement("pICMSST")] public string ProxyPICMSST { get => XmlValor.Dec(pICMSST, 4); set => pICMSST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMSST { get; set; }
        [XmlElement("vICMSST")] public string ProxyVICMSST { get => XmlValor.Dec(vICMSST, 2); set => vICMSST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMSDeson { get; set; }
        [XmlElement("vICMSDeson")] public string ProxyVICMSDeson { get => XmlValor.Dec(vICMSDeson, 2); set => vICMSDeson = XmlValor.DecN(value); }
    }

    /// <summary>Simples Nacional with credit (CSOSN 101).</summary>
    public class ICMSSN101 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csosnicms CSOSN { get; set; }

        [XmlIgnore] public decimal pCredSN { get; set; }
        [XmlElement("pCredSN")] public string ProxyPCredSN { get => XmlValor.Dec(pCredSN, 4); set => pCredSN = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vCredICMSSN { get; set; }
        [XmlElement("vCredICMSSN")] public string ProxyVCredICMSSN { get => XmlValor.Dec(vCredICMSSN, 2); set => vCredICMSSN = XmlValor.Dec(value); }
    }

    /// <summary>Simples Nacional without credit (CSOSN 102, 103, 300 and 400).</summary>
    public class ICMSSN102 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csosnicms CSOSN { get; set; }
    }

    /// <summary>Simples Nacional with credit and tax substitution (CSOSN 201).</summary>
    public class ICMSSN201 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csosnicms CSOSN { get; set; }

        public DeterminacaoBaseIcmsSt modBCST { get; set; }

        [XmlIgnore] public decimal? pMVAST { get; set; }
        [XmlElement("pMVAST")] public string ProxyPMVAST { get => XmlValor.Dec(pMVAST, 4); set => pMVAST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBCST { get; set; }
        [XmlElement("pRedBCST")] public string ProxyPRedBCST { get => XmlValor.Dec(pRedBCST, 4); set => pRedBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSST { get; set; }
        [XmlElement("pICMSST")] public string ProxyPICMSST { get => XmlValor.Dec(pICMSST, 4); set => pICMSST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSST { get; set; }
        [XmlElement("vICMSST")] public string ProxyVICMSST { get => XmlValor.Dec(vICMSST, 2); set => vICMSST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pCredSN { get; set; }
        [XmlElement("pCredSN")] public string ProxyPCredSN { get => XmlValor.Dec(pCredSN, 4); set => pCredSN = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vCredICMSSN { get; set; }
        [XmlElement("vCredICMSSN")] public string ProxyVCredICMSSN { get => XmlValor.Dec(vCredICMSSN, 2); set => vCredICMSSN = XmlValor.Dec(value); }
    }

    /// <summary>Simples Nacional without credit, with tax substitution (CSOSN 202 and 203).</summary>
    public class ICMSSN202 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csosnicms CSOSN { get; set; }

        public DeterminacaoBaseIcmsSt modBCST { get; set; }

        [XmlIgnore] public decimal? pMVAST { get; set; }
        [XmlElement("pMVAST")] public string ProxyPMVAST { get => XmlValor.Dec(pMVAST, 4); set => pMVAST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBCST { get; set; }
        [XmlElement("pRedBCST")] public string ProxyPRedBCST { get => XmlValor.Dec(pRedBCST, 4); set => pRedBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSST { get; set; }
        [XmlElement("pICMSST")] public string ProxyPICMSST { get => XmlValor.Dec(pICMSST, 4); set => pICMSST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSST { get; set; }
        [XmlElement("vICMSST")] public string ProxyVICMSST { get => XmlValor.Dec(vICMSST, 2); set => vICMSST = XmlValor.Dec(value); }
    }

    /// <summary>Simples Nacional, ICMS charged before (CSOSN 500).</summary>
    public class ICMSSN500 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csosnicms CSOSN { get; set; }
    }

    /// <summary>Simples Nacional, others (CSOSN 900); every value group is optional.</summary>
    public class ICMSSN900 : ICMSBasico
    {
        public OrigemMercadoria orig { get; set; }

        public Csosnicms CSOSN { get; set; }

        [XmlIgnore] public DeterminacaoBaseIcms? modBC { get; set; }
        [XmlElement("modBC")] public string ProxyModBC { get => modBC.HasValue ? ((int)modBC.Value).ToString() : null; set => modBC = string.IsNullOrEmpty(value) ? (DeterminacaoBaseIcms?)null : (DeterminacaoBaseIcms)int.Parse(value); }

        [XmlIgnore] public decimal? vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBC { get; set; }
        [XmlElement("pRedBC")] public string ProxyPRedBC { get => XmlValor.Dec(pRedBC, 4); set => pRedBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 4); set => pICMS = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.DecN(value); }

        [XmlIgnore] public DeterminacaoBaseIcmsSt? modBCST { get; set; }
        [XmlElement("modBCST")] public string ProxyModBCST { get => modBCST.HasValue ? ((int)modBCST.Value).ToString() : null; set => modBCST = string.IsNullOrEmpty(value) ? (DeterminacaoBaseIcmsSt?)null : (DeterminacaoBaseIcmsSt)int.Parse(value); }

        [XmlIgnore] public decimal? pMVAST { get; set; }
        [XmlElement("pMVAST")] public string ProxyPMVAST { get => XmlValor.Dec(pMVAST, 4); set => pMVAST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pRedBCST { get; set; }
        [XmlElement("pRedBCST")] public string ProxyPRedBCST { get => XmlValor.Dec(pRedBCST, 4); set => pRedBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pICMSST { get; set; }
        [XmlElement("pICMSST")] public string ProxyPICMSST { get => XmlValor.Dec(pICMSST, 4); set => pICMSST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMSST { get; set; }
        [XmlElement("vICMSST")] public string ProxyVICMSST { get => XmlValor.Dec(vICMSST, 2); set => vICMSST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pCredSN { get; set; }
        [XmlElement("pCredSN")] public string ProxyPCredSN { get => XmlValor.Dec(pCredSN, 4); set => pCredSN = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vCredICMSSN { get; set; }
        [XmlElement("vCredICMSSN")] public string ProxyVCredICMSSN { get => XmlValor.Dec(vCredICMSSN, 2); set => vCredICMSSN = XmlValor.DecN(value); }
    }

    /// <summary>ICMS due to the destination state in sales to final consumers of another state.</summary>
    public class ICMSUFDest
    {
        [XmlIgnore] public decimal vBCUFDest { get; set; }
        [XmlElement("vBCUFDest")] public string ProxyVBCUFDest { get => XmlValor.Dec(vBCUFDest, 2); set => vBCUFDest = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pFCPUFDest { get; set; }
        [XmlElement("pFCPUFDest")] public string ProxyPFCPUFDest { get => XmlValor.Dec(pFCPUFDest, 4); set => pFCPUFDest = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSUFDest { get; set; }
        [XmlElement("pICMSUFDest")] public string ProxyPICMSUFDest { get => XmlValor.Dec(pICMSUFDest, 4); set => pICMSUFDest = XmlValor.Dec(value); }

        /// <summary>
        /// Unlike the other rates in this class, pICMSInter is written with 2 decimals, which
        /// matches the layout's fixed values 4.00, 7.00 and 12.00.
        /// </summary>
        [XmlIgnore] public decimal pICMSInter { get; set; }
        [XmlElement("pICMSInter")] public string ProxyPICMSInter { get => XmlValor.Dec(pICMSInter, 2); set => pICMSInter = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSInterPart { get; set; }
        [XmlElement("pICMSInterPart")] public string ProxyPICMSInterPart { get => XmlValor.Dec(pICMSInterPart, 4); set => pICMSInterPart = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vFCPUFDest { get; set; }
        [XmlElement("vFCPUFDest")] public string ProxyVFCPUFDest { get => XmlValor.Dec(vFCPUFDest, 2); set => vFCPUFDest = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSUFDest { get; set; }
        [XmlElement("vICMSUFDest")] public string ProxyVICMSUFDest { get => XmlValor.Dec(vICMSUFDest, 2); set => vICMSUFDest = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSUFRemet { get; set; }
        [XmlElement("vICMSUFRemet")] public string ProxyVICMSUFRemet { get => XmlValor.Dec(vICMSUFRemet, 2); set => vICMSUFRemet = XmlValor.Dec(value); }
    }
}

namespace NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.Tipos
{
    public enum OrigemMercadoria
    {
        [XmlEnum("0")] OmNacional = 0,
        [XmlEnum("1")] OmEstrangeiraImportacaoDireta = 1,
        [XmlEnum("2")] OmEstrangeiraAdquiridaBrasil = 2,
        [XmlEnum("3")] OmNacionalConteudoImportacaoSuperior40 = 3,
        [XmlEnum("4")] OmNacionalProcessosBasicos = 4,
        [XmlEnum("5")] OmNacionalConteudoImportacaoInferiorIgual40 = 5,
        [XmlEnum("6")] OmEstrangeiraImportacaoDiretaSemSimilar = 6,
        [XmlEnum("7")] OmEstrangeiraAdquiridaBrasilSemSimilar = 7,
        [XmlEnum("8")] OmNacionalConteudoImportacaoSuperior70 = 8
    }

    public enum Csticms
    {
        [XmlEnum("00")] Cst00 = 0,
        [XmlEnum("10")] Cst10 = 10,
        [XmlEnum("20")] Cst20 = 20,
        [XmlEnum("30")] Cst30 = 30,
        [XmlEnum("40")] Cst40 = 40,
        [XmlEnum("41")] Cst41 = 41,
        [XmlEnum("50")] Cst50 = 50,
        [XmlEnum("51")] Cst51 = 51,
        [XmlEnum("60")] Cst60 = 60,
        [XmlEnum("70")] Cst70 = 70,
        [XmlEnum("90")] Cst90 = 90
    }

    public enum Csosnicms
    {
        [XmlEnum("101")] Csosn101 = 101,
        [XmlEnum("102")] Csosn102 = 102,
        [XmlEnum("103")] Csosn103 = 103,
        [XmlEnum("201")] Csosn201 = 201,
        [XmlEnum("202")] Csosn202 = 202,
        [XmlEnum("203")] Csosn203 = 203,
        [XmlEnum("300")] Csosn300 = 300,
        [XmlEnum("400")] Csosn400 = 400,
        [XmlEnum("500")] Csosn500 = 500,
        [XmlEnum("900")] Csosn900 = 900
    }

    /// <summary>How the ICMS base is found (modBC).</summary>
    public enum DeterminacaoBaseIcms
    {
        [XmlEnum("0")] DbiMargemValorAgregado = 0,
        [XmlEnum("1")] DbiPauta = 1,
        [XmlEnum("2")] DbiPrecoTabelado = 2,
        [XmlEnum("3")] DbiValorOperacao = 3
    }

    /// <summary>How the ICMS-ST base is found (modBCST).</summary>
    public enum DeterminacaoBaseIcmsSt
    {
        [XmlEnum("0")] DbisPrecoTabelado = 0,
        [XmlEnum("1")] DbisListaNegativa = 1,
        [XmlEnum("2")] DbisListaPositiva = 2,
        [XmlEnum("3")] DbisListaNeutra = 3,
        [XmlEnum("4")] DbisMargemValorAgregado = 4,
        [XmlEnum("5")] DbisPauta = 5,
        [XmlEnum("6")] DbisValordaOperacao = 6
    }
}
