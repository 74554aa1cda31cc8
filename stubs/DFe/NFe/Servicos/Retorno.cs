// Stand-in for the outside electronic-fiscal-documents library (NFe.Servicos.Retorno), written
// from the program's callers: what a call to an NF-e web service returns (the whole SOAP answer
// and the answer read into the layout class).
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Collections.Generic;
using NFe.Classes.Servicos.ConsultaCadastro;
using NFe.Classes.Servicos.Consulta;
using NFe.Classes.Servicos.DistribuicaoDFe;
using NFe.Classes.Servicos.Evento;
using NFe.Classes.Servicos.Inutilizacao;
using NFe.Classes.Servicos.Recepcao;
using NFe.Classes.Servicos.Recepcao.Retorno;
using NFe.Classes.Servicos.Status;

namespace NFe.Servicos.Retorno
{
    /// <summary>
    /// This stub keeps only the whole SOAP answer and the class read from it. The library's return
    /// classes also carry the request sent (EnvioStr) and the answer's body (RetornoStr), and their
    /// constructors take both.
    /// </summary>
    public class RetornoBasico
    {
        public RetornoBasico(string retornoCompletoStr, object retorno)
        {
            RetornoCompletoStr = retornoCompletoStr;
            Retorno = retorno;
        }

        /// <summary>The whole SOAP answer.</summary>
        public string RetornoCompletoStr { get; protected set; }

        public object Retorno { get; protected set; }
    }

    public class RetornoNfeStatusServico : RetornoBasico
    {
        public RetornoNfeStatusServico(string retornoCompletoStr, retConsStatServ retorno)
            : base(retornoCompletoStr, retorno) => Retorno = retorno;

        public new retConsStatServ Retorno { get; }
    }

    public class RetornoNfeAutorizacao : RetornoBasico
    {
        public RetornoNfeAutorizacao(string retornoCompletoStr, retEnviNFe retorno)
            : base(retornoCompletoStr, retorno) => Retorno = retorno;

        public new retEnviNFe Retorno { get; }
    }

    public class RetornoNFeRetAutorizacao : RetornoBasico
    {
        public RetornoNFeRetAutorizacao(string retornoCompletoStr, retConsReciNFe retorno)
            : base(retornoCompletoStr, retorno) => Retorno = retorno;

        public new retConsReciNFe Retorno { get; }
    }

    public class RetornoNfeConsultaProtocolo : RetornoBasico
    {
        public RetornoNfeConsultaProtocolo(string retornoCompletoStr, retConsSitNFe retorno)
            : base(retornoCompletoStr, retorno) => Retorno = retorno;

        public new retConsSitNFe Retorno { get; }
    }

    public class RetornoNfeInutilizacao : RetornoBasico
    {
        public RetornoNfeInutilizacao(string retornoCompletoStr, retInutNFe retorno)
            : base(retornoCompletoStr, retorno) => Retorno = retorno;

        public new retInutNFe Retorno { get; }
    }

    public class RetornoRecepcaoEvento : RetornoBasico
    {
        public RetornoRecepcaoEvento(string retornoCompletoStr, retEnvEvento retorno, List<procEventoNFe> procEventosNFe)
            : base(retornoCompletoStr, retorno)
        {
            Retorno = retorno;
            ProcEventosNFe = procEventosNFe;
        }

        public new retEnvEvento Retorno { get; }

        /// <summary>Each event sent, with its registration.</summary>
        public List<procEventoNFe> ProcEventosNFe { get; }
    }

    public class RetornoNfeDistDFeInt : RetornoBasico
    {
        public RetornoNfeDistDFeInt(string retornoCompletoStr, retDistDFeInt retorno)
            : base(retornoCompletoStr, retorno) => Retorno = retorno;

        public new retDistDFeInt Retorno { get; }
    }

    public class RetornoNfeConsultaCadastro : RetornoBasico
    {
        public RetornoNfeConsultaCadastro(string retornoCompletoStr, retConsCad retorno)
            : base(retornoCompletoStr, retorno) => Retorno = retorno;

        public new retConsCad Retorno { get; }
    }
}
