// Stand-in for the Jet OLE DB provider's data reader: reads a SQLite result and gives each column
// the .NET type that Jet gives its column type (Long -> Integer, Yes/No -> Boolean, Date/Time ->
// DateTime, Currency -> Decimal, ...). Computed columns take the type of their first value; an ISO
// date text among them is read as a DateTime.
using System.Collections;
using System.Data.Common;
using System.Globalization;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    internal static class JetTypes
    {
        // "text", "date", "bool", "number" or null, from a declared column type.
        public static string Kind(string declared)
        {
            Type t = Of(declared);
            if (t == null) return null;
            if (t == typeof(string)) return "text";
            if (t == typeof(DateTime)) return "date";
            if (t == typeof(bool)) return "bool";
            return t == typeof(byte[]) ? null : "number";
        }

        public static Type Of(string declared)
        {
            if (string.IsNullOrEmpty(declared)) return null;
            string d = declared.ToUpperInvariant();
            if (d.Contains("CHAR") || d.Contains("TEXT") || d.Contains("MEMO") || d.Contains("NOTE") || d.Contains("CLOB")) return typeof(string);
            if (d.Contains("BLOB") || d.Contains("BINARY") || d.Contains("OLEOBJECT") || d.Contains("IMAGE")) return typeof(byte[]);
            if (d.Contains("BIT") || d.Contains("YESNO") || d.Contains("BOOL") || d.Contains("LOGICAL")) return typeof(bool);
            if (d.Contains("DATE") || d.Contains("TIME")) return typeof(DateTime);
            if (d.Contains("CURRENCY") || d.Contains("MONEY") || d.Contains("DECIMAL") || d.Contains("NUMERIC")) return typeof(decimal);
            if (d.Contains("DOUBLE") || d.Contains("FLOAT") || d.Contains("REAL")) return typeof(double);
            if (d.Contains("SINGLE")) return typeof(float);
            if (d.Contains("BYTE") || d.Contains("TINYINT")) return typeof(byte);
            if (d.Contains("SMALLINT") || d.Contains("SHORT")) return typeof(short);
            if (d.Contains("INT") || d.Contains("LONG") || d.Contains("COUNTER") || d.Contains("AUTOINCREMENT")) return typeof(int);
            return null;
        }
    }

    public sealed class OleDbDataReader : DbDataReader
    {
        private static readonly Regex IsoDate = new Regex(@"^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}$");
        private readonly SqliteDataReader _r;
        private readonly OleDbConnection _closeWith;
        private Type[] _types;

        internal OleDbDataReader(SqliteDataReader reader, OleDbConnection closeWith)
        {
            _r = reader;
            _closeWith = closeWith;
        }

        private Type[] Types
        {
            get
            {
                if (_types != null) return _types;
                var t = new Type[_r.FieldCount];
                for (int i = 0; i < t.Length; i++)
                {
                    t[i] = JetTypes.Of(_r.GetDataTypeName(i));
                    if (t[i] != null) continue;
                    Type raw = _r.GetFieldType(i);
                    if (raw == typeof(long))
                    {
                        object v = Raw(i);
                        t[i] = v is long && ((long)v > int.MaxValue || (long)v < int.MinValue) ? typeof(long) : typeof(int);
                    }
                    else if (raw == typeof(string) && IsoDate.IsMatch(Raw(i) as string ?? "")) t[i] = typeof(DateTime);
                    else t[i] = raw;
                }
                return _types = t;
            }
        }

        private object Raw(int i)
        {
            if (_r.IsDBNull(i)) return DBNull.Value;
            try { return _r.GetValue(i); }
            catch (FormatException) { return _r.GetString(i); }
            catch (InvalidCastException) { return _r.GetString(i); }
        }

        public override object GetValue(int i)
        {
            object v = Raw(i);
            Type t = Types[i];
            if (v is DBNull || t == null || t == typeof(object) || t.IsInstanceOfType(v)) return v;
            try
            {
                DateTime d;
                if (t == typeof(DateTime)) return JetFunctions.TryDate(v, out d) ? d : v;
                if (t == typeof(bool)) return v is string ? (object)bool.Parse((string)v) : Convert.ToDouble(v) != 0;
                return Convert.ChangeType(v, t, CultureInfo.InvariantCulture);
            }
            catch (Exception e) when (e is FormatException || e is InvalidCastException || e is OverflowException)
            {
                // A value that cannot be converted comes back in its SQLite type, so it may not
                // match GetFieldType; OleDb gives every non-null value the column's type.
                return v;
            }
        }

        public override int GetValues(object[] values)
        {
            int n = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < n; i++) values[i] = GetValue(i);
            return n;
        }

        public override Type GetFieldType(int i) { return Types[i] ?? typeof(object); }
        public override string GetDataTypeName(int i) { return _r.GetDataTypeName(i); }
        public override string GetName(int i) { return _r.GetName(i); }
        public override int GetOrdinal(string name) { return _r.GetOrdinal(name); }
        public override int FieldCount { get { return _r.FieldCount; } }
        public override object this[int i] { get { return GetValue(i); } }
        public override object this[string name] { get { return GetValue(GetOrdinal(name)); } }
        public override bool Read() { return _r.Read(); }
        public override bool NextResult() { _types = null; return _r.NextResult(); }
        public override bool HasRows { get { return _r.HasRows; } }
        public override bool IsClosed { get { return _r.IsClosed; } }
        public override int RecordsAffected { get { return _r.RecordsAffected; } }
        public override int Depth { get { return 0; } }
        public override bool IsDBNull(int i) { return _r.IsDBNull(i); }
        /// <summary>
        /// These getters convert whatever GetValue gives; OleDb's typed getters throw
        /// InvalidCastException unless the value already has that type, so GetInt32 on a Double
        /// column works here but not there.
        /// </summary>
        public override bool GetBoolean(int i) { return Convert.ToBoolean(GetValue(i)); }
        public override byte GetByte(int i) { return Convert.ToByte(GetValue(i)); }
        public override char GetChar(int i) { return Convert.ToChar(GetValue(i)); }
        public override DateTime GetDateTime(int i) { return Convert.ToDateTime(GetValue(i)); }
        public override decimal GetDecimal(int i) { return Convert.ToDecimal(GetValue(i)); }
        public override double GetDouble(int i) { return Convert.ToDouble(GetValue(i)); }
        public override float GetFloat(int i) { return Convert.ToSingle(GetValue(i)); }
        public override Guid GetGuid(int i) { return _r.GetGuid(i); }
        public override short GetInt16(int i) { return Convert.ToInt16(GetValue(i)); }
        public override int GetInt32(int i) { return Convert.ToInt32(GetValue(i)); }
        public override long GetInt64(int i) { return Convert.ToInt64(GetValue(i)); }
        public override string GetString(int i) { return Convert.ToString(GetValue(i)); }
        public override long GetBytes(int i, long offset, byte[] buffer, int bufferOffset, int length) { return _r.GetBytes(i, offset, buffer, bufferOffset, length); }
        public override long GetChars(int i, long offset, char[] buffer, int bufferOffset, int length) { return _r.GetChars(i, offset, buffer, bufferOffset, length); }
        public override IEnumerator GetEnumerator() { return new DbEnumerator(this); }

        // The columns as Jet reports them without key information.
        public override DataTable GetSchemaTable()
        {
            var s = new DataTable("SchemaTable");
            s.Columns.Add("ColumnName", typeof(string));
            s.Columns.Add("ColumnOrdinal", typeof(int));
            s.Columns.Add("ColumnSize", typeof(int));
            s.Columns.Add("NumericPrecision", typeof(short));
            s.Columns.Add("NumericScale", typeof(short));
            s.Columns.Add("DataType", typeof(Type));
            s.Columns.Add("ProviderType", typeof(int));
            s.Columns.Add("IsLong", typeof(bool));
            s.Columns.Add("AllowDBNull", typeof(bool));
            s.Columns.Add("IsReadOnly", typeof(bool));
            s.Columns.Add("IsRowVersion", typeof(bool));
            s.Columns.Add("IsUnique", typeof(bool));
            s.Columns.Add("IsKey", typeof(bool));
            s.Columns.Add("IsAutoIncrement", typeof(bool));
            s.Columns.Add("BaseSchemaName", typeof(string));
            s.Columns.Add("BaseCatalogName", typeof(string));
            s.Columns.Add("BaseTableName", typeof(string));
            s.Columns.Add("BaseColumnName", typeof(string));
            // Size, precision and scale are left unknown, and every column is given as nullable,
            // writable and not a key whatever the table says; OleDb reports the provider's values
            // and, with KeyInfo, the keys and base tables.
            for (int i = 0; i < FieldCount; i++)
                s.Rows.Add(GetName(i), i, -1, DBNull.Value, DBNull.Value, GetFieldType(i), DBNull.Value,
                           false, true, false, false, false, false, false, DBNull.Value, DBNull.Value, DBNull.Value, GetName(i));
            return s;
        }

        public override void Close()
        {
            _r.Close();
            if (_closeWith != null) _closeWith.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && !IsClosed) Close();
            base.Dispose(disposing);
        }
    }
}
