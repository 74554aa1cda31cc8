// Stand-in for the outside electronic-fiscal-documents library (DFe.Utils.ChaveFiscal), written
// from the program's callers: the 44-digit access key of an NF-e, CT-e or MDF-e and its check digit
// (modulus 11), as the public layouts define it.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Text;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;

namespace DFe.Utils
{
    public static class ChaveFiscal
    {
        /// <summary>cUF + AAMM + CNPJ/CPF + mod + serie + number + tpEmis + code + check digit.</summary>
        public static DadosChaveFiscal ObterChave(Estado ufEmitente, DateTime dataEHoraEmissao, string cnpjCpf,
            ModeloDocumento modelo, int serie, long numero, int tipoEmissao, int codigoNumerico)
        {
            var documento = new string(Array.FindAll((cnpjCpf ?? "").ToCharArray(), char.IsDigit));
            var chave = new StringBuilder();
            chave.Append(((int)ufEmitente).ToString("D2"))
                .Append(dataEHoraEmissao.ToString("yyMM"))
                .Append(documento.PadLeft(14, '0'))
                .Append(((int)modelo).ToString("D2"))
                .Append(serie.ToString("D3"))
                .Append(numero.ToString("D9"))
                .Append(tipoEmissao.ToString("D1"))
                .Append(codigoNumerico.ToString("D8"));
            var digito = DigitoVerificador(chave.ToString());
            chave.Append(digito);
            return new DadosChaveFiscal(chave.ToString(), digito);
        }

        private static byte DigitoVerificador(string chave)
        {
            var soma = 0;
            var peso = 2;
            for (var i = chave.Length - 1; i >= 0; i--)
            {
                soma += (chave[i] - '0') * peso;
                peso = peso == 9 ? 2 : peso + 1;
            }
            var resto = soma % 11;
            return (byte)(resto < 2 ? 0 : 11 - resto);
        }
    }

    public class DadosChaveFiscal
    {
        public DadosChaveFiscal(string chave, byte digitoVerificador)
        {
            Chave = chave;
            DigitoVerificador = digitoVerificador;
        }

        public string Chave { get; }

        public byte DigitoVerificador { get; }
    }
}
