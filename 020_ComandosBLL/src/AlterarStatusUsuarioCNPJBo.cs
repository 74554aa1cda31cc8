/*
 * Records whether a user of a company alias is connected under a CNPJ, with the given date-time
 * text, by delegating to AlterarStatusUsuarioCNPJDao and mapping failure to an exception.
 */
using System;
using Comandos.DAL;

namespace Comandos.BLL
{
    public class AlterarStatusUsuarioCNPJBo
    {
        private AlterarStatusUsuarioCNPJDao _AlterarStatusUserCNPJ;

        public AlterarStatusUsuarioCNPJBo()
        {
        }

        public bool AlterarStatusUserCNPJ(string CNPJ, string User,string AliasEmpresa, bool Conectado, string DataHora)
        {
            try
            {
                _AlterarStatusUserCNPJ = new AlterarStatusUsuarioCNPJDao();

                // All five arguments go to the DAO unchanged; DataHora stays a string, so its
                // format is whatever the caller supplies.
                bool bReturn = _AlterarStatusUserCNPJ.AlterarStatusUserCNPJ(CNPJ, User,AliasEmpresa,Conectado,DataHora);

                if (!bReturn)
                {
                    throw (new AlterarStatusUsuarioCNPJExceptions());
                }


                return bReturn;
            }
            catch (Exception ex)
            {
                var excep = ex;
                throw (new AlterarStatusUsuarioCNPJExceptions());
            }
            finally
            {
                _AlterarStatusUserCNPJ = null;
                GC.Collect();
            }
        }
    }
}
