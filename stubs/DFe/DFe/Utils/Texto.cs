// Stand-in for the outside electronic-fiscal-documents library: internal text helper, written from
// the program's callers (the "remove accents" option of the services). Not called by the program.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Globalization;
using System.Text;

namespace DFe.Utils
{
    internal static class Texto
    {
        public static string RemoverAcentos(string texto)
        {
            if (string.IsNullOrEmpty(texto)) return texto;
            var sb = new StringBuilder(texto.Length);
            foreach (var c in texto.Normalize(NormalizationForm.FormD))
            {
                if (CharUnicodeInfo.GetUnicodeCategory(c) != UnicodeCategory.NonSpacingMark) sb.Append(c);
            }
            return sb.ToString().Normalize(NormalizationForm.FormC);
        }
    }
}
