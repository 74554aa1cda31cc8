// Stand-in for the outside electronic-fiscal-documents library (NFe.Utils.* extension classes),
// written from the program's callers: the XML text of the NF-e and of the service requests, the
// schema validation of the NF-e, and its signature with the configured certificate.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.IO;
using System.Linq;
using System.Xml;
using System.Xml.Schema;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes.Servicos.ConsultaCadastro;
using NFe.Classes.Servicos.Consulta;
using NFe.Classes.Servicos.DistribuicaoDFe;
using NFe.Classes.Servicos.Evento;
using NFe.Classes.Servicos.Inutilizacao;
using NFe.Classes.Servicos.Status;
using NFe.Utils.Validacao;

namespace NFe.Utils.NFe
{
    public static class ExtNFe
    {
        public static string ObterXmlString(this Classes.NFe nfe) => FuncoesXml.ClasseParaXmlString(nfe);

        /// <summary>Validates the NF-e against the layout schema in the configured schema folder;
        /// an invalid document throws with the schema's messages.</summary>
        public static Classes.NFe Valida(this Classes.NFe nfe, ConfiguracaoServico cfgServico = null)
        {
            if (nfe == null) throw new ArgumentNullException(nameof(nfe));
            var cfg = cfgServico ?? ConfiguracaoServico.Instancia;
            Validador.Valida(FuncoesXml.ClasseParaXmlString(nfe), "nfe_v" + nfe.infNFe.versao + ".xsd", cfg.DiretorioSchemas);
            return nfe;
        }

        /// <summary>Fills the access key (Id and cDV) and signs infNFe with the configured certificate.</summary>
        public static Classes.NFe Assina(this Classes.NFe nfe, ConfiguracaoServico cfgServico = null)
        {
            if (nfe == null) throw new ArgumentNullException(nameof(nfe));
            var cfg = cfgServico ?? ConfiguracaoServico.Instancia;
            var ide = nfe.infNFe.ide;
            var documento = nfe.infNFe.emit.CNPJ ?? nfe.infNFe.emit.CPF;
            var chave = ChaveFiscal.ObterChave(ide.cUF, ide.dhEmi.DateTime, documento, ide.mod, ide.serie, ide.nNF, (int)ide.tpEmis, int.Parse(ide.cNF));
            nfe.infNFe.Id = "NFe" + chave.Chave;
            ide.cDV = chave.DigitoVerificador;
            nfe.Signature = null;
            var certificado = CertificadoDigital.ObterCertificado(cfg.Certificado);
            nfe.Signature = AssinaturaXml.ObterAssinatura(nfe, nfe.infNFe.Id, certificado, cfg.Certificado.ManterDadosEmCache);
            return nfe;
        }
    }
}

namespace NFe.Utils.Validacao
{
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
            var erros = new System.Collections.Generic.List<string>();
            configuracao.ValidationEventHandler += (s, e) => erros.Add(e.Message);
            using (var leitor = XmlReader.Create(new StringReader(xml), configuracao))
                while (leitor.Read())
                {
                }
            if (erros.Count > 0) throw new InvalidOperationException("Erros da validação do XML:" + Environment.NewLine + string.Join(Environment.NewLine, erros.Distinct()));
        }
    }
}

namespace NFe.Utils.Status
{
    public static class ExtconsStatServ
    {
        public static string ObterXmlString(this consStatServ pedStatus) => FuncoesXml.ClasseParaXmlString(pedStatus);
    }
}

namespace NFe.Utils.Consulta
{
    public static class ExtconsSitNFe
    {
        public static string ObterXmlString(this consSitNFe pedConsulta) => FuncoesXml.ClasseParaXmlString(pedConsulta);
    }
}

namespace NFe.Utils.Evento
{
    public static class ExtenvEvento
    {
        public static string ObterXmlString(this envEvento pedEvento) => FuncoesXml.ClasseParaXmlString(pedEvento);
    }
}

namespace NFe.Utils.Inutilizacao
{
    public static class ExtinutNFe
    {
        public static string ObterXmlString(this inutNFe pedInutilizacao) => FuncoesXml.ClasseParaXmlString(pedInutilizacao);
    }
}

namespace NFe.Utils.DistribuicaoDFe
{
    public static class ExtdistDFeInt
    {
        public static string ObterXmlString(this distDFeInt pedDistDFeInt) => FuncoesXml.ClasseParaXmlString(pedDistDFeInt);
    }
}

namespace NFe.Utils.ConsultaCadastro
{
    public static class ExtConsCad
    {
        public static string ObterXmlString(this ConsCad pedConsulta) => FuncoesXml.ClasseParaXmlString(pedConsulta);
    }
}
