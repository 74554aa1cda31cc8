// Stand-in for the outside electronic-fiscal-documents library (MDFe.Servicos.*), written from the
// program's callers: the MDF-e web services of the tax authority (status, reception, receipt,
// protocol query, not-closed query, cancellation event). The services are a server: each call
// builds the request of the public MDF-e 3.00 layout, signs it where the layout asks, and posts
// it in a SOAP envelope (header mdfeCabecMsg, body mdfeDadosMsg) to
// <DFE_WEBSERVICE_URL>/<service> (see DFe.Utils.ServicoWeb); the answer is read into the layout's
// return class. No address set is an error; nothing is answered here.
using System;
using System.IO;
using DFe.Utils;
using MDFe.Classes.Informacoes.ConsultaNaoEncerrados;
using MDFe.Classes.Informacoes.ConsultaProtocolo;
using MDFe.Classes.Informacoes.Evento;
using MDFe.Classes.Informacoes.Evento.CorpoEvento;
using MDFe.Classes.Informacoes.Evento.Flags;
using MDFe.Classes.Informacoes.Recepcao;
using MDFe.Classes.Informacoes.StatusServico;
using MDFe.Classes.Retorno;
using MDFe.Classes.Retorno.MDFeConsultaNaoEncerrado;
using MDFe.Classes.Retorno.MDFeConsultaProtocolo;
using MDFe.Classes.Retorno.MDFeEvento;
using MDFe.Classes.Retorno.MDFeRecepcao;
using MDFe.Classes.Retorno.MDFeRetRecepcao;
using MDFe.Classes.Retorno.MDFeStatusServico;
using MDFe.Utils.Configuracoes;
using MDFeDocumento = MDFe.Classes.Informacoes.MDFe;

namespace MDFe.Servicos
{
    /// <summary>Sends an MDF-e request to its service and reads the answer.</summary>
    internal static class Comunicacao
    {
        private const string Wsdl = "http://www.portalfiscal.inf.br/mdfe/wsdl/";

        public static T Enviar<T>(string servico, object pedido, string nomeArquivo, string sufixoPedido, string sufixoRetorno) where T : RetornoBase
        {
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var cfg = MDFeConfiguracao.VersaoWebService;
            var resposta = ServicoWeb.Enviar(servico, Wsdl + servico, "mdfeDadosMsg", xml, Certificado(), cfg.TimeOut,
                "mdfeCabecMsg", ((int)cfg.UfEmitente).ToString(), "3.00");
            if (MDFeConfiguracao.IsSalvarXml && !string.IsNullOrWhiteSpace(MDFeConfiguracao.CaminhoSalvarXml))
            {
                Directory.CreateDirectory(MDFeConfiguracao.CaminhoSalvarXml);
                File.WriteAllText(Path.Combine(MDFeConfiguracao.CaminhoSalvarXml, nomeArquivo + sufixoPedido), xml);
                File.WriteAllText(Path.Combine(MDFeConfiguracao.CaminhoSalvarXml, nomeArquivo + sufixoRetorno), resposta.Retorno);
            }
            var retorno = FuncoesXml.XmlStringParaClasse<T>(resposta.Retorno);
            retorno.EnvioXmlString = xml;
            retorno.RetornoXmlString = resposta.Retorno;
            return retorno;
        }

        public static System.Security.Cryptography.X509Certificates.X509Certificate2 Certificado() =>
            CertificadoDigital.ObterCertificado(MDFeConfiguracao.ConfiguracaoCertificado);

        public static string Agora => DataHora.ParaDataHoraString(DateTime.Now);
    }
}

namespace MDFe.Servicos.StatusServicoMDFe
{
    public class ServicoMDFeStatusServico
    {
        public MDFeRetConsStatServ MDFeStatusServico()
        {
            var cfg = MDFeConfiguracao.VersaoWebService;
            var pedido = new MDFeConsStatServMDFe { Versao = cfg.VersaoLayout, TpAmb = cfg.TipoAmbiente, XServ = "STATUS" };
            return Comunicacao.Enviar<MDFeRetConsStatServ>("MDFeStatusServico", pedido, Comunicacao.Agora, "-ped-sta.xml", "-sta.xml");
        }
    }
}

namespace MDFe.Servicos.RecepcaoMDFe
{
    public class ServicoMDFeRecepcao
    {
        /// <summary>Signs the MDF-e (its Id must hold the access key) and sends it in a batch.</summary>
        public MDFeRetEnviMDFe MDFeRecepcao(long lote, MDFeDocumento mdfe)
        {
            if (mdfe == null) throw new ArgumentNullException(nameof(mdfe));
            if (string.IsNullOrEmpty(mdfe.InfMDFe.Id)) throw new InvalidOperationException("O Id (chave de acesso) do MDF-e não foi preenchido.");
            mdfe.Signature = null;
            mdfe.InfMDFeSupl = null;
            mdfe.Signature = AssinaturaXml.ObterAssinatura(mdfe, mdfe.InfMDFe.Id, Comunicacao.Certificado(), MDFeConfiguracao.ConfiguracaoCertificado.ManterDadosEmCache);
            if (MDFeConfiguracao.IsAdicionaQrCode)
            {
                var chave = mdfe.InfMDFe.Id.Substring(4);
                mdfe.InfMDFeSupl = new MDFe.Classes.Informacoes.MDFeInfMDFeSupl
                {
                    QrCodMDFe = ServicoWeb.UrlBase() + "/MDFeQrCode?chMDFe=" + chave + "&tpAmb=" + (int)mdfe.InfMDFe.Ide.TpAmb
                };
            }
            // The library also checks the batch against the layout schemas before sending it. This
            // stub sends without that check, so CaminhoSchemas has no effect here.
            var pedido = new MDFeEnviMDFe { Versao = MDFeConfiguracao.VersaoWebService.VersaoLayout, IdLote = lote.ToString(), MDFe = mdfe };
            return Comunicacao.Enviar<MDFeRetEnviMDFe>("MDFeRecepcao", pedido, lote.ToString(), "-env-lot.xml", "-rec.xml");
        }
    }
}

