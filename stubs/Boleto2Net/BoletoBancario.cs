// Stand-in for the outside bank-slip library Boleto2Net, written from the program's callers: the
// printable slip. MontaHtml lays out one slip as HTML (payer's receipt and compensation slip, with
// the optional delivery receipt and statement) and draws its barcode as Interleaved 2 of 5 bars.
using System;
using System.Globalization;
using System.Net;
using System.Text;

namespace Boleto2Net
{
    public class BoletoBancario : IDisposable
    {
        // Interleaved 2 of 5: the narrow (n) and wide (w) elements of each digit.
        private static readonly string[] Padroes = { "nnwwn", "wnnnw", "nwnnw", "wwnnn", "nnwnw", "wnwnn", "nwwnn", "nnnww", "wnnwn", "nwnwn" };
        private static readonly CultureInfo PtBr = new CultureInfo("pt-BR");

        public Boleto Boleto { get; set; }
        public bool OcultarInstrucoes { get; set; }
        public bool MostrarComprovanteEntrega { get; set; }
        public bool MostrarEnderecoCedente { get; set; }
        public bool ExibirDemonstrativo { get; set; }

        /// <summary>The slip as an HTML fragment (styles included), computed from the slip's data;
        /// the slip is checked and its barcode computed first.</summary>
        public string MontaHtml()
        {
            if (Boleto == null) throw new Exception("Boleto não informado.");
            Boleto.ValidarDados();
            BancoBase banco = (BancoBase)Boleto.Banco;
            Cedente cedente = Boleto.Cedente;
            string cabecalho = "<tr><td class='bb'>" + H(banco.Nome) + "</td><td class='bc'>" + banco.Codigo + "-" + banco.Digito
                + "</td><td class='bl' colspan='4'>" + H(Boleto.CodigoBarra.LinhaDigitavel) + "</td></tr>";
            string beneficiario = H(cedente.Nome) + " - " + H(cedente.CPFCNPJ);
            if (MostrarEnderecoCedente && cedente.Endereco != null)
                beneficiario += "<br/>" + H(EnderecoCompleto(cedente.Endereco));
            string pagador = H(Boleto.Sacado.Nome) + " - " + H(Boleto.Sacado.CPFCNPJ);
            if (Boleto.Sacado.Endereco != null)
                pagador += "<br/>" + H(EnderecoCompleto(Boleto.Sacado.Endereco));
            string vencimento = Boleto.DataVencimento.ToString("dd/MM/yyyy", PtBr);
            string valor = Boleto.ValorTitulo.ToString("N2", PtBr);

            var html = new StringBuilder();
            html.Append("<style>.boleto{width:680px;border-collapse:collapse;font:10px Arial;margin-bottom:12px}")
                .Append(".boleto td{border:1px solid #000;padding:2px;vertical-align:top}.boleto .t{display:block;font-size:8px}")
                .Append(".bb{font:bold 14px Arial}.bc{font:bold 16px Arial;text-align:center}.bl{font:bold 13px Arial;text-align:right;white-space:nowrap}")
                .Append(".corte{width:680px;border-top:1px dashed #000;margin:6px 0;font-size:8px;text-align:right}</style>");

            if (MostrarComprovanteEntrega)
            {
                html.Append("<table class='boleto'>").Append(cabecalho)
                    .Append("<tr><td colspan='4'>").Append(Campo("Beneficiário", beneficiario)).Append("</td>")
                    .Append("<td>").Append(Campo("Vencimento", vencimento)).Append("</td><td>").Append(Campo("Valor do Documento", valor)).Append("</td></tr>")
                    .Append("<tr><td colspan='4'>").Append(Campo("Pagador", pagador)).Append("</td>")
                    .Append("<td>").Append(Campo("Nosso Número", H(Boleto.NossoNumeroFormatado))).Append("</td><td>").Append(Campo("Nº do Documento", H(Boleto.NumeroDocumento))).Append("</td></tr>")
                    .Append("<tr><td colspan='3'>").Append(Campo("Recebi(emos) o boleto com as características acima", "&nbsp;")).Append("</td>")
                    .Append("<td>").Append(Campo("Data", "&nbsp;")).Append("</td><td colspan='2'>").Append(Campo("Assinatura", "&nbsp;")).Append("</td></tr>")
                    .Append("</table><div class='corte'>Comprovante de Entrega</div>");
            }

            html.Append("<table class='boleto'>").Append(cabecalho)
                .Append("<tr><td colspan='3'>").Append(Campo("Beneficiário", beneficiario)).Append("</td>")
                .Append("<td>").Append(Campo("Agência / Código do Beneficiário", H(banco.CodigoBeneficiario))).Append("</td>")
                .Append("<td>").Append(Campo("Vencimento", vencimento)).Append("</td><td>").Append(Campo("Valor do Documento", valor)).Append("</td></tr>")
                .Append("<tr><td colspan='4'>").Append(Campo("Pagador", pagador)).Append("</td>")
                .Append("<td>").Append(Campo("Nosso Número", H(Boleto.NossoNumeroFormatado))).Append("</td><td>").Append(Campo("Nº do Documento", H(Boleto.NumeroDocumento))).Append("</td></tr>");
            if (ExibirDemonstrativo && Boleto.Demonstrativos.Count > 0)
            {
                var demonstrativo = new StringBuilder();
                foreach (GrupoDemonstrativo grupo in Boleto.Demonstrativos)
                {
                    demonstrativo.Append("<b>").Append(H(grupo.Descricao)).Append("</b><br/>");
                    foreach (ItemDemonstrativo item in grupo.Itens)
                        demonstrativo.Append(H(item.Descricao)).Append(" - ").Append(H(item.Referencia)).Append(" - R$ ")
                            .Append(item.Valor.ToString("N2", PtBr)).Append("<br/>");
                }
                html.Append("<tr><td colspan='6'>").Append(Campo("Demonstrativo", demonstrativo.ToString())).Append("</td></tr>");
            }
            html.Append("</table><div class='corte'>Recibo do Pagador - Autenticação Mecânica</div>");

            string instrucoes = OcultarInstrucoes ? "&nbsp;" : H(Boleto.MensagemInstrucoesCaixa).Replace("\r\n", "<br/>").Replace("\n", "<br/>");
            html.Append("<table class='boleto'>").Append(cabecalho)
                .Append("<tr><td colspan='5'>").Append(Campo("Local de Pagamento", "Pagável em qualquer banco até o vencimento.")).Append("</td>")
                .Append("<td>").Append(Campo("Vencimento", vencimento)).Append("</td></tr>")
                .Append("<tr><td colspan='5'>").Append(Campo("Beneficiário", beneficiario)).Append("</td>")
                .Append("<td>").Append(Campo("Agência / Código do Beneficiário", H(banco.CodigoBeneficiario))).Append("</td></tr>")
                .Append("<tr><td>").Append(Campo("Data do Documento", Boleto.DataEmissao.ToString("dd/MM/yyyy", PtBr))).Append("</td>")
                .Append("<td>").Append(Campo("Nº do Documento", H(Boleto.NumeroDocumento))).Append("</td>")
                .Append("<td>").Append(Campo("Espécie Doc.", Boleto.EspecieDocumento.ToString())).Append("</td>")
                .Append("<td>").Append(Campo("Aceite", H(Boleto.Aceite))).Append("</td>")
                .Append("<td>").Append(Campo("Data do Processamento", Boleto.DataProcessamento.ToString("dd/MM/yyyy", PtBr))).Append("</td>")
                .Append("<td>").Append(Campo("Nosso Número", H(Boleto.NossoNumeroFormatado))).Append("</td></tr>")
                .Append("<tr><td colspan='2'>").Append(Campo("Carteira", H(Boleto.Carteira))).Append("</td>")
                .Append("<td colspan='3'>").Append(Campo("Espécie", "R$")).Append("</td>")
                .Append("<td>").Append(Campo("(=) Valor do Documento", valor)).Append("</td></tr>")
                .Append("<tr><td colspan='5' rowspan='2'>").Append(Campo("Instruções (texto de responsabilidade do beneficiário)", instrucoes)).Append("</td>")
                .Append("<td>").Append(Campo("(-) Desconto / Abatimento", "&nbsp;")).Append("</td></tr>")
                .Append("<tr><td>").Append(Campo("(+) Mora / Multa", "&nbsp;")).Append("</td></tr>")
                .Append("<tr><td colspan='5'>").Append(Campo("Pagador", pagador)).Append("</td>")
                .Append("<td>").Append(Campo("(=) Valor Cobrado", "&nbsp;")).Append("</td></tr>");
            if (Boleto.Avalista != null)
                html.Append("<tr><td colspan='6'>").Append(Campo("Sacador / Avalista", H(Boleto.Avalista.Nome) + " - " + H(Boleto.Avalista.CPFCNPJ))).Append("</td></tr>");
            html.Append("</table>")
                .Append(Barras(Boleto.CodigoBarra.CodigoDeBarras))
                .Append("<div class='corte'>Ficha de Compensação - Autenticação Mecânica</div>");
            return html.ToString();
        }

