// Stand-in for the outside electronic-fiscal-documents library (NFe.Utils.Tributacao.Estadual),
// written from the program's callers: an ICMS with every field, filled by the caller, turned into
// the ICMS group of the layout that its CST (regular regime) or CSOSN (Simples Nacional) asks for.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual;
using NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.Tipos;
using NFe.Classes.Informacoes.Emitente;

namespace NFe.Utils.Tributacao.Estadual
{
    public class ICMSGeral
    {
        public OrigemMercadoria orig { get; set; }

        public Csticms CST { get; set; }

        public Csosnicms CSOSN { get; set; }

        public DeterminacaoBaseIcms? modBC { get; set; }

        public decimal? vBC { get; set; }

        public decimal? pRedBC { get; set; }

        public decimal? pICMS { get; set; }

        public decimal? vICMS { get; set; }

        public DeterminacaoBaseIcmsSt? modBCST { get; set; }

        public decimal? pMVAST { get; set; }

        public decimal? pRedBCST { get; set; }

        public decimal? vBCST { get; set; }

        public decimal? pICMSST { get; set; }

        public decimal? vICMSST { get; set; }

        public decimal? vICMSOp { get; set; }

        public decimal? pDif { get; set; }

        public decimal? vICMSDif { get; set; }

        public decimal? pCredSN { get; set; }

        public decimal? vCredICMSSN { get; set; }

        /// <summary>The ICMS group for the issuer's regime: CSOSN groups for Simples Nacional
        /// (CRT 1 and 4), CST groups otherwise.</summary>
        public ICMSBasico ObterICMSBasico(CRT crt)
        {
            if (crt == CRT.SimplesNacional || crt == CRT.SimplesNacionalMei) return ObterPorCsosn();
            return ObterPorCst();
        }

        private ICMSBasico ObterPorCst()
        {
            switch (CST)
            {
                case Csticms.Cst00:
                    return new ICMS00 { orig = orig, CST = CST, modBC = modBC.GetValueOrDefault(), vBC = vBC.GetValueOrDefault(), pICMS = pICMS.GetValueOrDefault(), vICMS = vICMS.GetValueOrDefault() };
                case Csticms.Cst10:
                    return new ICMS10
                    {
                        orig = orig, CST = CST, modBC = modBC.GetValueOrDefault(), vBC = vBC.GetValueOrDefault(), pICMS = pICMS.GetValueOrDefault(), vICMS = vICMS.GetValueOrDefault(),
                        modBCST = modBCST.GetValueOrDefault(), pMVAST = pMVAST, pRedBCST = pRedBCST, vBCST = vBCST.GetValueOrDefault(), pICMSST = pICMSST.GetValueOrDefault(), vICMSST = vICMSST.GetValueOrDefault()
                    };
                case Csticms.Cst20:
                    return new ICMS20 { orig = orig, CST = CST, modBC = modBC.GetValueOrDefault(), pRedBC = pRedBC.GetValueOrDefault(), vBC = vBC.GetValueOrDefault(), pICMS = pICMS.GetValueOrDefault(), vICMS = vICMS.GetValueOrDefault() };
                case Csticms.Cst30:
                    return new ICMS30
                    {
                        orig = orig, CST = CST, modBCST = modBCST.GetValueOrDefault(), pMVAST = pMVAST, pRedBCST = pRedBCST,
                        vBCST = vBCST.GetValueOrDefault(), pICMSST = pICMSST.GetValueOrDefault(), vICMSST = vICMSST.GetValueOrDefault()
                    };
                case Csticms.Cst40:
                case Csticms.Cst41:
                case Csticms.Cst50:
                    return new ICMS40 { orig = orig, CST = CST };
                case Csticms.Cst51:
                    return new ICMS51 { orig = orig, CST = CST, modBC = modBC, pRedBC = pRedBC, vBC = vBC, pICMS = pICMS, vICMSOp = vICMSOp, pDif = pDif, vICMSDif = vICMSDif, vICMS = vICMS };
                case Csticms.Cst60:
                    return new ICMS60 { orig = orig, CST = CST };
                case Csticms.Cst70:
                    return new ICMS70
                    {
                        orig = orig, CST = CST, modBC = modBC.GetValueOrDefault(), pRedBC = pRedBC.GetValueOrDefault(), vBC = vBC.GetValueOrDefault(), pICMS = pICMS.GetValueOrDefault(), vICMS = vICMS.GetValueOrDefault(),
                        modBCST = modBCST.GetValueOrDefault(), pMVAST = pMVAST, pRedBCST = pRedBCST, vBCST = vBCST.GetValueOrDefault(), pICMSST = pICMSST.GetValueOrDefault(), vICMSST = vICMSST.GetValueOrDefault()
                    };
                case Csticms.Cst90:
                    return new ICMS90
                    {
                        orig = orig, CST = CST, modBC = modBC, vBC = vBC, pRedBC = pRedBC, pICMS = pICMS, vICMS = vICMS,
                        modBCST = modBCST, pMVAST = pMVAST, pRedBCST = pRedBCST, vBCST = vBCST, pICMSST = pICMSST, vICMSST = vICMSST
                    };
                default:
                    throw new InvalidOperationException("CST do ICMS não tratado: " + CST);
            }
        }

        private ICMSBasico ObterPorCsosn()
        {
            switch (CSOSN)
            {
                case Csosnicms.Csosn101:
                    return new ICMSSN101 { orig = orig, CSOSN = CSOSN, pCredSN = pCredSN.GetValueOrDefault(), vCredICMSSN = vCredICMSSN.GetValueOrDefault() };
                case Csosnicms.Csosn102:
                case Csosnicms.Csosn103:
                case Csosnicms.Csosn300:
                case Csosnicms.Csosn400:
                    return new ICMSSN102 { orig = orig, CSOSN = CSOSN };
                case Csosnicms.Csosn201:
                    return new ICMSSN201
                    {
                        orig = orig, CSOSN = CSOSN, modBCST = modBCST.GetValueOrDefault(), pMVAST = pMVAST, pRedBCST = pRedBCST, vBCST = vBCST.GetValueOrDefault(),
                        pICMSST = pICMSST.GetValueOrDefault(), vICMSST = vICMSST.GetValueOrDefault(), pCredSN = pCredSN.GetValueOrDefault(), vCredICMSSN = vCredICMSSN.GetValueOrDefault()
                    };
                case Csosnicms.Csosn202:
                case Csosnicms.Csosn203:
                    return new ICMSSN202
                    {
                        orig = orig, CSOSN = CSOSN, modBCST = modBCST.GetValueOrDefault(), pMVAST = pMVAST, pRedBCST = pRedBCST, vBCST = vBCST.GetValueOrDefault(),
                        pICMSST = pICMSST.GetValueOrDefault(), vICMSST = vICMSST.GetValueOrDefault()
                    };
                case Csosnicms.Csosn500:
                    return new ICMSSN500 { orig = orig, CSOSN = CSOSN };
                case Csosnicms.Csosn900:
                    return new ICMSSN900
                    {
                        orig = orig, CSOSN = CSOSN, modBC = modBC, vBC = vBC, pRedBC = pRedBC, pICMS = pICMS, vICMS = vICMS,
                        modBCST = modBCST, pMVAST = pMVAST, pRedBCST = pRedBCST, vBCST = vBCST, pICMSST = pICMSST, vICMSST = vICMSST,
                        pCredSN = pCredSN, vCredICMSSN = vCredICMSSN
                    };
                default:
                    throw new InvalidOperationException("CSOSN do ICMS não tratado: " + CSOSN);
            }
        }
    }
}
