/*
 * Exception type raised by AlterarStatusDoComandoBo whenever the status update returns false or
 * fails with any error.
 */
using System;

namespace Comandos.BLL
{
    public class AlterarStatusDoComandoExceptions : Exception
    {
        public AlterarStatusDoComandoExceptions() { }
        public AlterarStatusDoComandoExceptions(string message) : base(message) { }
        public AlterarStatusDoComandoExceptions(string message, Exception inner) : base(message, inner) { }
    }
}
