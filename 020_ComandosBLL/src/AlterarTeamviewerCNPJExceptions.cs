/*
 * Exception type raised by AlterarTeamviewerCNPJBo when saving the values returns false or throws.
 */
using System;

namespace Comandos.BLL
{
    public class AlterarTeamviewerCNPJExceptions : Exception
    {
        public AlterarTeamviewerCNPJExceptions() { }
        public AlterarTeamviewerCNPJExceptions(string message) : base(message) { }
        public AlterarTeamviewerCNPJExceptions(string message, Exception inner) : base(message, inner) { }
    }
}
