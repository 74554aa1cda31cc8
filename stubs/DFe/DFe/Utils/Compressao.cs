// Stand-in for the outside electronic-fiscal-documents library (DFe.Utils.Compressao), written from
// the program's callers: opens the gzip-compressed documents of the distribution service.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.IO;
using System.IO.Compression;
using System.Text;

namespace DFe.Utils
{
    public static class Compressao
    {
        public static string Unzip(byte[] conteudo)
        {
            if (conteudo == null) return null;
            using (var entrada = new MemoryStream(conteudo))
            using (var gzip = new GZipStream(entrada, CompressionMode.Decompress))
            using (var leitor = new StreamReader(gzip, Encoding.UTF8))
                return leitor.ReadToEnd();
        }

        internal static byte[] Zip(string texto)
        {
            using (var saida = new MemoryStream())
            {
                using (var gzip = new GZipStream(saida, CompressionMode.Compress))
                {
                    var bytes = Encoding.UTF8.GetBytes(texto);
                    gzip.Write(bytes, 0, bytes.Length);
                }
                return saida.ToArray();
            }
        }
    }
}
