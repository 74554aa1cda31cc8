using System;

namespace GENERIC.BLL
{
    /// <summary>
    /// Classe de Negócio que tem por finalidade executar uma instrução de alteração através de uma Query
    /// </summary>
    public class AlterarporQueryBo
    {
        private DAL.AlterarporQueryDao _Alterar;
        private bool alterar;

        public AlterarporQueryBo()
        {
            this.alterar = false;
        }

        /// <summary>
        /// Altera a Tabela através de uma Query.
        /// </summary>
        public bool AlterarporQuery(string query)
        {
            try
            {
                // A new DAO is created on every call and the field is cleared in finally, so the
                // field never holds a DAO between calls.
                _Alterar = new DAL.AlterarporQueryDao();
                alterar = _Alterar.AlterarporQuery(query);

                if (alterar == false)
                    throw new AlterarTabelaExceptions();

                return alterar;
            }
            catch (Exception ex)
            {
                // Any failure, including the AlterarTabelaExceptions thrown above, reaches callers
                // as a plain Exception carrying only the message.
                throw new Exception(ex.Message);
            }
            finally
            {
                _Alterar = null;

                GC.Collect();
            }

        }
    }
}
