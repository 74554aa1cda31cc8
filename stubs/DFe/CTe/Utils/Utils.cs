// Stand-in for the outside electronic-fiscal-documents library (CTe.Utils.CTe and
// CTe.Utils.Extencoes), written from the program's callers: signature and schema validation of
// the CT-e, and the XML text of the CT-e service requests.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml;
using System.Xml.Schema;
using DFe.Utils;
using CTe.Classes;
using CTe.Classes.Servicos.Consulta;
using CTe.Classes.Servicos.Inutilizacao;
using CTe.Classes.Servicos.Status;

namespace CTe.Utils.CTe
{
    public static class ExtCTe
    {
        /// <summary>Signs infCte with the configured certificate; adds the QR code when the settings ask.</summary>
        public static Classes.CTe Assina(this Classes.CTe cte, ConfiguracaoServico configuracaoServico = null)
        {
            if (cte == null) throw new ArgumentNullException(nameof(cte));
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            if (string.IsNullOrEmpty(cte.infCte.Id)) throw new InvalidOperationException("O Id (chave de acesso) do CT-e não foi preenchido.");
            cte.Signature = null;
            var certificado = CertificadoDigital.ObterCertificado(cfg.ConfiguracaoCertificado);
            cte.Signature = AssinaturaXml.ObterAssinatura(cte, cte.infCte.Id, certificado, cfg.ConfiguracaoCertificado.ManterDadosEmCache);
            if (cfg.IsAdicionaQrCode)
            {
                var chave = cte.infCte.Id.Substring(3);
                cte.infCTeSupl = new infCTeSupl { qrCodCTe = ServicoWeb.UrlBase() + "/CTeQrCode?chCTe=" + chave + "&tpAmb=" + (int)cte.infCte.ide.tpAmb };
            }
            return cte;
        }

        /// <summary>Validates the CT-e against the layout schema in the configured schema folder.</summary>
        public static void ValidaSchema(this Classes.CTe cte, ConfiguracaoServico configuracaoServico = null)
        {
            if (cte == null) throw new ArgumentNullException(nameof(cte));
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            Validador.Valida(FuncoesXml.ClasseParaXmlString(cte), "cte_v3.00.xsd", cfg.DiretorioSchemas);
        }
    }

    /// <summary>Validation of an XML text against a layout schema.</summary>
    internal static class Validador
    {
        public static void Valida(string xml, string arquivoSchema, string diretorioSchemas)
        {
            if (string.IsNullOrWhiteSpace(diretorioSchemas) || !Directory.Exists(diretorioSchemas))
                throw new InvalidOperationException("Diretório de schemas não encontrado: " + diretorioSchemas);
            var caminho = Path.Combine(diretorioSchemas, arquivoSchema);
            if (!File.Exists(caminho)) throw new InvalidOperationException("Arquivo de schema não encontrado: " + caminho);
            var configuracao = new XmlReaderSettings { ValidationType = ValidationType.Schema, XmlResolver = new XmlUrlResolver() };
            configuracao.Schemas.Add(null, caminho);
            var erros = new List<string>();
            configuracao.ValidationEventHandler += (s, e) => erros.Add(e.Message);
            using (var leitor = XmlReader.Create(new StringReader(xml), configuracao))
                while (leitor.Read())
                {
                }
            if (erros.Count > 0) throw new InvalidOperationException("Erros da validação do XML:" + Environment.NewLine + string.Join(Environment.NewLine, erros.Distinct()));
        }
    }
}

namespace CTe.Utils.Extencoes
{
    public static class ExtconsSitCTe
    {
        public static string ObterXmlString(this consSitCTe consSitCTe) => FuncoesXml.ClasseParaXmlString(consSitCTe);
    }

    public static class ExtconsStatServCte
    {
        public static string ObterXmlString(this consStatServCte consStatServCte) => FuncoesXml.ClasseParaXmlString(consStatServCte);
    }

    public static class ExtinutCTe
    {
        public static string ObterXmlString(this inutCTe inutCTe) => FuncoesXml.ClasseParaXmlString(inutCTe);
    }
}
