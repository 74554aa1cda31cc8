// Stand-in for the outside electronic-fiscal-documents library (NFe.Servicos.ServicosNFe), written
// from the program's callers: the NF-e web services of the tax authority (status, authorization,
// receipt, protocol query, voiding, events, distribution of documents, taxpayer registry). The
// services are a server: each call builds the request of the public layout, signs it where the
// layout asks, and posts it in a SOAP envelope to <DFE_WEBSERVICE_URL>/<service> (see
// DFe.Utils.ServicoWeb); the answer is read into the layout's return class. No address set is an
// error; nothing is answered here.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography.X509Certificates;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes.Servicos.ConsultaCadastro;
using NFe.Classes.Servicos.Consulta;
using NFe.Classes.Servicos.DistribuicaoDFe;
using NFe.Classes.Servicos.DistribuicaoDFe.Schemas;
using NFe.Classes.Servicos.Evento;
using NFe.Classes.Servicos.Inutilizacao;
using NFe.Classes.Servicos.Recepcao;
using NFe.Classes.Servicos.Recepcao.Retorno;
using NFe.Classes.Servicos.Status;
using NFe.Classes.Servicos.Tipos;
using NFe.Servicos.Retorno;
using NFe.Utils;
using procEventoNFe = NFe.Classes.Servicos.Consulta.procEventoNFe;

namespace NFe.Servicos
{
    public sealed class ServicosNFe : IDisposable
    {
        private const string Wsdl = "http://www.portalfiscal.inf.br/nfe/wsdl/";
        private const string VersaoEventos = "1.00";
        private readonly ConfiguracaoServico _cFgServico;
        private readonly X509Certificate2 _certificado;

        /// <param name="cFgServico">Settings of the services.</param>
        /// <param name="certificado">Certificate to use; when null, the one the settings name.</param>
        public ServicosNFe(ConfiguracaoServico cFgServico, X509Certificate2 certificado = null)
        {
            _cFgServico = cFgServico ?? throw new ArgumentNullException(nameof(cFgServico));
            _certificado = certificado;
        }

        public void Dispose()
        {
        }

        private X509Certificate2 Certificado => _certificado ?? CertificadoDigital.ObterCertificado(_cFgServico.Certificado);

        private RetornoServico Enviar(string servico, string xml, string elementoDados = "nfeDadosMsg", string operacao = null)
        {
            if (_cFgServico.ProtocoloDeSeguranca != 0) ServicePointManager.SecurityProtocol = _cFgServico.ProtocoloDeSeguranca;
            if (_cFgServico.RemoverAcentos) xml = Texto.RemoverAcentos(xml);
            // Only the service name goes into the call, so the state, environment and model in the
            // settings play no part in choosing the address. The library picks its web-service
            // address from those settings.
            return ServicoWeb.Enviar(servico, Wsdl + servico, elementoDados, xml, Certificado, _cFgServico.TimeOut, operacao: operacao);
        }

        /// <summary>Keeps the request and the answer in the configured folder, when asked to.</summary>
        private void Salvar(string nomePedido, string pedido, string nomeRetorno, string retorno)
        {
            if (!_cFgServico.SalvarXmlServicos || string.IsNullOrWhiteSpace(_cFgServico.DiretorioSalvarXml)) return;
            Directory.CreateDirectory(_cFgServico.DiretorioSalvarXml);
            if (pedido != null) File.WriteAllText(Path.Combine(_cFgServico.DiretorioSalvarXml, nomePedido), pedido);
            if (retorno != null) File.WriteAllText(Path.Combine(_cFgServico.DiretorioSalvarXml, nomeRetorno), retorno);
        }

        private static string Agora => DataHora.ParaDataHoraString(DateTime.Now);

        public RetornoNfeStatusServico NfeStatusServico()
        {
            var pedido = new consStatServ { versao = _cFgServico.Versao, tpAmb = _cFgServico.tpAmb, cUF = _cFgServico.cUF };
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var resposta = Enviar("NFeStatusServico4", xml);
            Salvar(Agora + "-ped-sta.xml", xml, Agora + "-sta.xml", resposta.Retorno);
            return new RetornoNfeStatusServico(resposta.RetornoCompleto, FuncoesXml.XmlStringParaClasse<retConsStatServ>(resposta.Retorno));
        }

