// Stand-in for the Jet OLE DB provider's transaction: a SQLite transaction on the connection.
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public sealed class OleDbTransaction : DbTransaction
    {
        private readonly OleDbConnection _connection;
        private readonly IsolationLevel _level;
        internal SqliteTransaction Sqlite;

        internal OleDbTransaction(OleDbConnection connection, SqliteTransaction transaction, IsolationLevel level)
        {
            _connection = connection;
            Sqlite = transaction;
            _level = level;
        }

        public new OleDbConnection Connection { get { return _connection; } }

        protected override DbConnection DbConnection { get { return _connection; } }

        public override IsolationLevel IsolationLevel { get { return _level; } }

        // A finished transaction is forgotten, as OleDb does: commands that still hold it run
        // outside any transaction.
        public override void Commit() { Run(Sqlite.Commit); Sqlite = null; }

        public override void Rollback() { Run(Sqlite.Rollback); Sqlite = null; }

        private static void Run(Action a)
        {
            try { a(); }
            catch (SqliteException e) { throw new OleDbException(e.Message, e); }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Sqlite?.Dispose();
            base.Dispose(disposing);
        }
    }
}
