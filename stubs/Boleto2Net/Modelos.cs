// Stand-in for the outside bank-slip library Boleto2Net, written from the program's callers: the
// slip and the parties and account on it. A slip's nosso número, barcode and digitable line are
// computed for real by ValidarDados, from the public FEBRABAN rules and the bank's own rules for
// the banks that the program uses (see Bancos.cs).
using System;
using System.Collections.Generic;

namespace Boleto2Net
{
    public enum TipoCarteira
    {
        CarteiraCobrancaSimples = 1
    }

    public enum TipoFormaCadastramento
    {
        ComRegistro = 1
    }

    public enum TipoImpressaoBoleto
    {
        Banco = 1,
        Empresa = 2
    }

    public enum TipoEspecieDocumento
    {
        DM = 2
    }

    public class Endereco
    {
        public string LogradouroEndereco { get; set; }
        public string LogradouroNumero { get; set; }
        public string LogradouroComplemento { get; set; }
        public string Bairro { get; set; }
        public string Cidade { get; set; }
        public string UF { get; set; }
        public string CEP { get; set; }

        /// <summary>Street, number and complement on one line.</summary>
        internal string Logradouro
        {
            get
            {
                string texto = (LogradouroEndereco ?? "").Trim();
                if (!string.IsNullOrEmpty(LogradouroNumero)) texto += ", " + LogradouroNumero.Trim();
                if (!string.IsNullOrEmpty(LogradouroComplemento)) texto += " " + LogradouroComplemento.Trim();
                return texto;
            }
        }
    }

    public class ContaBancaria
    {
        public string Agencia { get; set; }
        public string DigitoAgencia { get; set; }
        public string Conta { get; set; }
        public string DigitoConta { get; set; }
        public string CarteiraPadrao { get; set; }
        public string VariacaoCarteiraPadrao { get; set; }
        public TipoCarteira TipoCarteiraPadrao { get; set; }
        public TipoFormaCadastramento TipoFormaCadastramento { get; set; }
        public TipoImpressaoBoleto TipoImpressaoBoleto { get; set; }
    }

    /// <summary>The payee (beneficiário).</summary>
    public class Cedente
    {
        public string CPFCNPJ { get; set; }
        public string Nome { get; set; }
        /// <summary>The payee's code at the bank (agreement number, company code).</summary>
        public string Codigo { get; set; }
        public string CodigoDV { get; set; }
        public Endereco Endereco { get; set; }
        public ContaBancaria ContaBancaria { get; set; }
    }

    /// <summary>The payer (pagador), and also the guarantor (sacador/avalista).</summary>
    public class Sacado
    {
        public string CPFCNPJ { get; set; }
        public string Nome { get; set; }
        public string Observacoes { get; set; }
        public Endereco Endereco { get; set; }
    }

    public class ItemDemonstrativo
    {
        public string Descricao { get; set; }
        public string Referencia { get; set; }
        public decimal Valor { get; set; }
    }

    public class GrupoDemonstrativo
    {
        private readonly List<ItemDemonstrativo> _itens = new List<ItemDemonstrativo>();

        public string Descricao { get; set; }

        public List<ItemDemonstrativo> Itens
        {
            get { return _itens; }
        }
    }

    public class CodigoBarra
    {
        /// <summary>The 44 digits of the barcode.</summary>
        public string CodigoDeBarras { get; internal set; }

        /// <summary>The 47 digits of the digitable line, in its five printed groups.</summary>
        public string LinhaDigitavel { get; internal set; }
    }

    public class Boleto
    {
        private readonly CodigoBarra _codigoBarra = new CodigoBarra();
        private readonly List<GrupoDemonstrativo> _demonstrativos = new List<GrupoDemonstrativo>();
        private readonly IBanco _banco;

        /// <summary>A slip of the bank's payee, on the account's default portfolio.</summary>
        public Boleto(IBanco banco)
        {
            _banco = banco;
            ContaBancaria conta = banco != null && banco.Cedente != null ? banco.Cedente.ContaBancaria : null;
            if (conta != null)
            {
                Carteira = conta.CarteiraPadrao;
                VariacaoCarteira = conta.VariacaoCarteiraPadrao;
            }
            Aceite = "N";
            EspecieDocumento = TipoEspecieDocumento.DM;
        }

        public IBanco Banco
        {
            get { return _banco; }
        }