        /// <summary>Sends a batch of signed NF-e for authorization.</summary>
        public RetornoNfeAutorizacao NFeAutorizacao(int idLote, IndicadorSincronizacao indSinc, List<Classes.NFe> nFes, bool compactarMensagem = false)
        {
            var pedido = new enviNFe { versao = _cFgServico.Versao, idLote = idLote, indSinc = indSinc, NFe = nFes };
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            RetornoServico resposta;
            if (compactarMensagem)
            {
                resposta = Enviar("NFeAutorizacao4", Convert.ToBase64String(Compressao.Zip(xml)), "nfeDadosMsgZip");
            }
            else
            {
                resposta = Enviar("NFeAutorizacao4", xml);
            }
            Salvar(idLote + "-env-lot.xml", xml, idLote + "-rec.xml", resposta.Retorno);
            return new RetornoNfeAutorizacao(resposta.RetornoCompleto, FuncoesXml.XmlStringParaClasse<retEnviNFe>(resposta.Retorno));
        }

        /// <summary>Asks for the result of a batch by its receipt.</summary>
        public RetornoNFeRetAutorizacao NFeRetAutorizacao(string recibo)
        {
            var pedido = new consReciNFe { versao = _cFgServico.Versao, tpAmb = _cFgServico.tpAmb, nRec = recibo };
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var resposta = Enviar("NFeRetAutorizacao4", xml);
            Salvar(recibo + "-ped-rec.xml", xml, recibo + "-pro-rec.xml", resposta.Retorno);
            return new RetornoNFeRetAutorizacao(resposta.RetornoCompleto, FuncoesXml.XmlStringParaClasse<retConsReciNFe>(resposta.Retorno));
        }

        /// <summary>Asks for the situation of an NF-e by its access key.</summary>
        public RetornoNfeConsultaProtocolo NfeConsultaProtocolo(string chave)
        {
            var pedido = new consSitNFe { versao = _cFgServico.Versao, tpAmb = _cFgServico.tpAmb, chNFe = chave };
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var resposta = Enviar("NFeConsultaProtocolo4", xml);
            Salvar(chave + "-ped-sit.xml", xml, chave + "-sit.xml", resposta.Retorno);
            return new RetornoNfeConsultaProtocolo(resposta.RetornoCompleto, FuncoesXml.XmlStringParaClasse<retConsSitNFe>(resposta.Retorno));
        }

        /// <summary>Voids a range of numbers.</summary>
        public RetornoNfeInutilizacao NfeInutilizacao(string cnpj, int ano, ModeloDocumento modelo, int serie, int numeroInicial, int numeroFinal, string justificativa)
        {
            var info = new infInutEnv
            {
                tpAmb = _cFgServico.tpAmb, cUF = _cFgServico.cUF, ano = ano, CNPJ = cnpj, mod = modelo, serie = serie,
                nNFIni = numeroInicial, nNFFin = numeroFinal, xJust = justificativa
            };
            info.Id = "ID" + ((int)info.cUF).ToString("D2") + ano.ToString("D2") + cnpj + ((int)modelo).ToString("D2") + serie.ToString("D3") +
                      numeroInicial.ToString("D9") + numeroFinal.ToString("D9");
            var pedido = new inutNFe { versao = _cFgServico.Versao, infInut = info };
            pedido.Signature = AssinaturaXml.ObterAssinatura(pedido, info.Id, Certificado, _cFgServico.Certificado.ManterDadosEmCache);
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var resposta = Enviar("NFeInutilizacao4", xml);
            Salvar(info.Id.Substring(2) + "-ped-inu.xml", xml, info.Id.Substring(2) + "-inu.xml", resposta.Retorno);
            return new RetornoNfeInutilizacao(resposta.RetornoCompleto, FuncoesXml.XmlStringParaClasse<retInutNFe>(resposta.Retorno));
        }

        public RetornoRecepcaoEvento RecepcaoEventoCancelamento(int idlote, int sequenciaEvento, string protocoloAutorizacao, string chaveNFe,
            string justificativa, string cpfcnpj, DateTimeOffset? dataHoraEvento = null)
        {
            var detalhe = new detEvento { versao = VersaoEventos, descEvento = "Cancelamento", nProt = protocoloAutorizacao, xJust = justificativa };
            return RecepcaoEvento(idlote, Evento(_cFgServico.cUF, chaveNFe, NFeTipoEvento.TeNfeCancelamento, sequenciaEvento, cpfcnpj, detalhe, dataHoraEvento));
        }

