using System;

namespace GENERIC.BLL
{
    /// <summary>
    /// Classe de Negócio que tem por finalidade executar uma instrução Alter Table
    /// </summary>
    public class AlterarTabelaBo
    {
        private DAL.AlterarTabelaDao _AlterarTabela;
        private bool alterar;

        public AlterarTabelaBo()
        {
            this.alterar = false;
        }

        /// <summary>
        /// Altera a Tabela através de uma Query.
        /// </summary>
        /// <param name="query">String com a instrução que será utilizada pela camada de acesso</param>
        /// <returns> Booleano, Retorna True quando a atualizao no banco foi efetuada com sucesso</returns>
        public bool AlterarTabela(string query, bool campoExiste = false, string strCampo = "", string strTabela = "")
        {
            try
            {
                _AlterarTabela = new DAL.AlterarTabelaDao();
                // The DAO result is stored in a field, so concurrent calls on one instance share
                // it.
                alterar = _AlterarTabela.AlterarTabela(query, campoExiste, strCampo, strTabela);

                if (alterar == false)
                    throw new AlterarTabelaExceptions();

                return alterar;
            }
            catch (Exception ex)
            {
                // HResult -2147217887 becomes AlterarTabelaExceptions2, which its summary ties to
                // adding a PK to a table.
                if (ex.HResult == -2147217887)
                    throw new AlterarTabelaExceptions2();
                // HResult -2147217900 becomes AlterarTabelaExceptions. Any other failure,
                // including the AlterarTabelaExceptions thrown above when the DAO returns false,
                // yields false, so callers cannot tell those failures from each other.
                if (ex.HResult == -2147217900)
                    throw new AlterarTabelaExceptions();
                else
                    return false;
            }
            finally
            {
                _AlterarTabela = null;
                // GC.Collect forces a full collection on every call, success or failure.
                GC.Collect();
            }

        }

    }

    /// <summary>
    /// Classe para controle e Tratamento de Exceção ao executar um Alter Table
    /// </summary>
    public class AlterarTabelaExceptions : Exception
    {
        public AlterarTabelaExceptions()
            : base() { }

        public AlterarTabelaExceptions(string message)
            : base(message) { }

        public AlterarTabelaExceptions(string message, Exception inner)
            : base(message, inner) { }
    }
    /// <summary>
    /// Classe para controle e Tratamento de Exceção ao executar um PK em tabela
    /// </summary>
    public class AlterarTabelaExceptions2 : Exception
    {
        public AlterarTabelaExceptions2()
            : base() { }

        public AlterarTabelaExceptions2(string message)
            : base(message) { }

        public AlterarTabelaExceptions2(string message, Exception inner)
            : base(message, inner) { }
    }
}
