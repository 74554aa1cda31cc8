// Stand-in for the outside electronic-fiscal-documents library (CTe.Classes.Informacoes and its
// groups), written from the program's callers: the information of a CT-e with the element names
// and order of the public CT-e 3.00 layout (identification, taker, complement, issuer, sender,
// shipper, receiver, recipient, values, taxes, normal / complementary / voiding CT-e).
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using CTe.Classes.Informacoes.Complemento;
using CTe.Classes.Informacoes.Destinatario;
using CTe.Classes.Informacoes.Emitente;
using CTe.Classes.Informacoes.Expedidor;
using CTe.Classes.Informacoes.Identificacao;
using CTe.Classes.Informacoes.Impostos;
using CTe.Classes.Informacoes.Recebedor;
using CTe.Classes.Informacoes.Remetente;
using CTe.Classes.Informacoes.Tipos;
using CTe.Classes.Informacoes.Valores;
using CTe.Classes.Informacoes.infCTeNormal;
using CTe.Classes.Servicos.Tipos;

namespace CTe.Classes.Informacoes
{
    /// <summary>
    /// In the CT-e 3.00 layout, autXML (parties allowed to fetch the XML) comes between the normal,
    /// complementary or voiding group and infRespTec, and this stub has no such member.
    /// </summary>
    public class infCte
    {
        [XmlAttribute]
        public versao versao { get; set; }

        [XmlAttribute]
        public string Id { get; set; }

        public ide ide { get; set; }

        public compl compl { get; set; }

        public emit emit { get; set; }

        public rem rem { get; set; }

        public exped exped { get; set; }

        public receb receb { get; set; }

        public dest dest { get; set; }

        public vPrest vPrest { get; set; }

        public imp imp { get; set; }

        public infCTeNorm infCTeNorm { get; set; }

        public infCteComp.infCteComp infCteComp { get; set; }

        public infCteAnu.infCteAnu infCteAnu { get; set; }

        public infRespTec.infRespTec infRespTec { get; set; }
    }

    /// <summary>Sigla of a state for the fields that the layout writes as letters (UF).</summary>
    internal static class Sigla
    {
        public static string De(Estado estado) => estado.ToString();

        public static Estado Para(string sigla) => (Estado)Enum.Parse(typeof(Estado), sigla, true);
    }
}

namespace CTe.Classes.Informacoes.infRespTec
{
    /// <summary>Technical responsible for the issuing system.</summary>
    public class infRespTec
    {
        public string CNPJ { get; set; }

        public string xContato { get; set; }

        public string email { get; set; }

        public string fone { get; set; }
    }
}

namespace CTe.Classes.Informacoes.Identificacao
{
    public class ide
    {
        public Estado cUF { get; set; }

        [XmlIgnore]
        public int cCT { get; set; }

        [XmlElement("cCT")]
        public string ProxyCCT { get => cCT.ToString("D8"); set => cCT = int.Parse(value); }

        public int CFOP { get; set; }

        public string natOp { get; set; }

        public ModeloDocumento mod { get; set; }

        public short serie { get; set; }

        public long nCT { get; set; }

        [XmlIgnore]
        public DateTime dhEmi { get; set; }

        [XmlElement("dhEmi")]
        public string ProxyDhEmi { get => XmlValor.DataHora(dhEmi); set => dhEmi = XmlValor.DataHoraLocal(value); }

        public tpImp tpImp { get; set; }

        public tpEmis tpEmis { get; set; }

        public byte cDV { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public tpCTe tpCTe { get; set; }

        public procEmi procEmi { get; set; }

        public string verProc { get; set; }

        public long cMunEnv { get; set; }

        public string xMunEnv { get; set; }

        [XmlIgnore]
        public Estado UFEnv { get; set; }

        [XmlElement("UFEnv")]
        public string ProxyUFEnv { get => Sigla.De(UFEnv); set => UFEnv = Sigla.Para(value); }

        public modal modal { get; set; }

        public tpServ tpServ { get; set; }

        public long cMunIni { get; set; }

        public string xMunIni { get; set; }

        [XmlIgnore]
        public Estado UFIni { get; set; }

        [XmlElement("UFIni")]
        public string ProxyUFIni { get => Sigla.De(UFIni); set => UFIni = Sigla.Para(value); }

        public long cMunFim { get; set; }

        public string xMunFim { get; set; }

        [XmlIgnore]
        public Estado UFFim { get; set; }

        [XmlElement("UFFim")]
        public string ProxyUFFim { get => Sigla.De(UFFim); set => UFFim = Sigla.Para(value); }

        public retira retira { get; set; }

        public indIEToma indIEToma { get; set; }

        /// <summary>Taker among the parties of the CT-e (group toma3).</summary>
        [XmlElement("toma3")]
        public toma3 tomaBase3 { get; set; }

        /// <summary>Another taker (group toma4).</summary>
        public toma4 toma4 { get; set; }
    }

    public class toma3
    {
        public toma toma { get; set; }
    }