        public RetornoRecepcaoEvento RecepcaoEventoCartaCorrecao(int idlote, int sequenciaEvento, string chaveNFe, string correcao, string cpfcnpj,
            DateTimeOffset? dataHoraEvento = null)
        {
            var detalhe = new detEvento
            {
                versao = VersaoEventos, descEvento = "Carta de Correcao", xCorrecao = correcao,
                xCondUso = "A Carta de Correcao e disciplinada pelo paragrafo 1o-A do art. 7o do Convenio S/N, de 15 de dezembro de 1970 e pode ser utilizada para regularizacao de erro ocorrido na emissao de documento fiscal, desde que o erro nao esteja relacionado com: I - as variaveis que determinam o valor do imposto tais como: base de calculo, aliquota, diferenca de preco, quantidade, valor da operacao ou da prestacao; II - a correcao de dados cadastrais que implique mudanca do remetente ou do destinatario; III - a data de emissao ou de saida."
            };
            return RecepcaoEvento(idlote, Evento(_cFgServico.cUF, chaveNFe, NFeTipoEvento.TeNfeCartaCorrecao, sequenciaEvento, cpfcnpj, detalhe, dataHoraEvento));
        }

        /// <summary>The recipient's acknowledgement (confirmation, awareness, unknown, not done),
        /// registered with the national environment (AN).</summary>
        public RetornoRecepcaoEvento RecepcaoEventoManifestacaoDestinatario(int idlote, int sequenciaEvento, string chaveNFe,
            NFeTipoEvento nFeTipoEventoManifestacaoDestinatario, string cpfcnpj, string justificativa = null)
        {
            var descricao = nFeTipoEventoManifestacaoDestinatario == NFeTipoEvento.TeMdConfirmacaoDaOperacao ? "Confirmacao da Operacao"
                : nFeTipoEventoManifestacaoDestinatario == NFeTipoEvento.TeMdCienciaDaOperacao ? "Ciencia da Operacao"
                : nFeTipoEventoManifestacaoDestinatario == NFeTipoEvento.TeMdDesconhecimentoDaOperacao ? "Desconhecimento da Operacao"
                : "Operacao nao Realizada";
            var detalhe = new detEvento { versao = VersaoEventos, descEvento = descricao, xJust = justificativa };
            return RecepcaoEvento(idlote, Evento(Estado.AN, chaveNFe, nFeTipoEventoManifestacaoDestinatario, sequenciaEvento, cpfcnpj, detalhe, null));
        }

        private evento Evento(Estado orgao, string chaveNFe, NFeTipoEvento tipo, int sequencia, string cpfcnpj, detEvento detalhe, DateTimeOffset? dataHora)
        {
            var documento = new string((cpfcnpj ?? "").Where(char.IsDigit).ToArray());
            var info = new infEventoEnv
            {
                cOrgao = orgao, tpAmb = _cFgServico.tpAmb, chNFe = chaveNFe, dhEvento = dataHora ?? DateTimeOffset.Now, tpEvento = tipo,
                nSeqEvento = sequencia, verEvento = VersaoEventos, detEvento = detalhe
            };
            if (documento.Length == 11) info.CPF = documento; else info.CNPJ = documento;
            info.Id = "ID" + (int)tipo + chaveNFe + sequencia.ToString("D2");
            return new evento { versao = VersaoEventos, infEvento = info };
        }

        private RetornoRecepcaoEvento RecepcaoEvento(int idlote, evento evento)
        {
            evento.Signature = AssinaturaXml.ObterAssinatura(evento, evento.infEvento.Id, Certificado, _cFgServico.Certificado.ManterDadosEmCache);
            var pedido = new envEvento { versao = VersaoEventos, idLote = idlote, evento = new List<evento> { evento } };
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var resposta = Enviar("NFeRecepcaoEvento4", xml);
            Salvar(idlote + "-ped-eve.xml", xml, idlote + "-eve.xml", resposta.Retorno);
            var retorno = FuncoesXml.XmlStringParaClasse<retEnvEvento>(resposta.Retorno);

            var processados = new List<procEventoNFe>();
            foreach (var enviado in pedido.evento)
            {
                var registro = retorno.retEvento?.FirstOrDefault(r => r.infEvento != null && r.infEvento.chNFe == enviado.infEvento.chNFe &&
                                                                      r.infEvento.tpEvento == ((int)enviado.infEvento.tpEvento).ToString());
                processados.Add(new procEventoNFe { versao = enviado.versao, evento = enviado, retEvento = registro });
            }
            return new RetornoRecepcaoEvento(resposta.RetornoCompleto, retorno, processados);
        }

