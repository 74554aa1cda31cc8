// Stand-in for the outside electronic-fiscal-documents library (CTe.Servicos.*), written from the
// program's callers: the CT-e web services of the tax authority (status, reception, receipt,
// protocol query, voiding, events). The services are a server: each call builds the request of
// the public CT-e 3.00 layout, signs it where the layout asks, and posts it in a SOAP envelope
// (header cteCabecMsg, body cteDadosMsg) to <DFE_WEBSERVICE_URL>/<service> (see
// DFe.Utils.ServicoWeb); the answer is read into the layout's return class. No address set is an
// error; nothing is answered here.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using DFe.Classes.Flags;
using DFe.Utils;
using CTe.Classes;
using CTe.Classes.Servicos.Consulta;
using CTe.Classes.Servicos.Evento;
using CTe.Classes.Servicos.Evento.Flags;
using CTe.Classes.Servicos.Inutilizacao;
using CTe.Classes.Servicos.Recepcao;
using CTe.Classes.Servicos.Recepcao.Retorno;
using CTe.Classes.Servicos.Status;
using CTe.Classes.Servicos.Tipos;
using CTe.Servicos.ConsultaRecibo;
using CTe.Servicos.Recepcao;
using CteClasse = CTe.Classes.CTe;

namespace CTe.Servicos
{
    /// <summary>Sends a CT-e request to its service and reads the answer.</summary>
    internal static class Comunicacao
    {
        private const string Wsdl = "http://www.portalfiscal.inf.br/cte/wsdl/";

        public static T Enviar<T>(string servico, object pedido, ConfiguracaoServico cfg, string nomeArquivo, string sufixoPedido, string sufixoRetorno)
            where T : RetornoBase
        {
            cfg = cfg ?? ConfiguracaoServico.Instancia;
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var certificado = CertificadoDigital.ObterCertificado(cfg.ConfiguracaoCertificado);
            var resposta = ServicoWeb.Enviar(servico, Wsdl + servico, "cteDadosMsg", xml, certificado, cfg.TimeOut,
                "cteCabecMsg", ((int)cfg.cUF).ToString(), Versao(cfg));
            if (cfg.IsSalvarXml && !string.IsNullOrWhiteSpace(cfg.DiretorioSalvarXml))
            {
                Directory.CreateDirectory(cfg.DiretorioSalvarXml);
                File.WriteAllText(Path.Combine(cfg.DiretorioSalvarXml, nomeArquivo + sufixoPedido), xml);
                File.WriteAllText(Path.Combine(cfg.DiretorioSalvarXml, nomeArquivo + sufixoRetorno), resposta.Retorno);
            }
            var retorno = FuncoesXml.XmlStringParaClasse<T>(resposta.Retorno);
            retorno.EnvioXmlString = xml;
            retorno.RetornoXmlString = resposta.Retorno;
            return retorno;
        }

        public static string Versao(ConfiguracaoServico cfg) => cfg.VersaoLayout == versao.ve200 ? "2.00" : cfg.VersaoLayout == versao.ve400 ? "4.00" : "3.00";

        public static string Agora => DataHora.ParaDataHoraString(DateTime.Now);
    }
}

namespace CTe.Servicos.ConsultaStatus
{
    public class StatusServico
    {
        public retConsStatServCte ConsultaStatus(ConfiguracaoServico configuracaoServico = null)
        {
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            var pedido = new consStatServCte { versao = cfg.VersaoLayout, tpAmb = cfg.tpAmb };
            return Comunicacao.Enviar<retConsStatServCte>("CteStatusServico", pedido, cfg, Comunicacao.Agora, "-ped-sta.xml", "-sta.xml");
        }
    }
}

namespace CTe.Servicos.Recepcao
{
    public class ServicoCTeRecepcao
    {
        /// <summary>Sends a batch of signed CT-e; the answer carries the receipt.</summary>
        public retEnviCte CTeRecepcao(int lote, List<CteClasse> cteEletronicosList, ConfiguracaoServico configuracaoServico = null)
        {
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            var pedido = new enviCTe { versao = cfg.VersaoLayout, idLote = lote, CTe = cteEletronicosList };
            return Comunicacao.Enviar<retEnviCte>("CteRecepcao", pedido, cfg, lote.ToString(), "-env-lot.xml", "-rec.xml");
        }
    }
}

namespace CTe.Servicos.ConsultaRecibo
{
    public class ConsultaReciboServico
    {
        private readonly string _recibo;

        public ConsultaReciboServico(string recibo)
        {
            _recibo = recibo;
        }

        public retConsReciCTe Consultar(ConfiguracaoServico configuracaoServico = null)
        {
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            var pedido = new consReciCTe { versao = cfg.VersaoLayout, tpAmb = cfg.tpAmb, nRec = _recibo };
            return Comunicacao.Enviar<retConsReciCTe>("CteRetRecepcao", pedido, cfg, _recibo, "-ped-rec.xml", "-pro-rec.xml");
        }
    }
}