        public Sacado Sacado { get; set; }
        public Sacado Avalista { get; set; }
        public DateTime DataEmissao { get; set; }
        public DateTime DataProcessamento { get; set; }
        public DateTime DataVencimento { get; set; }
        public decimal ValorTitulo { get; set; }
        public string NossoNumero { get; set; }
        public string NumeroDocumento { get; set; }
        public TipoEspecieDocumento EspecieDocumento { get; set; }
        public string Aceite { get; set; }
        public string CodigoInstrucao1 { get; set; }
        public string CodigoInstrucao2 { get; set; }
        public DateTime DataDesconto { get; set; }
        public decimal ValorDesconto { get; set; }
        public DateTime DataMulta { get; set; }
        public decimal PercentualMulta { get; set; }
        public decimal ValorMulta { get; set; }
        public DateTime DataJuros { get; set; }
        public decimal PercentualJurosDia { get; set; }
        public decimal ValorJurosDia { get; set; }
        public string MensagemArquivoRemessa { get; set; }
        public string NumeroControleParticipante { get; set; }
        public string MensagemInstrucoesCaixa { get; set; }

        public string Carteira { get; private set; }

        /// <summary>The check digit of the nosso número; empty where the bank's number has none.</summary>
        public string NossoNumeroDV { get; internal set; }

        public CodigoBarra CodigoBarra
        {
            get { return _codigoBarra; }
        }

        public List<GrupoDemonstrativo> Demonstrativos
        {
            get { return _demonstrativos; }
        }

        internal string VariacaoCarteira { get; private set; }

        /// <summary>The nosso número as printed on the slip.</summary>
        internal string NossoNumeroFormatado { get; set; }

        internal Cedente Cedente
        {
            get { return _banco.Cedente; }
        }

        /// <summary>Checks the slip and computes its nosso número check digit, barcode and digitable
        /// line. Running it again gives the same result.</summary>
        public void ValidarDados()
        {
            BancoBase banco = _banco as BancoBase;
            if (banco == null) throw new Exception("Boleto sem banco.");
            if (banco.Cedente == null) throw new Exception("Boleto sem cedente.");
            if (banco.Cedente.ContaBancaria == null) throw new Exception("Cedente sem conta bancária.");
            if (Sacado == null) throw new Exception("Boleto sem sacado.");
            if (string.IsNullOrEmpty(Formato.Digitos(NossoNumero))) throw new Exception("Nosso Número não informado.");
            banco.FormataNossoNumero(this);
            string campoLivre = banco.CampoLivre(this);
            if (campoLivre.Length != 25) throw new Exception("Campo livre do código de barras com " + campoLivre.Length + " posições; o padrão pede 25.");
            long centavos = decimal.ToInt64(decimal.Round(ValorTitulo * 100m, 0, MidpointRounding.AwayFromZero));
            if (centavos < 0 || centavos > 9999999999L) throw new Exception("Valor do título fora do que o código de barras comporta.");

            // FEBRABAN: bank (3), currency 9 (1), check digit (1), due-date factor (4), value (10),
            // free field (25).
            string semDigito = banco.Codigo + "9" + Formato.FatorVencimento(DataVencimento) + centavos.ToString("0000000000") + campoLivre;
            string codigo = semDigito.Substring(0, 4) + Formato.DigitoCodigoBarras(semDigito) + semDigito.Substring(4);
            _codigoBarra.CodigoDeBarras = codigo;

            string campo1 = codigo.Substring(0, 4) + codigo.Substring(19, 5);
            string campo2 = codigo.Substring(24, 10);
            string campo3 = codigo.Substring(34, 10);
            campo1 += Formato.Modulo10(campo1);
            campo2 += Formato.Modulo10(campo2);
            campo3 += Formato.Modulo10(campo3);
            _codigoBarra.LinhaDigitavel =
                campo1.Substring(0, 5) + "." + campo1.Substring(5) + " " +
                campo2.Substring(0, 5) + "." + campo2.Substring(5) + " " +
                campo3.Substring(0, 5) + "." + campo3.Substring(5) + " " +
                codigo.Substring(4, 1) + " " + codigo.Substring(5, 14);
        }
    }

    /// <summary>A batch of slips, all of one bank.</summary>
    public class Boletos : List<Boleto>
    {
        public IBanco Banco { get; set; }
    }
}