        /// <summary>Documents of interest of a taxpayer: after <paramref name="ultNSU"/>, of one
        /// <paramref name="nSU"/>, or of one access key.</summary>
        public RetornoNfeDistDFeInt NfeDistDFeInteresse(string ufAutor, string documento, string ultNSU = "0", string nSU = "0", string chNFE = "")
        {
            var pedido = new distDFeInt
            {
                versao = "1.01", tpAmb = _cFgServico.tpAmb,
                cUFAutor = (Estado)Enum.Parse(typeof(Estado), ufAutor.Trim(), true)
            };
            if (documento.Length == 11) pedido.CPF = documento; else pedido.CNPJ = documento;
            if (!string.IsNullOrEmpty(chNFE)) pedido.consChNFe = new consChNFe { chNFe = chNFE };
            else if (nSU != "0") pedido.consNSU = new consNSU { NSU = nSU.PadLeft(15, '0') };
            else pedido.distNSU = new distNSU { ultNSU = ultNSU.PadLeft(15, '0') };

            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var resposta = Enviar("NFeDistribuicaoDFe", xml, "nfeDadosMsg", "nfeDistDFeInteresse");
            var nome = Agora;
            Salvar(nome + "-ped-dist.xml", xml, nome + "-dist.xml", resposta.Retorno);
            var retorno = FuncoesXml.XmlStringParaClasse<retDistDFeInt>(resposta.Retorno);

            if (retorno.loteDistDFeInt != null && _cFgServico.SalvarXmlServicos && !string.IsNullOrWhiteSpace(_cFgServico.DiretorioSalvarXml))
            {
                foreach (var documentoZip in retorno.loteDistDFeInt)
                {
                    var conteudo = Compressao.Unzip(documentoZip.XmlNfe);
                    var esquema = (documentoZip.schema ?? "doc").Split('_')[0];
                    var chave = ChaveDoDocumento(conteudo) ?? documentoZip.NSU.ToString("D15");
                    Salvar(null, null, chave + "-" + esquema + ".xml", conteudo);
                }
            }
            return new RetornoNfeDistDFeInt(resposta.RetornoCompleto, retorno);
        }

        private static string ChaveDoDocumento(string conteudo)
        {
            var doc = new System.Xml.XmlDocument { XmlResolver = null };
            doc.LoadXml(conteudo);
            var chave = doc.GetElementsByTagName("chNFe");
            return chave.Count == 0 ? null : chave[0].InnerText;
        }

        /// <summary>Registry of a taxpayer of a state, by state registration, CNPJ or CPF.</summary>
        public RetornoNfeConsultaCadastro NfeConsultaCadastro(string uf, ConsultaCadastroTipoDocumento tipoDocumento, string documento)
        {
            var pedido = new ConsCad { versao = "2.00", infCons = new infConsEnv { UF = uf } };
            switch (tipoDocumento)
            {
                case ConsultaCadastroTipoDocumento.Ie:
                    pedido.infCons.IE = documento;
                    break;
                case ConsultaCadastroTipoDocumento.Cnpj:
                    pedido.infCons.CNPJ = documento;
                    break;
                default:
                    pedido.infCons.CPF = documento;
                    break;
            }
            var xml = FuncoesXml.ClasseParaXmlString(pedido);
            var resposta = Enviar("CadConsultaCadastro4", xml);
            Salvar(Agora + "-ped-cad.xml", xml, Agora + "-cad.xml", resposta.Retorno);
            return new RetornoNfeConsultaCadastro(resposta.RetornoCompleto, FuncoesXml.XmlStringParaClasse<retConsCad>(resposta.Retorno));
        }
    }
}
