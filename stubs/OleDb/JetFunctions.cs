// Stand-in for the Jet OLE DB provider: the Jet functions that the program's SQL calls and SQLite
// lacks, registered as SQLite functions under the JET_* names that JetSql gives them. Jet's own
// functions are VBA's, so they are computed with Microsoft.VisualBasic. Dates travel as ISO text.
using System.Globalization;
using Microsoft.VisualBasic;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    internal static class JetFunctions
    {
        private static bool _registered;

        public static void Register()
        {
            if (_registered) return;
            _registered = true;
            foreach (Type t in typeof(JetFunctions).GetNestedTypes(Reflection.BindingFlags.NonPublic))
                if (t.IsSubclassOf(typeof(SqliteFunction))) SqliteFunction.RegisterFunction(t);
        }

        public static string Iso(DateTime d) { return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture); }

        private static readonly string[] IsoFormats =
        { "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm" };

        public static bool TryDate(object v, out DateTime d)
        {
            d = default(DateTime);
            if (v is DateTime) { d = (DateTime)v; return true; }
            string s = v as string;
            if (s == null) return false;
            return DateTime.TryParseExact(s.Trim(), IsoFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)
                || DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out d);
        }

        private static bool Null(object v) { return v == null || v is DBNull; }

        private static object Number(double d)
        {
            if (d == Math.Floor(d) && Math.Abs(d) < long.MaxValue) return (long)d;
            return d;
        }

        private static bool TryNumber(object v, out double d)
        {
            d = 0;
            if (v is long || v is double) { d = Convert.ToDouble(v); return true; }
            return v is string && double.TryParse((string)v, NumberStyles.Float, CultureInfo.InvariantCulture, out d);
        }

        private static string Text(object v)
        {
            if (v is double) return ((double)v).ToString(CultureInfo.InvariantCulture);
            return Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        [SqliteFunction(Name = "JET_LEFT", Arguments = 2, FuncType = FunctionType.Scalar)]
        private sealed class Left : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0])) return null;
                return Strings.Left(Text(a[0]), Convert.ToInt32(a[1]));
            }
        }

        [SqliteFunction(Name = "JET_MID", Arguments = -1, FuncType = FunctionType.Scalar)]
        private sealed class Mid : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0])) return null;
                return a.Length > 2 ? Strings.Mid(Text(a[0]), Convert.ToInt32(a[1]), Convert.ToInt32(a[2]))
                                    : Strings.Mid(Text(a[0]), Convert.ToInt32(a[1]));
            }
        }

        [SqliteFunction(Name = "JET_YEAR", Arguments = 1, FuncType = FunctionType.Scalar)]
        private sealed class Year : SqliteFunction
        {
            /// <summary>
            /// A text that none of TryDate's formats reads as a date gives null here, and so it
            /// does in JET_MONTH and JET_DATEVALUE. Jet's Year, Month and DateValue instead raise a
            /// type mismatch error on such a text.
            /// </summary>
            public override object Invoke(object[] a) { DateTime d; return TryDate(a[0], out d) ? (object)(long)d.Year : null; }
        }

        [SqliteFunction(Name = "JET_MONTH", Arguments = 1, FuncType = FunctionType.Scalar)]
        private sealed class Month : SqliteFunction
        {
            public override object Invoke(object[] a) { DateTime d; return TryDate(a[0], out d) ? (object)(long)d.Month : null; }
        }

        [SqliteFunction(Name = "JET_FORMAT", Arguments = 2, FuncType = FunctionType.Scalar)]
        private sealed class Format : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0])) return null;
                DateTime d;
                object v = a[0] is string && TryDate(a[0], out d) ? (object)d : a[0];
                return Strings.Format(v, Text(a[1]));
            }
        }

        [SqliteFunction(Name = "JET_DATEDIFF", Arguments = 3, FuncType = FunctionType.Scalar)]
        private sealed class DateDiff : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                DateTime d1, d2;
                if (!TryDate(a[1], out d1) || !TryDate(a[2], out d2)) return null;
                return DateAndTime.DateDiff(Text(a[0]), d1, d2);
            }
        }

        [SqliteFunction(Name = "JET_VAL", Arguments = 1, FuncType = FunctionType.Scalar)]
        private sealed class Val : SqliteFunction
        {
            public override object Invoke(object[] a) { return Null(a[0]) ? null : Number(Conversion.Val(Text(a[0]))); }
        }

        [SqliteFunction(Name = "JET_ISDATE", Arguments = 1, FuncType = FunctionType.Scalar)]
        private sealed class IsDate : SqliteFunction
        {
            /// <summary>
            /// This gives 1 or 0, where Jet's IsDate gives True, which is -1, or False. An
            /// expression that compares the result with -1 therefore finds no match here.
            /// </summary>
            public override object Invoke(object[] a) { DateTime d; return TryDate(a[0], out d) ? 1L : 0L; }
        }

        [SqliteFunction(Name = "JET_DATEVALUE", Arguments = 1, FuncType = FunctionType.Scalar)]
        private sealed class DateValue : SqliteFunction
        {
            public override object Invoke(object[] a) { DateTime d; return TryDate(a[0], out d) ? Iso(d.Date) : null; }
        }

        [SqliteFunction(Name = "JET_NOW", Arguments = 0, FuncType = FunctionType.Scalar)]
        private sealed class Now : SqliteFunction
        {
            public override object Invoke(object[] a) { return Iso(DateTime.Now); }
        }

        // Jet's &: text join where a Null counts as ''.
        [SqliteFunction(Name = "JET_CAT", Arguments = 2, FuncType = FunctionType.Scalar)]
        private sealed class Cat : SqliteFunction
        {
            public override object Invoke(object[] a) { return (Null(a[0]) ? "" : Text(a[0])) + (Null(a[1]) ? "" : Text(a[1])); }
        }

        // Jet's +: joins two texts, adds anything else; a Null gives Null.
        [SqliteFunction(Name = "JET_ADD", Arguments = 2, FuncType = FunctionType.Scalar)]
        private sealed class Add : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0]) || Null(a[1])) return null;
                if (a[0] is string && a[1] is string) return (string)a[0] + (string)a[1];
                double x, y;
                if (!TryNumber(a[0], out x) || !TryNumber(a[1], out y)) return Text(a[0]) + Text(a[1]);
                if (a[0] is long && a[1] is long) return (long)a[0] + (long)a[1];
                return x + y;
            }
        }

        [SqliteFunction(Name = "JET_FIRST", Arguments = 1, FuncType = FunctionType.Aggregate)]
        private sealed class First : SqliteFunction
        {
            public override void Step(object[] a, int step, ref object context)
            {
                if (step == 1) context = new object[] { a[0] };
            }

            public override object Final(object context)
            {
                object v = context == null ? null : ((object[])context)[0];
                return v is DBNull ? null : v;
            }
        }
    }
}
