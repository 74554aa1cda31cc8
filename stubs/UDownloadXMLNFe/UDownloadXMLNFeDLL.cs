// Stand-in for the outside component that downloads an NF-e's XML by its access key without a
// certificate, from the tax authority's public consultation (a captcha image to be read by the
// user, then the key and the typed letters), written from the program's callers
// (054 frmDownloadFSist). The consultation is a server: its base address is the setting
// DFE_WEBSERVICE_URL (an appSettings key of the program's .config, or an environment variable),
// as for the fiscal-documents stand-in. The captcha is read from <base>/captcha, the document
// from <base>/downloadNFe (form fields chave and captcha). With no address set, every call fails
// and Msg() tells why.
using System;
using System.Collections.Specialized;
using System.Configuration;
using System.IO;
using System.Net;
using System.Text;
using System.Xml;

public static class UDownloadXMLNFeDLL
{
    private const string Configuracao = "DFE_WEBSERVICE_URL";
    private static string _mensagem = "";
    // The consultation ties the captcha to the session that asked for it.
    private static readonly CookieContainer Sessao = new CookieContainer();

    private class Cliente : WebClient
    {
        protected override WebRequest GetWebRequest(Uri address)
        {
            var requisicao = base.GetWebRequest(address);
            if (requisicao is HttpWebRequest http) http.CookieContainer = Sessao;
            return requisicao;
        }
    }

    /// <summary>The reason of the last call that failed ("" after one that worked).</summary>
    public static string Msg()
    {
        return _mensagem;
    }

    /// <summary>Saves a new captcha image to <paramref name="arquivo"/>; false on failure (see Msg).</summary>
    public static bool Captcha(string arquivo)
    {
        try
        {
            using (var cliente = new Cliente())
            {
                File.WriteAllBytes(arquivo, cliente.DownloadData(UrlBase() + "/captcha"));
            }
            _mensagem = "";
            return true;
        }
        catch (Exception ex)
        {
            _mensagem = ex.Message;
            return false;
        }
    }

    /// <summary>Downloads the NF-e of <paramref name="chave"/>, giving the captcha letters, and
    /// saves its XML to <paramref name="arquivo"/>; false on failure (see Msg), where an answer
    /// that is not XML is the consultation's message.</summary>
    public static bool BaixarXMLNFeSemCert(string chave, string captcha, string arquivo)
    {
        try
        {
            string resposta;
            using (var cliente = new Cliente())
            {
                var campos = new NameValueCollection { { "chave", chave }, { "captcha", captcha } };
                resposta = Encoding.UTF8.GetString(cliente.UploadValues(UrlBase() + "/downloadNFe", campos));
            }
            var documento = new XmlDocument { XmlResolver = null };
            try
            {
                documento.LoadXml(resposta);
            }
            catch (XmlException)
            {
                _mensagem = string.IsNullOrWhiteSpace(resposta) ? "A consulta não devolveu o XML da NF-e." : resposta.Trim();
                return false;
            }
            documento.Save(arquivo);
            _mensagem = "";
            return true;
        }
        catch (Exception ex)
        {
            _mensagem = ex.Message;
            return false;
        }
    }

    private static string UrlBase()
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
            throw new InvalidOperationException("O endereço da consulta pública da NF-e não está configurado: informe " + Configuracao +
                                                " (appSettings do programa ou variável de ambiente).");
        return url.Trim().TrimEnd('/');
    }
}