namespace CTe.Servicos.EnviarCte
{
    /// <summary>Sends one CT-e and waits for the result of its batch.</summary>
    public class ServicoEnviarCte
    {
        public RetornoEnviarCte Enviar(int lote, CteClasse cte, ConfiguracaoServico configuracaoServico = null)
        {
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            var retEnvio = new ServicoCTeRecepcao().CTeRecepcao(lote, new List<CteClasse> { cte }, cfg);
            if (retEnvio.infRec == null || string.IsNullOrEmpty(retEnvio.infRec.nRec))
                return new RetornoEnviarCte(retEnvio, null, null);

            retConsReciCTe retRecibo;
            var tentativas = 0;
            do
            {
                Thread.Sleep(1000);
                retRecibo = new ConsultaReciboServico(retEnvio.infRec.nRec).Consultar(cfg);
                tentativas++;
            } while (retRecibo.cStat == 105 && tentativas < 10);

            cteProc processado = null;
            var protocolo = retRecibo.protCTe?.FirstOrDefault();
            if (protocolo?.infProt != null && protocolo.infProt.cStat == 100)
                processado = new cteProc { versao = retRecibo.versao, CTe = cte, protCTe = protocolo };
            return new RetornoEnviarCte(retEnvio, retRecibo, processado);
        }
    }

    public class RetornoEnviarCte
    {
        public RetornoEnviarCte(retEnviCte retEnviCte, retConsReciCTe retConsReciCTe, cteProc cteProc)
        {
            RetEnviCte = retEnviCte;
            RetConsReciCTe = retConsReciCTe;
            CteProc = cteProc;
        }

        public retEnviCte RetEnviCte { get; }

        public retConsReciCTe RetConsReciCTe { get; }

        /// <summary>The CT-e with its protocol, when authorized.</summary>
        public cteProc CteProc { get; }
    }
}

namespace CTe.Servicos.ConsultaProtocolo
{
    public class ConsultaProtcoloServico
    {
        public retConsSitCTe ConsultaProtocolo(string chave, ConfiguracaoServico configuracaoServico = null)
        {
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            var pedido = new consSitCTe { versao = cfg.VersaoLayout, tpAmb = cfg.tpAmb, chCTe = chave };
            return Comunicacao.Enviar<retConsSitCTe>("CteConsulta", pedido, cfg, chave, "-ped-sit.xml", "-sit.xml");
        }
    }
}

namespace CTe.Servicos.Inutilizacao
{
    /// <summary>The range of numbers to void.</summary>
    public class ConfigInutiliza
    {
        public ConfigInutiliza(string cnpj, int serie, int numeroInicial, int numeroFinal, int ano, string justificativa, ModeloDocumento modeloDocumento = ModeloDocumento.CTe)
        {
            Cnpj = cnpj;
            Serie = serie;
            NumeroInicial = numeroInicial;
            NumeroFinal = numeroFinal;
            Ano = ano;
            Justificativa = justificativa;
            ModeloDocumento = modeloDocumento;
        }

        internal string Cnpj { get; }

        internal int Serie { get; }

        internal int NumeroInicial { get; }

        internal int NumeroFinal { get; }

        internal int Ano { get; }

        internal string Justificativa { get; }

        internal ModeloDocumento ModeloDocumento { get; }
    }

    public class InutilizacaoServico
    {
        private readonly ConfigInutiliza _configInutiliza;

        public InutilizacaoServico(ConfigInutiliza configInutiliza)
        {
            _configInutiliza = configInutiliza;
        }

        public retInutCTe Inutilizar(ConfiguracaoServico configuracaoServico = null)
        {
            var cfg = configuracaoServico ?? ConfiguracaoServico.Instancia;
            var c = _configInutiliza;
            var info = new infInutEnv
            {
                tpAmb = cfg.tpAmb, cUF = cfg.cUF, ano = c.Ano, CNPJ = c.Cnpj, mod = c.ModeloDocumento, serie = c.Serie,
                nCTIni = c.NumeroInicial, nCTFin = c.NumeroFinal, xJust = c.Justificativa
            };
            info.Id = "ID" + ((int)cfg.cUF).ToString("D2") + c.Cnpj + ((int)c.ModeloDocumento).ToString("D2") + c.Serie.ToString("D3") +
                      c.NumeroInicial.ToString("D9") + c.NumeroFinal.ToString("D9");
            var pedido = new inutCTe { versao = cfg.VersaoLayout, infInut = info };
            var certificado = CertificadoDigital.ObterCertificado(cfg.ConfiguracaoCertificado);
            pedido.Signature = AssinaturaXml.ObterAssinatura(pedido, info.Id, certificado, cfg.ConfiguracaoCertificado.ManterDadosEmCache);
            return Comunicacao.Enviar<retInutCTe>("CteInutilizacao", pedido, cfg, info.Id.Substring(2), "-ped-inu.xml", "-inu.xml");
        }
    }
}

