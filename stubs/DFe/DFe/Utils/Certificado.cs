// Stand-in for the outside electronic-fiscal-documents library (DFe.Utils: ConfiguracaoCertificado,
// TipoCertificado), written from the program's callers: where the digital certificate that signs
// the documents and opens the web-service connection is found. The certificate is looked up in the
// current user's "My" store by serial number; none found is an error.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Security.Cryptography.X509Certificates;

namespace DFe.Utils
{
    public enum TipoCertificado
    {
        /// <summary>A1 certificate installed in the certificate store.</summary>
        A1Repositorio,

        /// <summary>A3 certificate (token or card), reached through the certificate store.</summary>
        A3,

        /// <summary>A1 certificate read from a PFX file.</summary>
        ArquivoPFX
    }

    public class ConfiguracaoCertificado
    {
        public TipoCertificado TipoCertificado { get; set; }

        /// <summary>Serial number of the certificate in the store.</summary>
        public string Serial { get; set; }

        /// <summary>Password of the PFX file, or PIN of an A3 certificate.</summary>
        public string Senha { get; set; }

        /// <summary>Keeps the certificate loaded under <see cref="CacheId"/> between calls.</summary>
        public bool ManterDadosEmCache { get; set; }

        public string CacheId { get; set; }
    }

    /// <summary>Loads the certificate that a configuration names.</summary>
    internal static class CertificadoDigital
    {
        private static readonly Dictionary<string, X509Certificate2> Cache = new Dictionary<string, X509Certificate2>();

        public static X509Certificate2 ObterCertificado(ConfiguracaoCertificado configuracao)
        {
            if (configuracao == null) throw new InvalidOperationException("Nenhuma configuração de certificado digital foi informada.");
            var chave = configuracao.CacheId ?? configuracao.Serial;
            if (configuracao.ManterDadosEmCache && !string.IsNullOrEmpty(chave))
            {
                lock (Cache)
                {
                    if (Cache.TryGetValue(chave, out var guardado)) return guardado;
                }
            }

            X509Certificate2 certificado;
            switch (configuracao.TipoCertificado)
            {
                case TipoCertificado.ArquivoPFX:
                    throw new InvalidOperationException("O arquivo do certificado digital (PFX) não foi informado.");
                default:
                    certificado = ObterDoRepositorio(configuracao.Serial);
                    break;
            }

            if (configuracao.ManterDadosEmCache && !string.IsNullOrEmpty(chave))
            {
                lock (Cache)
                {
                    Cache[chave] = certificado;
                }
            }
            return certificado;
        }

        private static X509Certificate2 ObterDoRepositorio(string serial)
        {
            if (string.IsNullOrWhiteSpace(serial)) throw new InvalidOperationException("O número de série do certificado digital não foi informado.");
            var loja = new X509Store(StoreName.My, StoreLocation.CurrentUser);
            try
            {
                loja.Open(OpenFlags.ReadOnly);
                var encontrados = loja.Certificates.Find(X509FindType.FindBySerialNumber, serial.Trim(), false);
                if (encontrados.Count == 0)
                    throw new InvalidOperationException("Certificado digital com número de série " + serial + " não encontrado.");
                return encontrados[0];
            }
            finally
            {
                loja.Close();
            }
        }
    }
}