        public void Dispose()
        {
        }

        private static string Campo(string titulo, string conteudo)
        {
            return "<span class='t'>" + H(titulo) + "</span>" + conteudo;
        }

        private static string H(string texto)
        {
            return WebUtility.HtmlEncode(texto ?? "");
        }

        private static string EnderecoCompleto(Endereco endereco)
        {
            string cep = Formato.Digitos(endereco.CEP);
            if (cep.Length == 8) cep = cep.Substring(0, 5) + "-" + cep.Substring(5);
            return endereco.Logradouro + " - " + endereco.Bairro + " - " + endereco.Cidade + "/" + endereco.UF + " - CEP " + cep;
        }

        /// <summary>The barcode's digits as Interleaved 2 of 5 bars: start, digit pairs (the first
        /// digit in bars, the second in the spaces between), stop.</summary>
        private static string Barras(string codigo)
        {
            var elementos = new StringBuilder("nnnn");
            for (int i = 0; i + 1 < codigo.Length; i += 2)
            {
                string barras = Padroes[codigo[i] - '0'], espacos = Padroes[codigo[i + 1] - '0'];
                for (int j = 0; j < 5; j++) elementos.Append(barras[j]).Append(espacos[j]);
            }
            elementos.Append("wnn");
            var html = new StringBuilder("<div style='height:50px;white-space:nowrap;font-size:0;margin:6px 0'>");
            for (int i = 0; i < elementos.Length; i++)
            {
                html.Append("<span style='display:inline-block;height:50px;width:").Append(elementos[i] == 'w' ? 3 : 1)
                    .Append("px;background:").Append(i % 2 == 0 ? "#000" : "#fff").Append("'></span>");
            }
            return html.Append("</div>").ToString();
        }
    }
}