namespace MDFe.Servicos.RetRecepcaoMDFe
{
    public class ServicoMDFeRetRecepcao
    {
        public MDFeRetConsReciMDFe MDFeRetRecepcao(string numeroRecibo)
        {
            var cfg = MDFeConfiguracao.VersaoWebService;
            var pedido = new MDFeConsReciMDFe { Versao = cfg.VersaoLayout, TpAmb = cfg.TipoAmbiente, NRec = numeroRecibo };
            return Comunicacao.Enviar<MDFeRetConsReciMDFe>("MDFeRetRecepcao", pedido, numeroRecibo, "-ped-rec.xml", "-pro-rec.xml");
        }
    }
}

namespace MDFe.Servicos.ConsultaProtocoloMDFe
{
    public class ServicoMDFeConsultaProtocolo
    {
        public MDFeRetConsSitMDFe MDFeConsultaProtocolo(string chave)
        {
            var cfg = MDFeConfiguracao.VersaoWebService;
            var pedido = new MDFeConsSitMDFe { Versao = cfg.VersaoLayout, TpAmb = cfg.TipoAmbiente, XServ = "CONSULTAR", ChMDFe = chave };
            return Comunicacao.Enviar<MDFeRetConsSitMDFe>("MDFeConsulta", pedido, chave, "-ped-sit.xml", "-sit.xml");
        }
    }
}

namespace MDFe.Servicos.ConsultaNaoEncerradosMDFe
{
    public class ServicoMDFeConsultaNaoEncerrados
    {
        /// <summary>MDF-e of the issuer (CNPJ, or CPF when 11 digits) that are not closed yet.</summary>
        public MDFeRetConsMDFeNao MDFeConsultaNaoEncerrados(string cpfCnpj)
        {
            var cfg = MDFeConfiguracao.VersaoWebService;
            var pedido = new MDFeCosMDFeNaoEnc { Versao = cfg.VersaoLayout, TpAmb = cfg.TipoAmbiente, XServ = "CONSULTAR NÃO ENCERRADOS" };
            if (cpfCnpj != null && cpfCnpj.Length == 11) pedido.CPF = cpfCnpj; else pedido.CNPJ = cpfCnpj;
            return Comunicacao.Enviar<MDFeRetConsMDFeNao>("MDFeConsNaoEnc", pedido, Comunicacao.Agora, "-ped-cons-mdfe-naoenc.xml", "-cons-mdfe-naoenc.xml");
        }
    }
}

namespace MDFe.Servicos.EventosMDFe
{
    public class ServicoMDFeEvento
    {
        /// <summary>Cancels an authorized MDF-e.</summary>
        public MDFeRetEventoMDFe MDFeEventoCancelar(MDFeDocumento mdfe, byte sequenciaEvento, string protocolo, string justificativa)
        {
            var detalhe = new MDFeEvCancMDFe { DescEvento = "Cancelamento", NProt = protocolo, XJust = justificativa };
            return Enviar(mdfe, sequenciaEvento, MDFeTipoEvento.Cancelamento, detalhe);
        }

        private static MDFeRetEventoMDFe Enviar(MDFeDocumento mdfe, byte sequenciaEvento, MDFeTipoEvento tipo, object detalhe)
        {
            var cfg = MDFeConfiguracao.VersaoWebService;
            var chave = mdfe.InfMDFe.Id.Substring(4);
            var info = new MDFeInfEvento
            {
                COrgao = cfg.UfEmitente, TpAmb = cfg.TipoAmbiente, CNPJ = mdfe.InfMDFe.Emit.CNPJ, ChMDFe = chave, DhEvento = DateTime.Now,
                TpEvento = tipo, NSeqEvento = sequenciaEvento,
                DetEvento = new MDFeDetEvento { VersaoServico = cfg.VersaoLayout, EventoContainer = detalhe }
            };
            info.Id = "ID" + (int)tipo + chave + sequenciaEvento.ToString("D2");
            var evento = new MDFeEventoMDFe { Versao = cfg.VersaoLayout, InfEvento = info };
            evento.Signature = AssinaturaXml.ObterAssinatura(evento, info.Id, Comunicacao.Certificado(), MDFeConfiguracao.ConfiguracaoCertificado.ManterDadosEmCache);
            return Comunicacao.Enviar<MDFeRetEventoMDFe>("MDFeRecepcaoEvento", evento, chave + "_" + (int)tipo + "_" + sequenciaEvento.ToString("D2"), "-ped-eve.xml", "-eve.xml");
        }
    }
}
