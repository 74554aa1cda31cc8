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
            return Util.Digitos(documento).Length > 11;
        }

        private List<string> Cnab400Bradesco(BancoBase banco, Boletos boletos)
        {
            Cedente cedente = banco.Cedente;
            ContaBancaria conta = cedente.ContaBancaria;
            var linhas = new List<string>();
            int sequencia = 1;

            string header = "01REMESSA01" + Util.Texto("COBRANCA", 15) + Util.Numero(cedente.Codigo, 20)
                + Util.Texto(cedente.Nome, 30) + "237" + Util.Texto("BRADESCO", 15) + Util.Data(DateTime.Today, "ddMMyy")
                + Brancos(8) + "MX" + Util.Numero(_numeroArquivoRemessa, 7) + Brancos(277) + Util.Numero(sequencia, 6);
            Confere(header, 400);
            linhas.Add(header);

            foreach (Boleto b in boletos)
            {
                sequencia++;
                decimal jurosDia = b.ValorJurosDia > 0 ? b.ValorJurosDia : decimal.Round(b.ValorTitulo * b.PercentualJurosDia / 100m, 2);
                bool desconto = b.ValorDesconto > 0;
                string documento = Util.Digitos(b.Sacado.CPFCNPJ);
                string avalista = Brancos(60);
                if (b.Avalista != null)
                    avalista = Util.Numero(b.Avalista.CPFCNPJ, 15) + "  " + Util.Texto(b.Avalista.Nome, 43);
                Endereco endereco = b.Sacado.Endereco ?? new Endereco();
                string digitoConta = string.IsNullOrEmpty(conta.DigitoConta) ? "0" : conta.DigitoConta;

                string detalhe = "1" + "00000" + "0" + "00000" + "0000000" + "0"
                    + "0" + Util.Numero(b.Carteira, 3) + Util.Numero(conta.Agencia, 5) + Util.Numero(conta.Conta, 7) + Util.Texto(digitoConta, 1)
                    + Util.Texto(b.NumeroControleParticipante, 25) + "000"
                    + (b.PercentualMulta > 0 ? "2" : "0") + Util.Valor(b.PercentualMulta, 4)
                    + b.NossoNumero + b.NossoNumeroDV + Util.Valor(0, 10)
                    + (conta.TipoImpressaoBoleto == TipoImpressaoBoleto.Banco ? "1" : "2") + "N" + Brancos(10) + " " + "2" + "  "
                    + "01" + Util.Texto(b.NumeroDocumento, 10) + Util.Data(b.DataVencimento, "ddMMyy") + Util.Valor(b.ValorTitulo, 13)
                    + "000" + "00000" + "01" + "N" + Util.Data(b.DataEmissao, "ddMMyy")
                    + Util.Numero(b.CodigoInstrucao1, 2) + Util.Numero(b.CodigoInstrucao2, 2)
                    + Util.Valor(jurosDia, 13)
                    + (desconto ? Util.Data(b.DataDesconto, "ddMMyy") : "000000") + Util.Valor(desconto ? b.ValorDesconto : 0, 13)
                    + Util.Valor(0, 13) + Util.Valor(0, 13)
                    + (EhCnpj(documento) ? "02" : "01") + Util.Numero(documento, 14)
                    + Util.Texto(b.Sacado.Nome, 40) + Util.Texto(endereco.Logradouro, 40) + Brancos(12)
                    + Util.Numero(endereco.CEP, 8) + avalista + Util.Numero(sequencia, 6);
                Confere(detalhe, 400);
                linhas.Add(detalhe);
            }

            sequencia++;
            string trailer = "9" + Brancos(393) + Util.Numero(sequencia, 6);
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
            string documentoCedente = Util.Digitos(cedente.CPFCNPJ);
            string tipoCedente = EhCnpj(documentoCedente) ? "2" : "1";
            string contaCedente = Util.Numero(conta.Agencia, 5) + Util.Texto(conta.DigitoAgencia, 1)
                + Util.Numero(conta.Conta, 12) + Util.Texto(conta.DigitoConta, 1) + " ";
            DateTime agora = DateTime.Now;
            var linhas = new List<string>();

            string headerArquivo = codigo + "0000" + "0" + Brancos(9) + tipoCedente + Util.Numero(documentoCedente, 14)
                + convenio + contaCedente + Util.Texto(cedente.Nome, 30) + Util.Texto(banco.Nome, 30) + Brancos(10)
                + "1" + Util.Data(agora, "ddMMyyyy") + Util.Data(agora, "HHmmss") + Util.Numero(_numeroArquivoRemessa, 6)
                + (brasil ? "083" : "081") + "00000" + Brancos(20) + Brancos(20) + Brancos(29);
            Confere(headerArquivo, 240);
            linhas.Add(headerArquivo);

            string headerLote = codigo + "0001" + "1" + "R" + "01" + "  " + (brasil ? "042" : "040") + " "
                + tipoCedente + Util.Numero(documentoCedente, 15) + convenio + contaCedente + Util.Texto(cedente.Nome, 30)
                + Brancos(40) + Brancos(40) + Util.Numero(_numeroArquivoRemessa, 8) + Util.Data(agora, "ddMMyyyy")
                + "00000000" + Brancos(33);
            Confere(headerLote, 240);
            linhas.Add(headerLote);

            int registro = 0;
            decimal total = 0;
            foreach (Boleto b in boletos)
            {
                total += b.ValorTitulo;
                string nossoNumero = brasil
                    ? Util.Texto(b.NossoNumero + b.NossoNumeroDV, 20)
                    : Util.Numero(b.NossoNumero + b.NossoNumeroDV, 10) + "01" + Util.Numero(b.VariacaoCarteira, 2) + "4" + Brancos(5);
                string carteira = brasil ? (Util.Digitos(b.Carteira) == "17" ? "7" : "1") : "1";

                string codigoJuros = "3", dataJuros = "00000000";
                decimal juros = 0;
                if (b.ValorJurosDia > 0) { codigoJuros = "1"; juros = b.ValorJurosDia; }
                else if (b.PercentualJurosDia > 0) { codigoJuros = "2"; juros = b.PercentualJurosDia * 30; }
                if (codigoJuros != "3") dataJuros = Util.Data(b.DataJuros, "ddMMyyyy");
                bool desconto = b.ValorDesconto > 0;

                string segmentoP = codigo + "0001" + "3" + Util.Numero(++registro, 5) + "P" + " " + "01" + contaCedente
                    + nossoNumero + carteira + (brasil ? "1" : "0") + "1" + "2" + "2"
                    + Util.Texto(b.NumeroDocumento, 15) + Util.Data(b.DataVencimento, "ddMMyyyy") + Util.Valor(b.ValorTitulo, 15)
                    + "00000" + " " + "02" + (b.Aceite == "A" ? "A" : "N") + Util.Data(b.DataEmissao, "ddMMyyyy")
                    + codigoJuros + dataJuros + Util.Valor(juros, 15)
                    + (desconto ? "1" + Util.Data(b.DataDesconto, "ddMMyyyy") : "0" + "00000000") + Util.Valor(desconto ? b.ValorDesconto : 0, 15)
                    + Util.Valor(0, 15) + Util.Valor(0, 15) + Util.Texto(b.NumeroControleParticipante, 25)
                    + "3" + "00" + "0" + "000" + "09" + "0000000000" + " ";
                Confere(segmentoP, 240);
                linhas.Add(segmentoP);

                string documento = Util.Digitos(b.Sacado.CPFCNPJ);
                Endereco endereco = b.Sacado.Endereco ?? new Endereco();
                string avalista = "0" + Util.Numero("", 15) + Brancos(40);
                if (b.Avalista != null)
                    avalista = (EhCnpj(b.Avalista.CPFCNPJ) ? "2" : "1") + Util.Numero(b.Avalista.CPFCNPJ, 15) + Util.Texto(b.Avalista.Nome, 40);
                string segmentoQ = codigo + "0001" + "3" + Util.Numero(++registro, 5) + "Q" + " " + "01"
                    + (EhCnpj(documento) ? "2" : "1") + Util.Numero(documento, 15) + Util.Texto(b.Sacado.Nome, 40)
                    + Util.Texto(endereco.Logradouro, 40) + Util.Texto(endereco.Bairro, 15) + Util.Numero(endereco.CEP, 8)
                    + Util.Texto(endereco.Cidade, 15) + Util.Texto(endereco.UF, 2) + avalista + "000" + Brancos(20) + Brancos(8);
                Confere(segmentoQ, 240);
                linhas.Add(segmentoQ);

                string multa = "0" + "00000000" + Util.Valor(0, 15);
                if (b.PercentualMulta > 0) multa = "2" + Util.Data(b.DataMulta, "ddMMyyyy") + Util.Valor(b.PercentualMulta, 15);
                else if (b.ValorMulta > 0) multa = "1" + Util.Data(b.DataMulta, "ddMMyyyy") + Util.Valor(b.ValorMulta, 15);
                string segmentoR = codigo + "0001" + "3" + Util.Numero(++registro, 5) + "R" + " " + "01"
                    + "0" + "00000000" + Util.Valor(0, 15) + "0" + "00000000" + Util.Valor(0, 15) + multa
                    + Brancos(10) + Util.Texto(b.MensagemArquivoRemessa, 40) + Brancos(40) + Brancos(20)
                    + "00000000" + "000" + "00000" + " " + "000000000000" + " " + " " + "0" + Brancos(9);
                Confere(segmentoR, 240);
                linhas.Add(segmentoR);
            }

            string trailerLote = codigo + "0001" + "5" + Brancos(9) + Util.Numero(registro + 2, 6)
                + Util.Numero(boletos.Count, 6) + Util.Valor(total, 17)
                + "000000" + Util.Valor(0, 17) + "000000" + Util.Valor(0, 17) + "000000" + Util.Valor(0, 17)
                + Brancos(8) + Brancos(117);
            Confere(trailerLote, 240);
            linhas.Add(trailerLote);

            string trailerArquivo = codigo + "9999" + "9" + Brancos(9) + "000001" + Util.Numero(registro + 4, 6)
                + "000000" + Brancos(205);
            Confere(trailerArquivo, 240);
            linhas.Add(trailerArquivo);
            return linhas;
        }
    }
}
