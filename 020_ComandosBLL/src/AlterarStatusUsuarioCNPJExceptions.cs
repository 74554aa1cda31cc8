/*
 * Exception type thrown without a message by AlterarStatusUsuarioCNPJBo when the user status
 * update fails for any reason.
 */
using System;

namespace Comandos.BLL
{
    public class AlterarStatusUsuarioCNPJExceptions : Exception
    {
        public AlterarStatusUsuarioCNPJExceptions() { }
        public AlterarStatusUsuarioCNPJExceptions(string message) : base(message) { }
        public AlterarStatusUsuarioCNPJExceptions(string message, Exception inner) : base(message, inner) { }
    }
}
