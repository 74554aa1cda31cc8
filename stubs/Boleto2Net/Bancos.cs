// Stand-in for the outside bank-slip library Boleto2Net, written from the program's callers: the
// banks that the program issues slips for (Bradesco, Banco do Brasil, Sicoob), each with its
// public rules for the nosso número, its check digit and the barcode's free field.
using System;
using System.Globalization;
using System.Text;

namespace Boleto2Net
{
    public enum Bancos
    {
        BancoDoBrasil = 1,
        Bradesco = 237,
        Sicoob = 756
    }

    public interface IBanco
    {
        /// <summary>The bank's three-digit number, such as "237".</summary>
        string Codigo { get; }
        Cedente Cedente { get; set; }
        /// <summary>Checks the payee's account and codes against the bank's rules.</summary>
        void FormataCedente();
    }

    public static class Banco
    {
        /// <summary>A new bank object, with no payee yet.</summary>
        public static IBanco Instancia(Bancos banco)
        {
            switch (banco)
            {
                case Bancos.Bradesco: return new BancoBradesco();
                case Bancos.BancoDoBrasil: return new BancoBrasil();
                case Bancos.Sicoob: return new BancoSicoob();
                default: throw new NotImplementedException("Banco não implementado: " + banco);
            }
        }
    }

    internal abstract class BancoBase : IBanco
    {
        public abstract string Codigo { get; }
        public Cedente Cedente { get; set; }

        internal abstract string Digito { get; }
        internal abstract string Nome { get; }

        public void FormataCedente()
        {
            if (Cedente == null) throw new Exception("Cedente não informado.");
            ContaBancaria conta = Cedente.ContaBancaria;
            if (conta == null) throw new Exception("Conta bancária do cedente não informada.");
            Formato.ExigeDigitos(conta.Agencia, 1, 4, "Agência");
            Formato.ExigeDigitos(conta.Conta, 1, TamanhoConta, "Conta");
            ValidaCedente();
        }

        internal virtual int TamanhoConta
        {
            get { return 8; }
        }

        protected abstract void ValidaCedente();

        /// <summary>Pads the nosso número to the bank's length and sets its check digit.</summary>
        internal abstract void FormataNossoNumero(Boleto boleto);

        /// <summary>The 25 bank-defined digits at the end of the barcode.</summary>
        internal abstract string CampoLivre(Boleto boleto);

        /// <summary>Agency and payee code as printed on the slip.</summary>
        internal virtual string CodigoBeneficiario
        {
            get
            {
                ContaBancaria c = Cedente.ContaBancaria;
                return Agencia + Formato.ComDigito(c.DigitoAgencia) + " / " + Formato.Digitos(c.Conta) + Formato.ComDigito(c.DigitoConta);
            }
        }

        internal string Agencia
        {
            get { return Formato.Numero(Cedente.ContaBancaria.Agencia, 4); }
        }

        internal string Carteira(Boleto boleto, int tamanho)
        {
            return Formato.Numero(boleto.Carteira, tamanho);
        }
    }

    internal sealed class BancoBradesco : BancoBase
    {
        public override string Codigo { get { return "237"; } }
        internal override string Digito { get { return "2"; } }
        internal override string Nome { get { return "BRADESCO"; } }
        internal override int TamanhoConta { get { return 7; } }

        protected override void ValidaCedente()
        {
            Formato.ExigeDigitos(Cedente.ContaBancaria.CarteiraPadrao, 1, 2, "Carteira");
            Formato.ExigeDigitos(Cedente.Codigo, 0, 20, "Código do cedente");
        }

        internal override void FormataNossoNumero(Boleto boleto)
        {
            string numero = Formato.Numero(boleto.NossoNumero, 11, "Nosso Número");
            string carteira = Carteira(boleto, 2);
            // Módulo 11 with weights 2 to 7 over carteira + nosso número; remainder 1 gives "P".
            int resto = Formato.SomaPonderada(carteira + numero, 2, 7) % 11;
            boleto.NossoNumero = numero;
            boleto.NossoNumeroDV = resto == 0 ? "0" : resto == 1 ? "P" : (11 - resto).ToString(CultureInfo.InvariantCulture);
            boleto.NossoNumeroFormatado = carteira + "/" + numero + "-" + boleto.NossoNumeroDV;
        }

        internal override string CampoLivre(Boleto boleto)
        {
            // Agency (4), portfolio (2), nosso número without its digit (11), account (7), zero.
            return Agencia + Carteira(boleto, 2) + boleto.NossoNumero + Formato.Numero(Cedente.ContaBancaria.Conta, 7) + "0";
        }
    }

    internal sealed class BancoBrasil : BancoBase
    {
        public override string Codigo { get { return "001"; } }
        internal override string Digito { get { return "9"; } }
        internal override string Nome { get { return "BANCO DO BRASIL"; } }

        private string Convenio
        {
            get { return Formato.Digitos(Cedente.Codigo); }
        }

