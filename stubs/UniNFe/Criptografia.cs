// Stand-in for the fiscal-service program's NFe.Components.Criptografia, written from the
// program's callers (054 Assinatura, GerarXMLConsultaCte): the certificate password and PIN that
// the service's company settings (CertificadoSenha, CertificadoPIN) keep encrypted. The stand-in
// reads them as base-64 TripleDES (ECB, PKCS7) of the UTF-8 text under the MD5 hash of the key
// named by the setting UNINFE_CHAVE_SENHA (an appSettings key of the program's .config, or an
// environment variable). An empty text stays empty; with no key set, decrypting fails with a
// clear error.
using System;
using System.Configuration;
using System.Security.Cryptography;
using System.Text;

namespace NFe.Components
{
    public static class Criptografia
    {
        private const string Configuracao = "UNINFE_CHAVE_SENHA";

        /// <summary>The clear text of <paramref name="senhaCripto"/>.</summary>
        public static string descriptografaSenha(string senhaCripto)
        {
            if (string.IsNullOrEmpty(senhaCripto)) return "";
            using (var md5 = MD5.Create())
            using (var des = TripleDES.Create())
            {
                des.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(Chave()));
                des.Mode = CipherMode.ECB;
                des.Padding = PaddingMode.PKCS7;
                var cifrado = Convert.FromBase64String(senhaCripto);
                using (var decifrador = des.CreateDecryptor())
                {
                    return Encoding.UTF8.GetString(decifrador.TransformFinalBlock(cifrado, 0, cifrado.Length));
                }
            }
        }

        private static string Chave()
        {
            string chave = null;
            try
            {
                chave = ConfigurationManager.AppSettings[Configuracao];
            }
            catch (ConfigurationErrorsException)
            {
            }
            if (string.IsNullOrEmpty(chave)) chave = Environment.GetEnvironmentVariable(Configuracao);
            if (string.IsNullOrEmpty(chave))
                throw new InvalidOperationException("A chave das senhas do certificado não está configurada: informe " + Configuracao +
                                                    " (appSettings do programa ou variável de ambiente).");
            return chave;
        }
    }
}
