/*
 * Exception type raised by ConsultaComandosBo when the command query returns null or fails.
 */
using System;

namespace Comandos.BLL
{
    public class ConsultaComandosExceptions : Exception
    {
        public ConsultaComandosExceptions() { }
        public ConsultaComandosExceptions(string message) : base(message) { }
        public ConsultaComandosExceptions(string message, Exception inner) : base(message, inner) { }
    }
}
