// Stand-in for the outside electronic-fiscal-documents library (DFe.Utils.DataHora), written from
// the program's callers, who use it to name request files: date and time as digits, safe in a file
// name.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Globalization;

namespace DFe.Utils
{
    public static class DataHora
    {
        /// <summary>"yyyyMMddTHHmmss".</summary>
        public static string ParaDataHoraString(DateTime data) => data.ToString("yyyyMMdd'T'HHmmss", CultureInfo.InvariantCulture);
    }
}
