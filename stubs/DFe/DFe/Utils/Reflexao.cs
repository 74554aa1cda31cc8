// Stand-in for the outside electronic-fiscal-documents library (DFe.Utils.Reflexao), written from
// the program's callers: copies the public properties of one configuration object onto another.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Reflection;

namespace DFe.Utils
{
    public static class Reflexao
    {
        public static void CopiarPropriedades<T>(T origem, T destino)
        {
            if (origem == null || destino == null || ReferenceEquals(origem, destino)) return;
            foreach (var propriedade in origem.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (!propriedade.CanRead || !propriedade.CanWrite || propriedade.GetIndexParameters().Length > 0) continue;
                propriedade.SetValue(destino, propriedade.GetValue(origem));
            }
        }
    }
}
