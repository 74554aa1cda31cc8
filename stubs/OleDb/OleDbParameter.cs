// Stand-in for the Jet OLE DB provider's parameters. Jet binds them by position, in the order in
// which they were added; their names are ignored. Values are turned into what the SQLite file
// keeps: dates as ISO text, Yes/No as 0/1.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;

namespace System.Data.OleDb
{
    /// <summary>
    /// Only six of OleDb's types are declared, with the same numbers as there.
    /// </summary>
    public enum OleDbType
    {
        Integer = 3,
        Double = 5,
        Date = 7,
        Boolean = 11,
        Char = 129,
        VarWChar = 202,
    }

    public sealed class OleDbParameter : DbParameter
    {
        private OleDbType? _type;
        private string _name = "";
        private string _sourceColumn = "";

        /// <summary>
        /// Internal here, so code cannot construct a parameter itself as it can with OleDb's public
        /// constructors; parameters come from the collection's Add methods or CreateParameter.
        /// </summary>
        internal OleDbParameter(string name, OleDbType? type, object value)
        {
            _name = name ?? "";
            _type = type;
            Value = value;
        }

        public OleDbType OleDbType
        {
            // A parameter given no type reports VarWChar here whatever its value; OleDb infers the
            // type from the value, Integer for an int for instance.
            get { return _type ?? OleDbType.VarWChar; }
            set { _type = value; }
        }

        public override DbType DbType
        {
            get
            {
                switch (OleDbType)
                {
                    case OleDbType.Integer: return DbType.Int32;
                    case OleDbType.Double: return DbType.Double;
                    case OleDbType.Date: return DbType.DateTime;
                    case OleDbType.Boolean: return DbType.Boolean;
                    case OleDbType.Char: return DbType.AnsiStringFixedLength;
                    default: return DbType.String;
                }
            }
            // Setting DbType throws here; OleDb accepts it and sets the matching OleDbType.
            set { throw new NotSupportedException(); }
        }

        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public override bool IsNullable { get; set; }
        public override string ParameterName { get { return _name; } set { _name = value ?? ""; } }
        public override int Size { get; set; }
        public override string SourceColumn { get { return _sourceColumn; } set { _sourceColumn = value ?? ""; } }
        public override bool SourceColumnNullMapping { get; set; }
        public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;
        public override object Value { get; set; }
        public override void ResetDbType() { _type = null; }

        // The value as SQLite is to keep it, given the declared type of the column that the
        // parameter meets (null where the SQL does not tell).
        internal object ToSqlite(string column)
        {
            object v = Value;
            if (v == null) throw new OleDbException("Parameter " + _name + " has no default value.", null);
            if (v is DBNull) return DBNull.Value;
            try
            {
                if (_type.HasValue)
                {
                    switch (_type.Value)
                    {
                        case OleDbType.Integer: v = Convert.ToInt32(v, CultureInfo.CurrentCulture); break;
                        case OleDbType.Double: v = Convert.ToDouble(v, CultureInfo.CurrentCulture); break;
                        case OleDbType.Boolean: v = Bool(v); break;
                        case OleDbType.Date: if (!(v is DateTime)) v = Convert.ToDateTime(v, CultureInfo.CurrentCulture); break;
                        default: if (!(v is string)) v = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(v); break;
                    }
                }
            }
            catch (Exception e) when (e is FormatException || e is InvalidCastException || e is OverflowException)
            {
                throw new OleDbException("Data type mismatch in criteria expression.", e);
            }
            string kind = JetTypes.Kind(column);
            DateTime d;
            double n;
            if (v is string && kind == "date" && JetFunctions.TryDate(v, out d)) return JetFunctions.Iso(d);
            if (v is string && kind == "number" && double.TryParse((string)v, NumberStyles.Float, CultureInfo.CurrentCulture, out n)) return n;
            if (v is string && kind == "bool") return Bool(v);
            if (v is DateTime) return kind == "text" ? Microsoft.VisualBasic.CompilerServices.Conversions.ToString((DateTime)v) : JetFunctions.Iso((DateTime)v);
            if (v is bool) return (bool)v ? 1 : 0;
            if (v is decimal) return Convert.ToDouble(v);
            if (v is Enum) return Convert.ToInt64(v);
            return v;
        }

        private static object Bool(object v)
        {
            if (v is bool) return (bool)v ? 1 : 0;
            string s = Convert.ToString(v, CultureInfo.InvariantCulture).Trim();
            bool b;
            if (bool.TryParse(s, out b)) return b ? 1 : 0;
            return Convert.ToDouble(s, CultureInfo.InvariantCulture) != 0 ? 1 : 0;
        }
    }

    public sealed class OleDbParameterCollection : DbParameterCollection
    {
        private readonly List<OleDbParameter> _items = new List<OleDbParameter>();

        internal OleDbParameterCollection() { }

        internal IList<OleDbParameter> Items { get { return _items; } }

        public OleDbParameter Add(string parameterName, OleDbType oleDbType)
        {
            var p = new OleDbParameter(parameterName, oleDbType, null);
            _items.Add(p);
            return p;
        }

        public OleDbParameter Add(string parameterName, OleDbType oleDbType, int size)
        {
            OleDbParameter p = Add(parameterName, oleDbType);
            p.Size = size;
            return p;
        }

        public OleDbParameter AddWithValue(string parameterName, object value)
        {
            var p = new OleDbParameter(parameterName, null, value);
            _items.Add(p);
            return p;
        }

        public override int Count { get { return _items.Count; } }
        public override object SyncRoot { get { return ((ICollection)_items).SyncRoot; } }
        public override bool IsFixedSize { get { return false; } }
        public override bool IsReadOnly { get { return false; } }
        public override bool IsSynchronized { get { return false; } }
        /// <summary>
        /// A null is added here as it is; OleDb throws ArgumentNullException.
        /// </summary>
        public override int Add(object value) { _items.Add((OleDbParameter)value); return _items.Count - 1; }
        public override void AddRange(Array values) { foreach (object v in values) Add(v); }
        public override void Clear() { _items.Clear(); }
        public override bool Contains(object value) { return _items.Contains(value as OleDbParameter); }
        public override bool Contains(string value) { return IndexOf(value) >= 0; }
        public override void CopyTo(Array array, int index) { ((ICollection)_items).CopyTo(array, index); }
        public override IEnumerator GetEnumerator() { return _items.GetEnumerator(); }
        protected override DbParameter GetParameter(int index) { return _items[index]; }
        /// <summary>
        /// A name not in the collection gives ArgumentOutOfRangeException from the list here, where
        /// OleDb throws IndexOutOfRangeException.
        /// </summary>
        protected override DbParameter GetParameter(string parameterName) { return _items[IndexOf(parameterName)]; }
        public override int IndexOf(object value) { return _items.IndexOf(value as OleDbParameter); }
        public override int IndexOf(string parameterName) { return _items.FindIndex(p => string.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase)); }
        public override void Insert(int index, object value) { _items.Insert(index, (OleDbParameter)value); }
        public override void Remove(object value) { _items.Remove(value as OleDbParameter); }
        public override void RemoveAt(int index) { _items.RemoveAt(index); }
        public override void RemoveAt(string parameterName) { _items.RemoveAt(IndexOf(parameterName)); }
        protected override void SetParameter(int index, DbParameter value) { _items[index] = (OleDbParameter)value; }
        protected override void SetParameter(string parameterName, DbParameter value) { _items[IndexOf(parameterName)] = (OleDbParameter)value; }
    }
}