        protected override void ValidaCedente()
        {
            int tamanho = Convenio.Length;
            if (tamanho != 4 && tamanho != 6 && tamanho != 7)
                throw new Exception("Convênio do Banco do Brasil deve ter 4, 6 ou 7 dígitos: " + Cedente.Codigo);
            Formato.ExigeDigitos(Cedente.ContaBancaria.CarteiraPadrao, 1, 2, "Carteira");
            Formato.ExigeDigitos(Cedente.ContaBancaria.VariacaoCarteiraPadrao, 0, 3, "Variação da carteira");
        }

        internal override void FormataNossoNumero(Boleto boleto)
        {
            string convenio = Convenio;
            string numero = Formato.Digitos(boleto.NossoNumero);
            if (convenio.Length == 7)
            {
                // Agreement (7) + sequence (10), with no check digit.
                if (!(numero.Length == 17 && numero.StartsWith(convenio, StringComparison.Ordinal)))
                    numero = convenio + Formato.Numero(numero, 10, "Nosso Número");
                boleto.NossoNumero = numero;
                boleto.NossoNumeroDV = "";
                boleto.NossoNumeroFormatado = numero;
                return;
            }
            // Agreement (6 or 4) + sequence (5 or 7), with a módulo 11 digit, weights 9 to 2.
            int sequencia = 11 - convenio.Length;
            if (!(numero.Length == 11 && numero.StartsWith(convenio, StringComparison.Ordinal)))
                numero = convenio + Formato.Numero(numero, sequencia, "Nosso Número");
            int resto = Formato.SomaPonderadaDecrescente(numero) % 11;
            boleto.NossoNumero = numero;
            boleto.NossoNumeroDV = resto == 10 ? "X" : resto.ToString(CultureInfo.InvariantCulture);
            boleto.NossoNumeroFormatado = numero + "-" + boleto.NossoNumeroDV;
        }

        internal override string CampoLivre(Boleto boleto)
        {
            if (Convenio.Length == 7)
                return "000000" + boleto.NossoNumero + Carteira(boleto, 2);
            return boleto.NossoNumero + Agencia + Formato.Numero(Cedente.ContaBancaria.Conta, 8) + Carteira(boleto, 2);
        }

        /// <summary>Agreement field of the CNAB 240 headers: agreement (9), "0014", portfolio (2),
        /// variation (3), two blanks.</summary>
        internal string ConvenioCnab240
        {
            get
            {
                return Formato.Numero(Convenio, 9) + "0014" + Formato.Numero(Cedente.ContaBancaria.CarteiraPadrao, 2)
                    + Formato.Numero(Cedente.ContaBancaria.VariacaoCarteiraPadrao, 3) + "  ";
            }
        }
    }

    internal sealed class BancoSicoob : BancoBase
    {
        public override string Codigo { get { return "756"; } }
        internal override string Digito { get { return "0"; } }
        internal override string Nome { get { return "SICOOB"; } }

        /// <summary>The payee code with its digit, 7 digits.</summary>
        internal string CodigoCliente
        {
            get { return Formato.Numero(Formato.Digitos(Cedente.Codigo) + Formato.Digitos(Cedente.CodigoDV), 7); }
        }

        protected override void ValidaCedente()
        {
            Formato.ExigeDigitos(Formato.Digitos(Cedente.Codigo) + Formato.Digitos(Cedente.CodigoDV), 1, 7, "Código do cedente com dígito");
            Formato.ExigeDigitos(Cedente.ContaBancaria.CarteiraPadrao, 1, 1, "Carteira");
            Formato.ExigeDigitos(Cedente.ContaBancaria.VariacaoCarteiraPadrao, 1, 2, "Modalidade");
        }

        internal override void FormataNossoNumero(Boleto boleto)
        {
            string numero = Formato.Numero(boleto.NossoNumero, 7, "Nosso Número");
            // Agency (4) + client code (10) + nosso número (7), weights 3 1 9 7 from the left;
            // remainder 0 or 1 gives 0, else 11 minus the remainder.
            string sequencia = Agencia + Formato.Numero(CodigoCliente, 10) + numero;
            int[] pesos = { 3, 1, 9, 7 };
            int soma = 0;
            for (int i = 0; i < sequencia.Length; i++)
                soma += (sequencia[i] - '0') * pesos[i % 4];
            int resto = soma % 11;
            boleto.NossoNumero = numero;
            boleto.NossoNumeroDV = (resto <= 1 ? 0 : 11 - resto).ToString(CultureInfo.InvariantCulture);
            boleto.NossoNumeroFormatado = numero + "-" + boleto.NossoNumeroDV;
        }

        internal override string CampoLivre(Boleto boleto)
        {
            // Portfolio (1), agency (4), modality (2), payee code (7), nosso número with digit (8),
            // instalment (3).
            return Carteira(boleto, 1) + Agencia + Formato.Numero(boleto.VariacaoCarteira, 2) + CodigoCliente
                + boleto.NossoNumero + boleto.NossoNumeroDV + "001";
        }

        internal override string CodigoBeneficiario
        {
            get { return Agencia + " / " + CodigoCliente; }
        }
    }

