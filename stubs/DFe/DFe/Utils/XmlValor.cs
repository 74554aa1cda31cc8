// Stand-in for the outside electronic-fiscal-documents library: internal helpers that write and
// read the values of the public layouts (fixed decimals, dates with offset), written from the
// program's callers. Not called by the program itself.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Globalization;
using System.Runtime.CompilerServices;

[assembly: InternalsVisibleTo("NFe")]
[assembly: InternalsVisibleTo("CTe")]
[assembly: InternalsVisibleTo("MDFe")]

namespace DFe.Utils
{
    internal static class XmlValor
    {
        private static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

        /// <summary>Decimal with a fixed number of decimals, as the layouts ask (TDec_1302 ...).</summary>
        public static string Dec(decimal valor, int casas) => Math.Round(valor, casas, MidpointRounding.AwayFromZero).ToString("F" + casas, Inv);

        public static string Dec(decimal? valor, int casas) => valor.HasValue ? Dec(valor.Value, casas) : null;

        /// <summary>Decimal with up to <paramref name="casas"/> decimals and no trailing zeros
        /// (the "v" types of the layouts, such as TDec_1104v and TDec_1110v).</summary>
        public static string DecV(decimal valor, int casas) => Math.Round(valor, casas, MidpointRounding.AwayFromZero).ToString("0." + new string('#', casas), Inv);

        public static string DecV(decimal? valor, int casas) => valor.HasValue ? DecV(valor.Value, casas) : null;

        public static decimal Dec(string texto) => string.IsNullOrWhiteSpace(texto) ? 0m : decimal.Parse(texto, NumberStyles.Number, Inv);

        public static decimal? DecN(string texto) => string.IsNullOrWhiteSpace(texto) ? (decimal?)null : decimal.Parse(texto, NumberStyles.Number, Inv);

        /// <summary>Date and time with offset, "AAAA-MM-DDThh:mm:ssTZD".</summary>
        public static string DataHora(DateTimeOffset valor) => valor.ToString("yyyy-MM-ddTHH:mm:sszzz", Inv);

        public static string DataHora(DateTimeOffset? valor) => valor.HasValue ? DataHora(valor.Value) : null;

        public static string DataHora(DateTime valor) => DataHora(new DateTimeOffset(valor));

        public static DateTimeOffset DataHoraOffset(string texto) => string.IsNullOrWhiteSpace(texto) ? default(DateTimeOffset) : DateTimeOffset.Parse(texto, Inv);

        public static DateTimeOffset? DataHoraOffsetN(string texto) => string.IsNullOrWhiteSpace(texto) ? (DateTimeOffset?)null : DateTimeOffset.Parse(texto, Inv);

        public static DateTime DataHoraLocal(string texto) => string.IsNullOrWhiteSpace(texto) ? default(DateTime) : DateTimeOffset.Parse(texto, Inv).DateTime;

        /// <summary>Date, "AAAA-MM-DD".</summary>
        public static string Data(DateTime valor) => valor.ToString("yyyy-MM-dd", Inv);

        public static string Data(DateTime? valor) => valor.HasValue ? Data(valor.Value) : null;

        public static DateTime DataDe(string texto) => string.IsNullOrWhiteSpace(texto) ? default(DateTime) : DateTime.Parse(texto, Inv);

        public static DateTime? DataDeN(string texto) => string.IsNullOrWhiteSpace(texto) ? (DateTime?)null : DateTime.Parse(texto, Inv);
    }
}
