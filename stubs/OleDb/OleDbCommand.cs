// Stand-in for the Jet OLE DB provider's command and data adapter: the Jet SQL is turned into
// SQLite SQL (JetSql) and run through Mono.Data.Sqlite; an error of the engine comes back as an
// OleDbException with the engine's message.
using System.Collections.Generic;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public sealed class OleDbCommand : DbCommand
    {
        private string _text = "";
        private readonly OleDbParameterCollection _parameters = new OleDbParameterCollection();

        public OleDbCommand() { }

        public override string CommandText { get { return _text; } set { _text = value ?? ""; } }
        /// <summary>
        /// Kept but never applied here, as no SQLite command is given a timeout; OleDb hands it to
        /// the provider, which stops a command that runs longer.
        /// </summary>
        public override int CommandTimeout { get; set; } = 30;
        /// <summary>
        /// Only stored here: every command runs as SQL text, where OleDb reads the text as a
        /// procedure or table name for StoredProcedure and TableDirect.
        /// </summary>
        public override CommandType CommandType { get; set; } = CommandType.Text;
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        public new OleDbConnection Connection { get; set; }
        public new OleDbTransaction Transaction { get; set; }
        public new OleDbParameterCollection Parameters { get { return _parameters; } }

        protected override DbConnection DbConnection { get { return Connection; } set { Connection = (OleDbConnection)value; } }
        protected override DbTransaction DbTransaction { get { return Transaction; } set { Transaction = (OleDbTransaction)value; } }
        protected override DbParameterCollection DbParameterCollection { get { return _parameters; } }
        protected override DbParameter CreateDbParameter() { return new OleDbParameter("", null, null); }

        /// <summary>
        /// Does nothing here; OleDb asks the provider to stop the running command.
        /// </summary>
        public override void Cancel() { }
        /// <summary>
        /// Does nothing here, even with no connection; OleDb checks the connection and prepares the
        /// statement with the provider.
        /// </summary>
        public override void Prepare() { }

        public override int ExecuteNonQuery()
        {
            List<SqliteCommand> cmds = Build("ExecuteNonQuery");
            SqliteConnection c = Connection.Sqlite;
            int rows = 0;
            bool several = cmds.Count > 1;
            try
            {
                // Jet runs one statement whole or not at all.
                if (several) Run(c, "SAVEPOINT jet_statement");
                foreach (SqliteCommand cmd in cmds) rows += Math.Max(0, cmd.ExecuteNonQuery());
                if (several) Run(c, "RELEASE jet_statement");
            }
            catch (SqliteException e)
            {
                if (several) Run(c, "ROLLBACK TO jet_statement; RELEASE jet_statement");
                throw new OleDbException(e.Message, e);
            }
            finally
            {
                foreach (SqliteCommand cmd in cmds) cmd.Dispose();
            }
            return rows;
        }

        public new OleDbDataReader ExecuteReader() { return (OleDbDataReader)ExecuteDbDataReader(CommandBehavior.Default); }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            List<SqliteCommand> cmds = Build("ExecuteReader");
            SqliteCommand cmd = cmds[cmds.Count - 1];
            try
            {
                SqliteDataReader r = cmd.ExecuteReader(behavior & ~(CommandBehavior.KeyInfo | CommandBehavior.CloseConnection));
                return new OleDbDataReader(r, (behavior & CommandBehavior.CloseConnection) != 0 ? Connection : null);
            }
            catch (SqliteException e)
            {
                throw new OleDbException(e.Message, e);
            }
        }

        public override object ExecuteScalar()
        {
            using (DbDataReader r = ExecuteReader())
                return r.Read() ? r.GetValue(0) : null;
        }

        private static void Run(SqliteConnection c, string sql)
        {
            using (var cmd = new SqliteCommand(sql, c)) cmd.ExecuteNonQuery();
        }

        // The SQLite commands for this Jet command, its parameters bound in order of appearance.
        private List<SqliteCommand> Build(string method)
        {
            if (Connection == null) throw new InvalidOperationException(method + ": Connection property has not been initialized.");
            if (Connection.Sqlite == null)
                throw new InvalidOperationException(method + " requires an open and available Connection. The connection's current state is closed.");
            JetStatement st = JetSql.Translate(_text);
            if (System.Text.RegularExpressions.Regex.IsMatch(st.Sql[0], "^(CREATE|ALTER|DROP) ", System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                Connection.SchemaChanged();
            if (st.ParameterCount > _parameters.Count)
                throw new OleDbException("No value given for one or more required parameters.", null);
            var values = new object[st.ParameterCount];
            for (int p = 0; p < values.Length; p++)
                values[p] = _parameters.Items[p].ToSqlite(ColumnType(st, st.ParameterColumns[p]));
            var list = new List<SqliteCommand>();
            foreach (string sql in st.Sql)
            {
                var cmd = new SqliteCommand(sql, Connection.Sqlite);
                if (Transaction != null) cmd.Transaction = Transaction.Sqlite;
                for (int p = 0; p < values.Length; p++) cmd.Parameters.Add(new SqliteParameter("@p" + p, values[p]));
                list.Add(cmd);
            }
            return list;
        }

        // The declared type of a column of one of the statement's tables.
        private string ColumnType(JetStatement st, string column)
        {
            if (column == null) return null;
            foreach (string table in st.Tables)
            {
                string t;
                if (Connection.ColumnTypes(table).TryGetValue(column, out t)) return t;
            }
            return null;
        }
    }

    public sealed class OleDbDataAdapter : DbDataAdapter
    {
        public OleDbDataAdapter() { }

        public OleDbDataAdapter(OleDbCommand selectCommand) { SelectCommand = selectCommand; }

        public new OleDbCommand SelectCommand
        {
            get { return (OleDbCommand)base.SelectCommand; }
            set { base.SelectCommand = value; }
        }
    }
}