    /// <summary>Digit and field helpers for the slip and the remittance files.</summary>
    internal static class Formato
    {
        private static readonly DateTime DataBaseFator = new DateTime(1997, 10, 7);

        internal static string Digitos(string texto)
        {
            if (texto == null) return "";
            var sb = new StringBuilder();
            foreach (char c in texto)
                if (c >= '0' && c <= '9') sb.Append(c);
            return sb.ToString();
        }

        internal static string ComDigito(string digito)
        {
            return string.IsNullOrEmpty(digito) ? "" : "-" + digito.Trim();
        }

        internal static void ExigeDigitos(string texto, int minimo, int maximo, string campo)
        {
            string digitos = Digitos(texto);
            if (digitos.Length < minimo || digitos.Length > maximo)
                throw new Exception(campo + " inválido(a): \"" + texto + "\" (de " + minimo + " a " + maximo + " dígitos).");
        }

        /// <summary>The digits of the text, zero-filled on the left to the size; more significant
        /// digits than the size fail.</summary>
        internal static string Numero(string texto, int tamanho, string campo = "Campo numérico")
        {
            string digitos = Digitos(texto);
            if (digitos.Length > tamanho) digitos = digitos.TrimStart('0');
            if (digitos.Length > tamanho)
                throw new Exception(campo + " com mais de " + tamanho + " dígitos: " + texto);
            return digitos.PadLeft(tamanho, '0');
        }

        internal static string Numero(long valor, int tamanho)
        {
            return Numero(valor.ToString(CultureInfo.InvariantCulture), tamanho);
        }

        /// <summary>A value in cents, zero-filled.</summary>
        internal static string Valor(decimal valor, int tamanho)
        {
            return Numero(decimal.ToInt64(decimal.Round(valor * 100m, 0, MidpointRounding.AwayFromZero)), tamanho);
        }

        /// <summary>Text in capitals without accents, left-aligned and blank-filled or cut to the size.</summary>
        internal static string Texto(string texto, int tamanho)
        {
            string semAcento = (texto ?? "").Normalize(NormalizationForm.FormD);
            var sb = new StringBuilder();
            foreach (char c in semAcento)
            {
                if (CharUnicodeInfo.GetUnicodeCategory(c) == UnicodeCategory.NonSpacingMark) continue;
                sb.Append(c < 32 || c > 126 ? ' ' : char.ToUpperInvariant(c));
            }
            string resultado = sb.ToString();
            return resultado.Length >= tamanho ? resultado.Substring(0, tamanho) : resultado.PadRight(tamanho);
        }

        internal static string Data(DateTime data, string formato)
        {
            return data == DateTime.MinValue ? new string('0', formato.Length) : data.ToString(formato, CultureInfo.InvariantCulture);
        }

        /// <summary>Days from 1997-10-07 to the due date; from 10000 on (2025-02-22) the count
        /// starts again at 1000, as FEBRABAN set.</summary>
        internal static string FatorVencimento(DateTime vencimento)
        {
            int dias = (vencimento.Date - DataBaseFator).Days;
            if (dias < 0) throw new Exception("Data de vencimento anterior a 07/10/1997.");
            if (dias > 9999) dias = (dias - 10000) % 9000 + 1000;
            return dias.ToString("0000", CultureInfo.InvariantCulture);
        }

        /// <summary>Sum of the digits times weights running from the right, from the first weight
        /// up to the last and round again.</summary>
        internal static int SomaPonderada(string digitos, int pesoInicial, int pesoFinal)
        {
            int soma = 0, peso = pesoInicial;
            for (int i = digitos.Length - 1; i >= 0; i--)
            {
                soma += (digitos[i] - '0') * peso;
                peso = peso == pesoFinal ? pesoInicial : peso + 1;
            }
            return soma;
        }

        /// <summary>Sum of the digits times weights 9, 8, ... 2 running from the right, and round again.</summary>
        internal static int SomaPonderadaDecrescente(string digitos)
        {
            int soma = 0, peso = 9;
            for (int i = digitos.Length - 1; i >= 0; i--)
            {
                soma += (digitos[i] - '0') * peso;
                peso = peso == 2 ? 9 : peso - 1;
            }
            return soma;
        }

        /// <summary>The barcode's general check digit: módulo 11, weights 2 to 9; 0, 10 and 11 give 1.</summary>
        internal static string DigitoCodigoBarras(string digitos)
        {
            int digito = 11 - SomaPonderada(digitos, 2, 9) % 11;
            if (digito == 0 || digito == 10 || digito == 11) digito = 1;
            return digito.ToString(CultureInfo.InvariantCulture);
        }

        /// <summary>Módulo 10 with weights 2 and 1 from the right, the digits of each product summed.</summary>
        internal static string Modulo10(string digitos)
        {
            int soma = 0, peso = 2;
            for (int i = digitos.Length - 1; i >= 0; i--)
            {
                int produto = (digitos[i] - '0') * peso;
                soma += produto / 10 + produto % 10;
                peso = peso == 2 ? 1 : 2;
            }
            return ((10 - soma % 10) % 10).ToString(CultureInfo.InvariantCulture);
        }
    }
}
