// Stand-in for the outside electronic-fiscal-documents library: the client of the tax authority's
// web services, written from the program's callers. The services are a server reached over HTTP:
// the base address comes from the setting DFE_WEBSERVICE_URL (an appSettings key of the program's
// .config file, or else an environment variable of that name); there is no default address. Each
// call posts a SOAP 1.2 envelope with the request XML to <base>/<service name> and reads the
// service's answer (the first element of the answer in a portalfiscal namespace) back as XML text.
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Xml;

namespace DFe.Utils
{
    internal static class ServicoWeb
    {
        /// <summary>Name of the setting that holds the base address of the web services.</summary>
        public const string Configuracao = "DFE_WEBSERVICE_URL";

        private const string Soap12 = "http://www.w3.org/2003/05/soap-envelope";

        /// <summary>Base address of the web services, from the setting; none is an error.</summary>
        public static string UrlBase()
        {
            string url = null;
            try
            {
                url = ConfigurationManager.AppSettings[Configuracao];
            }
            catch (ConfigurationErrorsException)
            {
            }
            if (string.IsNullOrWhiteSpace(url)) url = Environment.GetEnvironmentVariable(Configuracao);
            if (string.IsNullOrWhiteSpace(url))
                throw new InvalidOperationException("O endereço dos web services da SEFAZ não está configurado: informe " + Configuracao +
                                                    " (appSettings do programa ou variável de ambiente).");
            return url.Trim().TrimEnd('/');
        }

