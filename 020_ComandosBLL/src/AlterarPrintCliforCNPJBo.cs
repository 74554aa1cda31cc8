/*
 * Updates the print bytes stored for a CNPJ through AlterarPrintCliforCNPJDao, turning a false
 * result or any error into AlterarPrintCliforCNPJExceptions.
 */
using System;
using Comandos.DAL;

namespace Comandos.BLL
{
    public class AlterarPrintCliforCNPJBo
    {
        private AlterarPrintCliforCNPJDao _AlterarPrintCNPJ;

        public AlterarPrintCliforCNPJBo()
        {
        }

        public bool AlterarPrintCNPJ(string CNPJ, byte[] print)
        {
            try
            {
                _AlterarPrintCNPJ = new AlterarPrintCliforCNPJDao();

                bool bReturn = _AlterarPrintCNPJ.AlterarPrintCNPJ(CNPJ, print);

                if (!bReturn)
                {
                    throw (new AlterarPrintCliforCNPJExceptions());
                }


                return bReturn;
            }
            catch (Exception ex)
            {
                // The caught exception is not passed on; the caller receives a new exception with
                // no message or inner exception.
                var excep = ex;
                throw (new AlterarPrintCliforCNPJExceptions());
            }
            finally
            {
                _AlterarPrintCNPJ = null;
                GC.Collect();
            }
        }
    }
}
