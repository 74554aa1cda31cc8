/*
 * Exception type raised by AlterarPrintCliforCNPJBo when the DAO reports failure or throws,
 * carrying no message.
 */
using System;

namespace Comandos.BLL
{
    public class AlterarPrintCliforCNPJExceptions : Exception
    {
        public AlterarPrintCliforCNPJExceptions() { }
        public AlterarPrintCliforCNPJExceptions(string message) : base(message) { }
        public AlterarPrintCliforCNPJExceptions(string message, Exception inner) : base(message, inner) { }
    }
}
