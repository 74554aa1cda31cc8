/*
 * Saves the idteamviewer and senha values for a CNPJ through AlterarTeamviewerCNPJDao, returning
 * true on success and throwing AlterarTeamviewerCNPJExceptions otherwise.
 */
using System;
using Comandos.DAL;

namespace Comandos.BLL
{
    public class AlterarTeamviewerCNPJBo
    {
        private AlterarTeamviewerCNPJDao _AlterarTeamviewerCNPJ;

        public AlterarTeamviewerCNPJBo()
        {
        }

        public bool AlterarTeamviewerCNPJ(string CNPJ, string idteamviewer, string senha)
        {
            try
            {
                _AlterarTeamviewerCNPJ = new AlterarTeamviewerCNPJDao();

                // The password is passed to the DAO as given, with no checks or changes in this
                // layer.
                bool bReturn = _AlterarTeamviewerCNPJ.AlterarTeamviewerCNPJ(CNPJ, idteamviewer, senha);

                if (!bReturn)
                {
                    throw (new AlterarTeamviewerCNPJExceptions());
                }


                // bReturn can only be true here, because a false result was already turned into an
                // exception.
                return bReturn;
            }
            catch (Exception ex)
            {
                var excep = ex;
                throw (new AlterarTeamviewerCNPJExceptions());
            }
            finally
            {
                _AlterarTeamviewerCNPJ = null;
                GC.Collect();
            }
        }
    }
}
