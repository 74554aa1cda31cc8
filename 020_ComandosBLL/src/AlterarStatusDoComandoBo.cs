/*
 * Marks a command as executed or not through AlterarStatusDoComandoDao; the integer id reaches the
 * DAO as text, and a false result or any error becomes an exception.
 */
using System;
using Comandos.DAL;

namespace Comandos.BLL
{
    public class AlterarStatusDoComandoBo
    {
        private AlterarStatusDoComandoDao _AlterarStatusComando;

        public AlterarStatusDoComandoBo()
        {
        }

        public bool AlterarStatusDoComando(int id, bool Executado)
        {
            try
            {
                _AlterarStatusComando = new AlterarStatusDoComandoDao();

                // Convert.ToString turns the id into its decimal text, for example 42 becomes
                // "42", before the DAO sees it.
                bool bReturn = _AlterarStatusComando.AlterarStatusDoComando(Convert.ToString(id), Executado);

                if (!bReturn)
                {
                    throw (new AlterarStatusDoComandoExceptions());
                }


                return bReturn;
            }
            catch (Exception ex)
            {
                var excep = ex;
                throw (new AlterarStatusDoComandoExceptions());
            }
            finally
            {
                // The finally block runs on success and on failure, so the DAO field is always
                // cleared after a call.
                _AlterarStatusComando = null;
                GC.Collect();
            }
        }
    }
}
