// Stand-in for the Jet OLE DB provider's exception: carries the message of the engine (SQLite)
// that refused a statement.
using System.Data.Common;

namespace System.Data.OleDb
{
    [Serializable]
    public sealed class OleDbException : DbException
    {
        internal OleDbException(string message, Exception inner) : base(Engine(message), inner) { }

        // Mono.Data.Sqlite puts "SQLite error" on a line before the engine's own words.
        private static string Engine(string message)
        {
            int line = message.IndexOf('\n');
            return message.StartsWith("SQLite error") && line > 0 ? message.Substring(line + 1).Trim() : message;
        }
    }
}