namespace CTe.Servicos.Eventos
{
    /// <summary>Builds, signs and sends one CT-e event.</summary>
    internal static class ServicoEvento
    {
        public static retEventoCTe Enviar(string chave, string cnpj, CTeTipoEvento tipo, int sequencia, object detalhe, ConfiguracaoServico cfg)
        {
            cfg = cfg ?? ConfiguracaoServico.Instancia;
            var info = new infEventoEnv
            {
                cOrgao = cfg.cUF, tpAmb = cfg.tpAmb, CNPJ = cnpj, chCTe = chave, dhEvento = DateTimeOffset.Now, tpEvento = tipo, nSeqEvento = sequencia,
                detEvento = new detEvento { versaoEvento = cfg.VersaoLayout, EventoContainer = detalhe }
            };
            info.Id = "ID" + (int)tipo + chave + sequencia.ToString("D2");
            var evento = new eventoCTe { versao = cfg.VersaoLayout, infEvento = info };
            var certificado = CertificadoDigital.ObterCertificado(cfg.ConfiguracaoCertificado);
            evento.Signature = AssinaturaXml.ObterAssinatura(evento, info.Id, certificado, cfg.ConfiguracaoCertificado.ManterDadosEmCache);
            return Comunicacao.Enviar<retEventoCTe>("CteRecepcaoEvento", evento, cfg, chave + "_" + (int)tipo + "_" + sequencia.ToString("D2"), "-ped-eve.xml", "-eve.xml");
        }

        public static string Chave(CteClasse cte) => cte.infCte.Id.Substring(3);
    }

    public class EventoCancelamento
    {
        private readonly CteClasse _cte;
        private readonly int _sequenciaEvento;
        private readonly string _numeroProtocolo;
        private readonly string _justificativa;

        public EventoCancelamento(CteClasse cte, int sequenciaEvento, string numeroProtocolo, string justificativa)
        {
            _cte = cte;
            _sequenciaEvento = sequenciaEvento;
            _numeroProtocolo = numeroProtocolo;
            _justificativa = justificativa;
        }

        public retEventoCTe Cancelar(ConfiguracaoServico configuracaoServico = null)
        {
            var detalhe = new evCancCTe { nProt = _numeroProtocolo, xJust = _justificativa };
            return ServicoEvento.Enviar(ServicoEvento.Chave(_cte), _cte.infCte.emit.CNPJ, CTeTipoEvento.Cancelamento, _sequenciaEvento, detalhe, configuracaoServico);
        }
    }

    public class EventoCartaCorrecao
    {
        private readonly CteClasse _cte;
        private readonly int _sequenciaEvento;
        private readonly List<infCorrecao> _infCorrecaos;

        public EventoCartaCorrecao(CteClasse cte, int sequenciaEvento, List<infCorrecao> infCorrecaos)
        {
            _cte = cte;
            _sequenciaEvento = sequenciaEvento;
            _infCorrecaos = infCorrecaos;
        }

        public retEventoCTe AdicionarCorrecoes(ConfiguracaoServico configuracaoServico = null)
        {
            var detalhe = new evCCeCTe { infCorrecao = _infCorrecaos };
            return ServicoEvento.Enviar(ServicoEvento.Chave(_cte), _cte.infCte.emit.CNPJ, CTeTipoEvento.CartaCorrecao, _sequenciaEvento, detalhe, configuracaoServico);
        }
    }

    /// <summary>The taker declares the service in disagreement.</summary>
    public class EventoDesacordo
    {
        private readonly int _sequenciaEvento;
        private readonly string _chave;
        private readonly string _cnpj;
        private readonly string _indDesacordoOper;
        private readonly string _observacao;

        public EventoDesacordo(int sequenciaEvento, string chave, string cnpj, string indDesacordoOper, string observacao)
        {
            _sequenciaEvento = sequenciaEvento;
            _chave = chave;
            _cnpj = cnpj;
            _indDesacordoOper = indDesacordoOper;
            _observacao = observacao;
        }

        public retEventoCTe Discordar(ConfiguracaoServico configuracaoServico = null)
        {
            var detalhe = new evPrestDesacordo { descEvento = "Prestacao do Servico em Desacordo", indDesacordoOper = _indDesacordoOper, xObs = _observacao };
            return ServicoEvento.Enviar(_chave, _cnpj, CTeTipoEvento.PrestacaoDoServicoEmDesacordo, _sequenciaEvento, detalhe, configuracaoServico);
        }
    }
}
