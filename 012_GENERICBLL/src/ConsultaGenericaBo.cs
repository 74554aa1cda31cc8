using System;
using System.Data.OleDb;

namespace GENERIC.BLL
{
    /// <summary>
    /// Classe de Negócio que tem por finalidade executar de forma genérica uma consulta pertinente aos parâmetros passados no método
    /// </summary>
    public class ConsultaGenericaBo
    {
        DAL.ConsultaGenericaDao _ConsultaGenerica;


        /// <summary>
        /// Camada de Ligação que Executa uma consultas genérica e retorna um booleano true caso exista no banco a informação direcionada
        /// </summary>
        /// <param name="strSql">String com o sql que será utilizado no banco</param>
        /// <param name="strCampo">String com o campo que será pesquisado na query</param>
        /// <param name="valor">String com o valor que será pesquisado no campo </param>
        /// <param name="tipo">OleDbType com o tipo do campo que possui o valor</param>
        /// <returns>Booleano, True carrega existencia do dado no banco. </returns>
        public bool ConsultaGenerica(string strSql, string strCampo, string valor, System.Data.OleDb.OleDbType tipo = OleDbType.Integer)
        {
            // The DAO result is returned unchanged, so this method adds only error wrapping and
            // per-call DAO creation.
            try
            {
                _ConsultaGenerica = new DAL.ConsultaGenericaDao();

                // tipo defaults to OleDbType.Integer, so a text value must be passed with a
                // matching type.
                return _ConsultaGenerica.ConsultaGenerica(strSql, strCampo, valor, tipo);

            }
            catch (Exception ex)
            {
                // Only the message survives. The original exception type and stack are lost, so
                // callers see ConsultaGenericaExceptions for every failure.
                throw new ConsultaGenericaExceptions(ex.Message);
            }
            finally
            {
                _ConsultaGenerica = null;
                // The field is cleared and a full collection forced on each call. Both run before
                // the return value or exception reaches the caller.
                GC.Collect();
            }
        }

    }

    /// <summary>
    /// Classe da ConsultaGenericaExceptions, para tratamento e uso de excessões nas classes que a utilizam.
    /// </summary>
    public class ConsultaGenericaExceptions : Exception
    {
        public ConsultaGenericaExceptions()
            : base() { }

        public ConsultaGenericaExceptions(string message)
            : base(message) { }

        public ConsultaGenericaExceptions(string message, Exception inner)
            : base(message, inner) { }
    }
}
