/*
 * Exception type that AdicionarDFeRemotoBo throws, without a message, whenever adding a document
 * fails or raises any error.
 */
using System;

namespace Comandos.BLL
{
    public class AdicionarDFeExceptions : Exception
    {
        public AdicionarDFeExceptions() { }
        public AdicionarDFeExceptions(string message) : base(message) { }
        public AdicionarDFeExceptions(string message, Exception inner) : base(message, inner) { }
    }
}
