// Stand-in for the outside bank-slip library Boleto2Net, written from the program's callers: the
// remittance file (arquivo de remessa) that registers a batch of slips at the bank. It is written
// for real: CNAB 400 in Bradesco's layout, and CNAB 240 in the FEBRABAN layout with the fields that
// Banco do Brasil and Sicoob fill in their own way.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace Boleto2Net
{
    /// <summary>
    /// Builds a remittance as a list of fixed-width text records and writes them to the caller's
    /// stream as ASCII, with CRLF after each record. GerarArquivoRemessa first calls FormataCedente
    /// on the bank. It then rejects any slip whose bank code differs from the remittance's bank,
    /// validates each slip, and only then picks the layout builder. Each builder numbers its
    /// records as it goes, and Confere throws as soon as a record is not exactly 400 or 240
    /// characters long. Any other pairing of bank and layout throws NotImplementedException here,
    /// while the library itself serves many more banks.
    /// </summary>
    public enum TipoArquivo
    {
        CNAB240 = 1,
        CNAB400 = 2
    }

    public class ArquivoRemessa
    {
        private readonly IBanco _banco;
        private readonly TipoArquivo _tipoArquivo;
        private readonly int _numeroArquivoRemessa;

        public ArquivoRemessa(IBanco banco, TipoArquivo tipoArquivo, int numeroArquivoRemessa)
        {
            _banco = banco;
            _tipoArquivo = tipoArquivo;
            _numeroArquivoRemessa = numeroArquivoRemessa;
        }

        /// <summary>Writes the remittance file of the slips to the stream, one record a line. The
        /// stream is left open.</summary>
        public void GerarArquivoRemessa(Boletos boletos, Stream arquivo)
        {
            BancoBase banco = _banco as BancoBase;
            if (banco == null) throw new Exception("Banco não informado para a remessa.");
            banco.FormataCedente();
            foreach (Boleto boleto in boletos)
            {
                if (boleto.Banco == null || boleto.Banco.Codigo != banco.Codigo)
                    throw new Exception("Boleto de outro banco na remessa do banco " + banco.Codigo + ".");
                boleto.ValidarDados();
            }

            List<string> linhas;
            if (_tipoArquivo == TipoArquivo.CNAB400 && banco is BancoBradesco)
                linhas = Cnab400Bradesco(banco, boletos);
            else if (_tipoArquivo == TipoArquivo.CNAB240 && (banco is BancoBrasil || banco is BancoSicoob))
                linhas = Cnab240(banco, boletos);
            else
                throw new NotImplementedException("Remessa " + _tipoArquivo + " não implementada para o banco " + banco.Codigo + ".");

            using (var escritor = new StreamWriter(arquivo, Encoding.ASCII, 4096, true))
            {
                foreach (string linha in linhas)
                {
                    escritor.Write(linha);
                    escritor.Write("\r\n");
                }
            }
        }

        private static void Confere(string linha, int tamanho)
        {
            if (linha.Length != tamanho)
                throw new InvalidOperationException("Registro de remessa com " + linha.Length + " posições em vez de " + tamanho + ".");
        }

        private static string Brancos(int tamanho)
        {
            return new string(' ', tamanho);
        }

        private static bool EhCnpj(string documento)
        {
            return Formato.Digitos(documento).Length > 11;
        }

        private List<string> Cnab400Bradesco(BancoBase banco, Boletos boletos)
        {
            Cedente cedente = banco.Cedente;
            ContaBancaria conta = cedente.ContaBancaria;
            var linhas = new List<string>();
            int sequencia = 1;

            string header = "01REMESSA01" + Formato.Texto("COBRANCA", 15) + Formato.Numero(cedente.Codigo, 20)
                + Formato.Texto(cedente.Nome, 30) + "237" + Formato.Texto("BRADESCO", 15) + Formato.Data(DateTime.Today, "ddMMyy")
                + Brancos(8) + "MX" + Formato.Numero(_numeroArquivoRemessa, 7) + Brancos(277) + Formato.Numero(sequencia, 6);
            Confere(header, 400);
            linhas.Add(header);

            foreach (Boleto b in boletos)
            {
                sequencia++;
                decimal jurosDia = b.ValorJurosDia > 0 ? b.ValorJurosDia : decimal.Round(b.ValorTitulo * b.PercentualJurosDia / 100m, 2);
                bool desconto = b.ValorDesconto > 0;
                string documento = Formato.Digitos(b.Sacado.CPFCNPJ);
                string avalista = Brancos(60);
                if (b.Avalista != null)
                    avalista = Formato.Numero(b.Avalista.CPFCNPJ, 15) + "  " + Formato.Texto(b.Avalista.Nome, 43);
                Endereco endereco = b.Sacado.Endereco ?? new Endereco();
                string digitoConta = string.IsNullOrEmpty(conta.DigitoConta) ? "0" : conta.DigitoConta;

                string detalhe = "1" + "00000" + "0" + "00000" + "0000000" + "0"
                    + "0" + Formato.Numero(b.Carteira, 3) + Formato.Numero(conta.Agencia, 5) + Formato.Numero(conta.Conta, 7) + Formato.Texto(digitoConta, 1)
                    + Formato.Texto(b.NumeroControleParticipante, 25) + "000"
                    + (b.PercentualMulta > 0 ? "2" : "0") + Formato.Valor(b.PercentualMulta, 4)
                    + b.NossoNumero + b.NossoNumeroDV + Formato.Valor(0, 10)
                    + (conta.TipoImpressaoBoleto == TipoImpressaoBoleto.Banco ? "1" : "2") + "N" + Brancos(10) + " " + "2" + "  "
                    + "01" + Formato.Texto(b.NumeroDocumento, 10) + Formato.Data(b.DataVencimento, "ddMMyy") + Formato.Valor(b.ValorTitulo, 13)
                    + "000" + "00000" + "01" + "N" + Formato.Data(b.DataEmissao, "ddMMyy")
                    + Formato.Numero(b.CodigoInstrucao1, 2) + Formato.Numero(b.CodigoInstrucao2, 2)
                    + Formato.Valor(jurosDia, 13)
                    + (desconto ? Formato.Data(b.DataDesconto, "ddMMyy") : "000000") + Formato.Valor(desconto ? b.ValorDesconto : 0, 13)
                    + Formato.Valor(0, 13) + Formato.Valor(0, 13)
                    + (EhCnpj(documento) ? "02" : "01") + Formato.Numero(documento, 14)
                    + Formato.Texto(b.Sacado.Nome, 40) + Formato.Texto(endereco.Logradouro, 40) + Brancos(12)
                    + Formato.Numero(endereco.CEP, 8) + avalista + Formato.Numero(sequencia, 6);
                Confere(detalhe, 400);
                linhas.Add(detalhe);
            }

            sequencia++;
            string trailer = "9" + Brancos(393) + Formato.Numero(sequencia, 6);
            Confere(trailer, 400);
            linhas.Add(trailer);
            return linhas;
        }

        private List<string> Cnab240(BancoBase banco, Boletos boletos)
        {
            Cedente cedente = banco.Cedente;
            ContaBancaria conta = cedente.ContaBancaria;
            bool brasil = banco is BancoBrasil;
            string codigo = banco.Codigo;
            string convenio = brasil ? ((BancoBrasil)banco).ConvenioCnab240 : Brancos(20);
            string documentoCedente = Formato.Digitos(cedente.CPFCNPJ);
            string tipoCedente = EhCnpj(documentoCedente) ? "2" : "1";
            string contaCedente = Formato.Numero(conta.Agencia, 5) + Formato.Texto(conta.DigitoAgencia, 1)
                + Formato.Numero(conta.Conta, 12) + Formato.Texto(conta.DigitoConta, 1) + " ";
            DateTime agora = DateTime.Now;
            var linhas = new List<string>();

            string headerArquivo = codigo + "0000" + "0" + Brancos(9) + tipoCedente + Formato.Numero(documentoCedente, 14)
                + convenio + contaCedente + Formato.Texto(cedente.Nome, 30) + Formato.Texto(banco.Nome, 30) + Brancos(10)
                + "1" + Formato.Data(agora, "ddMMyyyy") + Formato.Data(agora, "HHmmss") + Formato.Numero(_numeroArquivoRemessa, 6)
                + (brasil ? "083" : "081") + "00000" + Brancos(20) + Brancos(20) + Brancos(29);
            Confere(headerArquivo, 240);
            linhas.Add(headerArquivo);

            string headerLote = codigo + "0001" + "1" + "R" + "01" + "  " + (brasil ? "042" : "040") + " "
                + tipoCedente + Formato.Numero(documentoCedente, 15) + convenio + contaCedente + Formato.Texto(cedente.Nome, 30)
                + Brancos(40) + Brancos(40) + Formato.Numero(_numeroArquivoRemessa, 8) + Formato.Data(agora, "ddMMyyyy")
                + "00000000" + Brancos(33);
            Confere(headerLote, 240);
            linhas.Add(headerLote);

            int registro = 0;
            decimal total = 0;
            foreach (Boleto b in boletos)
            {
                total += b.ValorTitulo;
                string nossoNumero = brasil
                    ? Formato.Texto(b.NossoNumero + b.NossoNumeroDV, 20)
                    : Formato.Numero(b.NossoNumero + b.NossoNumeroDV, 10) + "01" + Formato.Numero(b.VariacaoCarteira, 2) + "4" + Brancos(5);
                string carteira = brasil ? (Formato.Digitos(b.Carteira) == "17" ? "7" : "1") : "1";

                string codigoJuros = "3", dataJuros = "00000000";
                decimal juros = 0;
                if (b.ValorJurosDia > 0) { codigoJuros = "1"; juros = b.ValorJurosDia; }
                else if (b.PercentualJurosDia > 0) { codigoJuros = "2"; juros = b.PercentualJurosDia * 30; }
                if (codigoJuros != "3") dataJuros = Formato.Data(b.DataJuros, "ddMMyyyy");
                bool desconto = b.ValorDesconto > 0;

                string segmentoP = codigo + "0001" + "3" + Formato.Numero(++registro, 5) + "P" + " " + "01" + contaCedente
                    + nossoNumero + carteira + (brasil ? "1" : "0") + "1" + "2" + "2"
                    + Formato.Texto(b.NumeroDocumento, 15) + Formato.Data(b.DataVencimento, "ddMMyyyy") + Formato.Valor(b.ValorTitulo, 15)
                    + "00000" + " " + "02" + (b.Aceite == "A" ? "A" : "N") + Formato.Data(b.DataEmissao, "ddMMyyyy")
                    + codigoJuros + dataJuros + Formato.Valor(juros, 15)
                    + (desconto ? "1" + Formato.Data(b.DataDesconto, "ddMMyyyy") : "0" + "00000000") + Formato.Valor(desconto ? b.ValorDesconto : 0, 15)
                    + Formato.Valor(0, 15) + Formato.Valor(0, 15) + Formato.Texto(b.NumeroControleParticipante, 25)
                    + "3" + "00" + "0" + "000" + "09" + "0000000000" + " ";
                Confere(segmentoP, 240);
                linhas.Add(segmentoP);

                string documento = Formato.Digitos(b.Sacado.CPFCNPJ);
                Endereco endereco = b.Sacado.Endereco ?? new Endereco();
                string avalista = "0" + Formato.Numero("", 15) + Brancos(40);
                if (b.Avalista != null)
                    avalista = (EhCnpj(b.Avalista.CPFCNPJ) ? "2" : "1") + Formato.Numero(b.Avalista.CPFCNPJ, 15) + Formato.Texto(b.Avalista.Nome, 40);
                string segmentoQ = codigo + "0001" + "3" + Formato.Numero(++registro, 5) + "Q" + " " + "01"
                    + (EhCnpj(documento) ? "2" : "1") + Formato.Numero(documento, 15) + Formato.Texto(b.Sacado.Nome, 40)
                    + Formato.Texto(endereco.Logradouro, 40) + Formato.Texto(endereco.Bairro, 15) + Formato.Numero(endereco.CEP, 8)
                    + Formato.Texto(endereco.Cidade, 15) + Formato.Texto(endereco.UF, 2) + avalista + "000" + Brancos(20) + Brancos(8);
                Confere(segmentoQ, 240);
                linhas.Add(segmentoQ);

                string multa = "0" + "00000000" + Formato.Valor(0, 15);
                if (b.PercentualMulta > 0) multa = "2" + Formato.Data(b.DataMulta, "ddMMyyyy") + Formato.Valor(b.PercentualMulta, 15);
                else if (b.ValorMulta > 0) multa = "1" + Formato.Data(b.DataMulta, "ddMMyyyy") + Formato.Valor(b.ValorMulta, 15);
                string segmentoR = codigo + "0001" + "3" + Formato.Numero(++registro, 5) + "R" + " " + "01"
                    + "0" + "00000000" + Formato.Valor(0, 15) + "0" + "00000000" + Formato.Valor(0, 15) + multa
                    + Brancos(10) + Formato.Texto(b.MensagemArquivoRemessa, 40) + Brancos(40) + Brancos(20)
                    + "00000000" + "000" + "00000" + " " + "000000000000" + " " + " " + "0" + Brancos(9);
                Confere(segmentoR, 240);
                linhas.Add(segmentoR);
            }

            string trailerLote = codigo + "0001" + "5" + Brancos(9) + Formato.Numero(registro + 2, 6)
                + Formato.Numero(boletos.Count, 6) + Formato.Valor(total, 17)
                + "000000" + Formato.Valor(0, 17) + "000000" + Formato.Valor(0, 17) + "000000" + Formato.Valor(0, 17)
                + Brancos(8) + Brancos(117);
            Confere(trailerLote, 240);
            linhas.Add(trailerLote);

            string trailerArquivo = codigo + "9999" + "9" + Brancos(9) + "000001" + Formato.Numero(registro + 4, 6)
                + "000000" + Brancos(205);
            Confere(trailerArquivo, 240);
            linhas.Add(trailerArquivo);
            return linhas;
        }
    }
}
