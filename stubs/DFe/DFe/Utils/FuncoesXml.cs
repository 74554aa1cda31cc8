// Stand-in for the outside electronic-fiscal-documents library (DFe.Utils.FuncoesXml), written
// from the program's callers: reads layout classes from XML text with XmlSerializer and takes one
// element out of an XML file; the stand-in's services also write the classes as XML text with it.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Xml;
using System.Xml.Serialization;

namespace DFe.Utils
{
    public static class FuncoesXml
    {
        private static readonly Dictionary<string, XmlSerializer> Serializadores = new Dictionary<string, XmlSerializer>();

        internal static XmlSerializer Serializador(Type tipo)
        {
            lock (Serializadores)
            {
                if (!Serializadores.TryGetValue(tipo.FullName, out var serializador))
                {
                    serializador = new XmlSerializer(tipo);
                    Serializadores[tipo.FullName] = serializador;
                }
                return serializador;
            }
        }

        /// <summary>Serializes the object to XML text without declaration, indentation or the
        /// xsi/xsd namespace declarations, as the documents are signed and sent.</summary>
        internal static string ClasseParaXmlString<T>(T objeto)
        {
            if (objeto == null) throw new ArgumentNullException(nameof(objeto));
            var raiz = (XmlRootAttribute)Attribute.GetCustomAttribute(objeto.GetType(), typeof(XmlRootAttribute));
            var namespaces = new XmlSerializerNamespaces();
            namespaces.Add(string.Empty, raiz?.Namespace ?? string.Empty);
            var configuracao = new XmlWriterSettings { OmitXmlDeclaration = true, Indent = false, Encoding = new UTF8Encoding(false) };
            using (var texto = new StringWriter())
            {
                using (var escritor = XmlWriter.Create(texto, configuracao))
                {
                    Serializador(objeto.GetType()).Serialize(escritor, objeto, namespaces);
                }
                return texto.ToString();
            }
        }

        /// <summary>Reads the object from XML text.</summary>
        public static T XmlStringParaClasse<T>(string input) where T : class
        {
            if (string.IsNullOrWhiteSpace(input)) throw new ArgumentException("O XML informado está vazio.", nameof(input));
            using (var leitor = new StringReader(input))
            {
                return (T)Serializador(typeof(T)).Deserialize(leitor);
            }
        }

        /// <summary>Returns the outer XML of the first element named <paramref name="nomeDoNode"/>
        /// in the file, or null when there is none.</summary>
        public static string ObterNodeDeArquivoXml(string nomeDoNode, string arquivoXml)
        {
            var documento = new XmlDocument { PreserveWhitespace = true, XmlResolver = null };
            documento.Load(arquivoXml);
            return ObterNode(nomeDoNode, documento);
        }

        private static string ObterNode(string nomeDoNode, XmlDocument documento)
        {
            var lista = documento.GetElementsByTagName(nomeDoNode);
            return lista.Count == 0 ? null : lista[0].OuterXml;
        }
    }
}
