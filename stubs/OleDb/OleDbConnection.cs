// Stand-in for the Jet OLE DB provider's connection: the Jet file named in Data Source is a
// SQLite file, opened through Mono.Data.Sqlite. The other keys (Provider, Jet OLEDB:Database
// Password, ...) are read and left unused.
using System.Collections.Generic;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public sealed class OleDbConnection : DbConnection
    {
        private string _connectionString = "";
        internal SqliteConnection Sqlite;
        private Dictionary<string, Dictionary<string, string>> _columns;

        static OleDbConnection() { JetFunctions.Register(); }

        public OleDbConnection() { }

        public OleDbConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get { return _connectionString; }
            // Any text is taken as it is; OleDb parses the string when it is set and throws
            // ArgumentException for a malformed one or one without a Provider.
            set { _connectionString = value ?? ""; }
        }

        public override string Database { get { return ""; } }

        public override string DataSource
        {
            get
            {
                var b = new DbConnectionStringBuilder { ConnectionString = _connectionString };
                object v;
                return b.TryGetValue("Data Source", out v) ? Convert.ToString(v) : "";
            }
        }

        /// <summary>
        /// Gives an empty string while closed and the SQLite version when open; OleDb throws
        /// InvalidOperationException on a closed connection and reports the provider's version.
        /// </summary>
        public override string ServerVersion { get { return Sqlite == null ? "" : Sqlite.ServerVersion; } }

        public override ConnectionState State { get { return Sqlite == null ? ConnectionState.Closed : ConnectionState.Open; } }

        public override void ChangeDatabase(string databaseName) { throw new NotSupportedException(); }

        public override void Open()
        {
            if (Sqlite != null) throw new InvalidOperationException("The connection was not closed. The connection's current state is open.");
            string path = LocalPath(DataSource);
            if (!File.Exists(path)) throw new OleDbException("Could not find file '" + DataSource + "'.", null);
            // Jet lets one connection write while others read: WAL and a busy wait do the same.
            var c = new SqliteConnection("Data Source=" + path + ";Version=3;Journal Mode=WAL;Default Timeout=30");
            try
            {
                c.Open();
                using (var cmd = new SqliteCommand("PRAGMA busy_timeout=30000", c)) cmd.ExecuteNonQuery();
            }
            catch (SqliteException e)
            {
                c.Dispose();
                throw new OleDbException(e.Message, e);
            }
            Sqlite = c;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open));
        }

        public override void Close()
        {
            if (Sqlite == null) return;
            _columns = null;
            Sqlite.Dispose();
            Sqlite = null;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed));
        }

        public new OleDbTransaction BeginTransaction() { return BeginTransaction(IsolationLevel.ReadCommitted); }

        public new OleDbTransaction BeginTransaction(IsolationLevel isolationLevel)
        {
            return (OleDbTransaction)BeginDbTransaction(isolationLevel);
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            if (Sqlite == null) throw new InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.");
            // The isolation level is only recorded on the transaction and SQLite's own locking is
            // used; OleDb passes the level to the provider.
            return new OleDbTransaction(this, Sqlite.BeginTransaction(), isolationLevel);
        }

        // The declared types of a table's columns (none for a name that is no table), kept until
        // the schema changes.
        internal Dictionary<string, string> ColumnTypes(string table)
        {
            if (_columns == null)
            {
                _columns = new Dictionary<string, Dictionary<string, string>>(StringComparer.OrdinalIgnoreCase);
                foreach (string[] row in Rows("SELECT name, type FROM sqlite_master WHERE type = 'table'")) _columns[row[0]] = null;
            }
            Dictionary<string, string> cols;
            if (!_columns.TryGetValue(table, out cols)) return new Dictionary<string, string>();
            if (cols == null)
            {
                cols = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                foreach (string[] row in Rows("PRAGMA table_info([" + table + "])")) cols[row[1]] = row[2];
                _columns[table] = cols;
            }
            return cols;
        }

        internal void SchemaChanged() { _columns = null; }

        private List<string[]> Rows(string sql)
        {
            var rows = new List<string[]>();
            using (var cmd = new SqliteCommand(sql, Sqlite))
            using (SqliteDataReader r = cmd.ExecuteReader())
                while (r.Read())
                {
                    var row = new string[r.FieldCount];
                    for (int i = 0; i < row.Length; i++) row[i] = r.IsDBNull(i) ? "" : Convert.ToString(r.GetValue(i));
                    rows.Add(row);
                }
            return rows;
        }

        protected override DbCommand CreateDbCommand() { return new OleDbCommand { Connection = this }; }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }

        // The code names its files Windows' way (C:\Solar\Dados\X.mdb): the drive is dropped, the path
        // is taken from the working folder, and each part is matched without regard to case.
        internal static string LocalPath(string source)
        {
            string p = source.Trim().Replace('\\', '/');
            if (p.Length > 1 && p[1] == ':') p = p.Substring(2).TrimStart('/');
            string dir = p.StartsWith("/") ? "/" : Directory.GetCurrentDirectory();
            foreach (string part in p.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries))
            {
                string next = Path.Combine(dir, part);
                if (!File.Exists(next) && !Directory.Exists(next) && Directory.Exists(dir))
                    foreach (string e in Directory.GetFileSystemEntries(dir))
                        if (string.Equals(Path.GetFileName(e), part, StringComparison.OrdinalIgnoreCase)) { next = e; break; }
                dir = next;
            }
            return dir;
        }
    }
}
