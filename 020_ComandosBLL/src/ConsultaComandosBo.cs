/*
 * Fetches the pending commands for a CNPJ and user as a DataSet from ConsultaComandosDao; a null
 * result or any error becomes ConsultaComandosExceptions, while an empty DataSet is returned as
 * is.
 */
using System;
using System.Data;
using Comandos.DAL;

namespace Comandos.BLL
{
    public class ConsultaComandosBo
    {
        private ConsultaComandosDao _Comandos;
        /// <summary>
        /// Starts as an empty DataSet and is overwritten by each query result; unlike the DAO field
        /// it is not cleared in finally, so it keeps the last result.
        /// </summary>
        private DataSet ComendosPendentes;

        public ConsultaComandosBo()
        {
            ComendosPendentes = new DataSet();
        }

        public DataSet VerificarSeExistemComandos(string CNPJ, string User)
        {
            try
            {
                _Comandos = new ConsultaComandosDao();
                ComendosPendentes = _Comandos.VerificarSeExistemComandos(CNPJ,User);

                if (ComendosPendentes == null)
                {
                    throw (new ConsultaComandosExceptions());
                }

                return ComendosPendentes;
            }
            catch (Exception ex)
            {
                var excep = ex;
                throw (new ConsultaComandosExceptions());
            }
            finally
            {
                _Comandos = null;
                GC.Collect();
            }
        }
    }
}
