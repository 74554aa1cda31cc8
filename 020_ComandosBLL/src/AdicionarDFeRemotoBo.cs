/*
 * Business layer entry for storing a received document: each call creates a new
 * AdicionarDFeRemotoDao, passes all six strings through unchanged, and turns the DAO's boolean
 * into either true or an AdicionarDFeExceptions.
 */
using System;
using Comandos.DAL;

namespace Comandos.BLL
{
    public class AdicionarDFeRemotoBo
    {
        private AdicionarDFeRemotoDao _novoDFe;

        public AdicionarDFeRemotoBo()
        {
        }

        public bool AdicionarDFe(string CNPJ_CLIENTE, string CNPJ_CONTADOR, string DATA_MOVIMENTO, string MODELO_DOCUMENTO,
                                 string TIPO_DOCUMENTO, string XMLSTRING)
        {
            try
            {
                _novoDFe = new AdicionarDFeRemotoDao();

                bool bReturn = _novoDFe.AdicionarDFe(CNPJ_CLIENTE,CNPJ_CONTADOR, DATA_MOVIMENTO, MODELO_DOCUMENTO, TIPO_DOCUMENTO, XMLSTRING);

                // A false result from the DAO is thrown here, so callers only ever receive true or
                // an exception.
                if (!bReturn)
                {
                    throw (new AdicionarDFeExceptions());
                }


                return bReturn;
            }
            catch (Exception ex)
            {
                // Anything caught, including the exception thrown above, is replaced by a new one
                // with no message or inner exception.
                var excep = ex;
                throw (new AdicionarDFeExceptions());
            }
            finally
            {
                _novoDFe = null;
                GC.Collect();
            }
        }
    }
}