        /// <summary>Sends <paramref name="dadosXml"/> to the service and returns the answer's XML.</summary>
        /// <param name="servico">Service name, the last part of the address (e.g. NFeStatusServico4).</param>
        /// <param name="namespaceWsdl">Namespace of the service's WSDL (the message elements).</param>
        /// <param name="elementoDados">Name of the body element that carries the request (nfeDadosMsg ...).</param>
        /// <param name="dadosXml">The request XML built by the caller (or, for a compressed message, its base-64 text).</param>
        /// <param name="certificado">Client certificate for the connection (may be null).</param>
        /// <param name="timeOut">Time-out in milliseconds (0 keeps the default).</param>
        /// <param name="cabecalho">Optional SOAP header element name (cteCabecMsg ...), with cUF and versaoDados.</param>
        /// <param name="operacao">Optional wrapper element of the body (as in nfeDistDFeInteresse).</param>
        public static RetornoServico Enviar(string servico, string namespaceWsdl, string elementoDados, string dadosXml,
            X509Certificate2 certificado, int timeOut, string cabecalho = null, string cUF = null, string versaoDados = null,
            string operacao = null)
        {
            string conteudo;
            if (dadosXml.TrimStart().StartsWith("<", StringComparison.Ordinal))
            {
                var dados = new XmlDocument { PreserveWhitespace = true, XmlResolver = null };
                dados.LoadXml(dadosXml);
                conteudo = dados.DocumentElement.OuterXml;
            }
            else
            {
                conteudo = SecurityElementEscape(dadosXml);
            }

            var envelope = new StringBuilder();
            envelope.Append("<?xml version=\"1.0\" encoding=\"utf-8\"?>");
            envelope.Append("<soap12:Envelope xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\" xmlns:soap12=\"").Append(Soap12).Append("\">");
            if (!string.IsNullOrEmpty(cabecalho))
            {
                envelope.Append("<soap12:Header><").Append(cabecalho).Append(" xmlns=\"").Append(namespaceWsdl).Append("\">");
                envelope.Append("<cUF>").Append(cUF).Append("</cUF><versaoDados>").Append(versaoDados).Append("</versaoDados>");
                envelope.Append("</").Append(cabecalho).Append("></soap12:Header>");
            }
            envelope.Append("<soap12:Body>");
            if (!string.IsNullOrEmpty(operacao))
                envelope.Append("<").Append(operacao).Append(" xmlns=\"").Append(namespaceWsdl).Append("\"><").Append(elementoDados).Append(">");
            else
                envelope.Append("<").Append(elementoDados).Append(" xmlns=\"").Append(namespaceWsdl).Append("\">");
            envelope.Append(conteudo);
            envelope.Append("</").Append(elementoDados).Append(">");
            if (!string.IsNullOrEmpty(operacao)) envelope.Append("</").Append(operacao).Append(">");
            envelope.Append("</soap12:Body></soap12:Envelope>");

            var url = UrlBase() + "/" + servico;
            var pedido = (HttpWebRequest)WebRequest.Create(url);
            pedido.Method = "POST";
            pedido.ContentType = "application/soap+xml; charset=utf-8; action=\"" + namespaceWsdl + "/" + (operacao ?? elementoDados) + "\"";
            if (timeOut > 0) pedido.Timeout = timeOut;
            if (certificado != null) pedido.ClientCertificates.Add(certificado);
            var corpo = Encoding.UTF8.GetBytes(envelope.ToString());
            pedido.ContentLength = corpo.Length;
            using (var saida = pedido.GetRequestStream()) saida.Write(corpo, 0, corpo.Length);

            string resposta;
            try
            {
                using (var retorno = (HttpWebResponse)pedido.GetResponse())
                using (var leitor = new StreamReader(retorno.GetResponseStream(), Encoding.UTF8))
                    resposta = leitor.ReadToEnd();
            }
            catch (WebException ex) when (ex.Response != null)
            {
                using (var leitor = new StreamReader(ex.Response.GetResponseStream(), Encoding.UTF8))
                    resposta = leitor.ReadToEnd();
                var falha = Falha(resposta);
                if (falha != null) throw new InvalidOperationException("O web service " + servico + " recusou o pedido: " + falha, ex);
                throw;
            }

            var documento = new XmlDocument { PreserveWhitespace = true, XmlResolver = null };
            documento.LoadXml(resposta);
            var gestor = new XmlNamespaceManager(documento.NameTable);
            gestor.AddNamespace("s", Soap12);
            var body = documento.SelectSingleNode("/s:Envelope/s:Body", gestor);
            if (body == null) throw new InvalidOperationException("A resposta do web service " + servico + " não é um envelope SOAP 1.2.");
            var falhaSoap = Falha(resposta);
            if (falhaSoap != null) throw new InvalidOperationException("O web service " + servico + " recusou o pedido: " + falhaSoap);

            XmlElement ret = null;
            foreach (XmlNode no in body.SelectNodes(".//*"))
            {
                if (no is XmlElement elemento && elemento.NamespaceURI.StartsWith("http://www.portalfiscal.inf.br/", StringComparison.Ordinal)
                    && elemento.NamespaceURI.IndexOf("/wsdl/", StringComparison.Ordinal) < 0)
                {
                    ret = elemento;
                    break;
                }
            }
            if (ret == null) throw new InvalidOperationException("A resposta do web service " + servico + " não traz o retorno do serviço.");
            return new RetornoServico(ret.OuterXml, resposta);
        }

        private static string SecurityElementEscape(string texto) => System.Security.SecurityElement.Escape(texto);

        private static string Falha(string resposta)
        {
            try
            {
                var documento = new XmlDocument { XmlResolver = null };
                documento.LoadXml(resposta);
                var gestor = new XmlNamespaceManager(documento.NameTable);
                gestor.AddNamespace("s", Soap12);
                var falha = documento.SelectSingleNode("/s:Envelope/s:Body/s:Fault", gestor);
                return falha == null ? null : falha.InnerText.Trim();
            }
            catch (XmlException)
            {
                return null;
            }
        }
    }

    /// <summary>What came back from one call: the service's answer and the whole SOAP answer.</summary>
    internal sealed class RetornoServico
    {
        public RetornoServico(string retorno, string retornoCompleto)
        {
            Retorno = retorno;
            RetornoCompleto = retornoCompleto;
        }

        public string Retorno { get; }

        public string RetornoCompleto { get; }
    }
}