    public class toma4
    {
        public toma toma { get; set; } = toma.Outros;

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        public string xNome { get; set; }

        public string xFant { get; set; }

        public string fone { get; set; }

        public enderToma enderToma { get; set; }

        public string email { get; set; }
    }

    public class enderToma : Enderecos.TEndereco
    {
    }
}

namespace CTe.Classes.Informacoes.Enderecos
{
    /// <summary>Address of a party (type TEndereco of the layout).</summary>
    public abstract class TEndereco
    {
        public string xLgr { get; set; }

        public string nro { get; set; }

        public string xCpl { get; set; }

        public string xBairro { get; set; }

        public long cMun { get; set; }

        public string xMun { get; set; }

        [XmlIgnore]
        public long? CEP { get; set; }

        [XmlElement("CEP")]
        public string ProxyCEP { get => CEP.HasValue ? CEP.Value.ToString("D8") : null; set => CEP = string.IsNullOrEmpty(value) ? (long?)null : long.Parse(value); }

        [XmlIgnore]
        public Estado UF { get; set; }

        /// <summary>
        /// The layout's TEndereco closes with optional cPais and xPais after UF. This stub stops at
        /// UF, so the addresses of the sender, shipper, receiver, recipient and other taker cannot
        /// carry a country.
        /// </summary>
        [XmlElement("UF")]
        public string ProxyUF { get => Sigla.De(UF); set => UF = Sigla.Para(value); }
    }
}

namespace CTe.Classes.Informacoes.Complemento
{
    public class compl
    {
        public string xEmi { get; set; }

        public string xObs { get; set; }
    }
}

namespace CTe.Classes.Informacoes.Emitente
{
    /// <summary>
    /// The layout's emit also has an optional IEST after IE, which this stub lacks.
    /// </summary>
    public class emit
    {
        public string CNPJ { get; set; }

        public string IE { get; set; }

        public string xNome { get; set; }

        public string xFant { get; set; }

        public enderEmit enderEmit { get; set; }
    }

    /// <summary>Issuer's address (type TEndeEmi: no country, phone at the end).</summary>
    public class enderEmit : Enderecos.TEndereco
    {
        public string fone { get; set; }
    }
}

namespace CTe.Classes.Informacoes.Remetente
{
    /// <summary>Sender ("rem" in the layout).</summary>
    public class rem
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        public string xNome { get; set; }

        public string xFant { get; set; }

        public string fone { get; set; }

        public enderReme enderReme { get; set; }

        public string email { get; set; }
    }

    public class enderReme : Enderecos.TEndereco
    {
    }
}

namespace CTe.Classes.Informacoes.Expedidor
{
    public class exped
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        public string xNome { get; set; }

        public string fone { get; set; }

        public enderExped enderExped { get; set; }

        public string email { get; set; }
    }

    public class enderExped : Enderecos.TEndereco
    {
    }
}

namespace CTe.Classes.Informacoes.Recebedor
{
    public class receb
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        public string xNome { get; set; }

        public string fone { get; set; }

        public enderReceb enderReceb { get; set; }

        public string email { get; set; }
    }

    public class enderReceb : Enderecos.TEndereco
    {
    }
}

namespace CTe.Classes.Informacoes.Destinatario
{
    /// <summary>
    /// The layout's dest has an optional ISUF between fone and enderDest, which this stub lacks.
    /// </summary>
    public class dest
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        public string xNome { get; set; }

        public string fone { get; set; }

        public enderDest enderDest { get; set; }

        public string email { get; set; }
    }

    public class enderDest : Enderecos.TEndereco
    {
    }
}

namespace CTe.Classes.Informacoes.Valores
{
    /// <summary>Values of the service.</summary>
    public class vPrest
    {
        /// <summary>
        /// The layout's vPrest also lists the components of the value (Comp, with xNome and vComp)
        /// after vRec, but this stub keeps only the two totals.
        /// </summary>
        [XmlIgnore] public decimal vTPrest { get; set; }
        [XmlElement("vTPrest")] public string ProxyVTPrest { get => XmlValor.Dec(vTPrest, 2); set => vTPrest = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vRec { get; set; }
        [XmlElement("vRec")] public string ProxyVRec { get => XmlValor.Dec(vRec, 2); set => vRec = XmlValor.Dec(value); }
    }
}

namespace CTe.Classes.Informacoes.infCteComp
{
    /// <summary>The CT-e that a complementary CT-e completes.</summary>
    public class infCteComp
    {
        public string chCTe { get; set; }
    }
}

namespace CTe.Classes.Informacoes.infCteAnu
{
    /// <summary>The CT-e that a voiding CT-e voids.</summary>
    public class infCteAnu
    {
        public string chCte { get; set; }

        [XmlIgnore]
        public DateTime dEmi { get; set; }

        [XmlElement("dEmi")]
        public string ProxyDEmi { get => XmlValor.Data(dEmi); set => dEmi = XmlValor.DataDe(value); }
    }
}
