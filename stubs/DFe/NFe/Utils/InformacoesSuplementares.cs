// Stand-in for the outside electronic-fiscal-documents library
// (NFe.Utils.InformacoesSuplementares), written from the program's callers: the consultation
// address (urlChave) and the QR code text of an NFC-e. The consultation pages belong to the tax
// authority's server, so both addresses are built on the web-service base address of the setting
// DFE_WEBSERVICE_URL (<base>/NFCeConsulta and <base>/NFCeQrCode).
using System;
using System.Globalization;
using System.Security.Cryptography;
using System.Text;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes;
using NFe.Classes.Informacoes.Identificacao.Tipos;

namespace NFe.Utils
{
    public enum VersaoQrCode
    {
        QrCodeVersao1 = 1,
        QrCodeVersao2 = 2
    }

    public enum TipoUrlConsultaPublica
    {
        UrlQrCode = 0,
        UrlConsulta = 1
    }
}

namespace NFe.Utils.InformacoesSuplementares
{
    public static class ExtinfNFeSupl
    {
        /// <summary>Consultation (or QR code) address of the tax authority for the state and environment.</summary>
        public static string ObterUrl(this infNFeSupl infNFeSupl, TipoAmbiente tipoAmbiente, Estado estado,
            TipoUrlConsultaPublica tipoUrlConsultaPublica, VersaoServico versaoServico = VersaoServico.Versao400,
            VersaoQrCode versaoQrCode = VersaoQrCode.QrCodeVersao2)
        {
            var pagina = tipoUrlConsultaPublica == TipoUrlConsultaPublica.UrlConsulta ? "NFCeConsulta" : "NFCeQrCode";
            return ServicoWeb.UrlBase() + "/" + pagina + "?uf=" + estado + "&tpAmb=" + (int)tipoAmbiente;
        }

        /// <summary>QR code text of the NFC-e (version 2): on-line "chave|2|tpAmb|idToken|hash";
        /// off-line "chave|2|tpAmb|day|vNF|digVal|idToken|hash", the hash being the SHA-1 of the
        /// parameters followed by the CSC.</summary>
        public static string ObterUrlQrCode(this infNFeSupl infNFeSupl, Classes.NFe nfe, VersaoQrCode versaoQrCode, string cIdToken, string csc)
        {
            if (nfe?.infNFe?.Id == null) throw new InvalidOperationException("A NFC-e precisa estar com a chave de acesso (Id) preenchida para gerar o QR Code.");
            if (string.IsNullOrWhiteSpace(cIdToken) || string.IsNullOrWhiteSpace(csc))
                throw new InvalidOperationException("O identificador do CSC e o CSC precisam ser informados para gerar o QR Code.");
            var ide = nfe.infNFe.ide;
            var chave = nfe.infNFe.Id.Substring(3);
            var token = int.Parse(cIdToken, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture);
            string parametros;
            if (ide.tpEmis == TipoEmissao.teOffLine)
            {
                var digVal = nfe.Signature == null ? "" : Hex(Encoding.UTF8.GetBytes(DigestValue(nfe)));
                parametros = chave + "|2|" + (int)ide.tpAmb + "|" + ide.dhEmi.Day.ToString("00") + "|" +
                             XmlValor.Dec(nfe.infNFe.total.ICMSTot.vNF, 2) + "|" + digVal + "|" + token;
            }
            else
            {
                parametros = chave + "|2|" + (int)ide.tpAmb + "|" + token;
            }
            string hash;
            using (var sha1 = SHA1.Create())
                hash = Hex(sha1.ComputeHash(Encoding.UTF8.GetBytes(parametros + csc)));
            return ObterUrl(infNFeSupl, ide.tpAmb, ide.cUF, TipoUrlConsultaPublica.UrlQrCode, VersaoServico.Versao400, versaoQrCode) + "&p=" + parametros + "|" + hash;
        }

        private static string DigestValue(Classes.NFe nfe)
        {
            var xml = FuncoesXml.ClasseParaXmlString(nfe.Signature);
            var doc = new System.Xml.XmlDocument();
            doc.LoadXml(xml);
            var valor = doc.GetElementsByTagName("DigestValue");
            return valor.Count == 0 ? "" : valor[0].InnerText;
        }

        private static string Hex(byte[] bytes)
        {
            var sb = new StringBuilder(bytes.Length * 2);
            foreach (var b in bytes) sb.Append(b.ToString("X2"));
            return sb.ToString();
        }
    }
}
