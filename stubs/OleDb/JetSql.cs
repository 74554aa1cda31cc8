// Stand-in for the Jet OLE DB provider: turns the Jet SQL that the program writes into SQLite SQL.
// Only the Jet constructs found in the program's SQL are turned: #date# literals, TOP n, & and +
// joins of text, the Jet functions it calls (renamed to JET_* functions, see JetFunctions.cs),
// ? and @name parameters (bound in order of appearance, names ignored), [a.b] names, Jet's
// [SELECT ...]. AS t subqueries, select-list aliases used in the same list, a 'dd/mm/yyyy' text
// compared with a date, and the DDL forms it uses (AUTOINCREMENT, MEMO, ADD COLUMN of several
// columns, ALTER COLUMN). IIf, True and False need nothing: SQLite has iif(), TRUE and FALSE.
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;

namespace System.Data.OleDb
{
    internal sealed class JetStatement
    {
        public List<string> Sql = new List<string>();
        public int ParameterCount;
        // The column that each parameter is written to or compared with, where the text tells it.
        public List<string> ParameterColumns = new List<string>();
        public List<string> Tables = new List<string>();
    }

    internal static class JetSql
    {
        private enum K { Str, Name, Word, Num, Param, Op }

        private sealed class Tok
        {
            public K Kind;
            public string Text;
            public Tok(K kind, string text) { Kind = kind; Text = text; }
            public bool Is(string s) { return string.Equals(Text, s, StringComparison.OrdinalIgnoreCase) && Kind != K.Str && Kind != K.Name; }
        }

        private static readonly HashSet<string> Functions = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "LEFT", "MID", "YEAR", "MONTH", "FORMAT", "DATEDIFF", "VAL", "ISDATE", "DATEVALUE", "NOW", "FIRST" };

        private static readonly HashSet<string> Keywords = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "HAVING", "BY", "GROUP", "ORDER", "SET", "VALUES",
          "LIKE", "BETWEEN", "IS", "IN", "AS", "DISTINCT", "UNION", "ALL", "JOIN", "INNER", "LEFT", "RIGHT",
          "OUTER", "INTO", "LIMIT", "ASC", "DESC", "INSERT", "UPDATE", "DELETE", "CASE", "WHEN", "THEN", "ELSE", "END" };

        private static readonly string[] TextTypes = { "TEXT", "VARCHAR", "CHAR", "LONGTEXT", "MEMO" };

        public static JetStatement Translate(string jet)
        {
            var st = new JetStatement();
            List<Tok> t = Lex(jet);
            while (t.Count > 0 && t[t.Count - 1].Is(";")) t.RemoveAt(t.Count - 1);
            // True and False pass through unchanged, so SQLite reads them as 1 and 0, where Jet's
            // True is -1. A Jet expression that compares a Yes/No value with -1 therefore gives
            // another result here.
            Words(t);
            for (int i = 0; i < t.Count; i++)
                if (t[i].Kind == K.Param) { t[i] = new Tok(K.Param, "@p" + st.ParameterCount); st.ParameterCount++; }
            Top(t);
            Aliases(t);
            Joins(t);
            foreach (Tok x in t)
                if (x.Kind == K.Word || x.Kind == K.Name) st.Tables.Add(Bare(x.Text));
            ParameterColumns(t, st);

            if (t.Count > 3 && t[0].Is("ALTER") && t[1].Is("TABLE"))
            {
                Tok table = t[2];
                if (t[3].Is("ADD") || t[3].Is("ALTER"))
                {
                    int at = t.Count > 4 && t[4].Is("COLUMN") ? 5 : 4;
                    foreach (List<Tok> def in SplitTop(t.GetRange(at, t.Count - at)))
                    {
                        if (def.Count == 0) continue;
                        if (t[3].Is("ADD"))
                            st.Sql.Add("ALTER TABLE " + table.Text + " ADD COLUMN " + Join(Column(def)));
                        else // SQLite keeps no declared sizes: only the column must exist, as in Jet.
                            st.Sql.Add("SELECT " + def[0].Text + " FROM " + table.Text + " LIMIT 0");
                    }
                    return st;
                }
            }
            if (t.Count > 2 && t[0].Is("CREATE") && t[1].Is("TABLE"))
            {
                int open = t.FindIndex(x => x.Is("("));
                if (open > 0 && t[t.Count - 1].Is(")"))
                {
                    var defs = new List<string>();
                    foreach (List<Tok> def in SplitTop(t.GetRange(open + 1, t.Count - open - 2)))
                        defs.Add(Join(Column(def)));
                    st.Sql.Add(Join(t.GetRange(0, open)) + " (" + string.Join(", ", defs) + ")");
                    return st;
                }
            }
            st.Sql.Add(Join(t));
            return st;
        }

        // ---- lexing -------------------------------------------------------------------------

        private static List<Tok> Lex(string s)
        {
            var t = new List<Tok>();
            int i = 0;
            while (i < s.Length)
            {
                char c = s[i];
                int start = i;
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '\'')
                {
                    i++;
                    while (i < s.Length && (s[i] != '\'' || (i + 1 < s.Length && s[i + 1] == '\'')))
                        i += s[i] == '\'' ? 2 : 1;
                    i++;
                    string lit = s.Substring(start, Math.Min(i, s.Length) - start);
                    DateTime d;
                    // Jet turns a text that is compared with a date into a date (dd/mm/yyyy here).
                    if (Regex.IsMatch(lit, @"^'\d{1,2}/\d{1,2}/\d{4}'$") &&
                        DateTime.TryParseExact(lit.Trim('\''), "d/M/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                        lit = "'" + JetFunctions.Iso(d) + "'";
                    t.Add(new Tok(K.Str, lit));
                }
                else if (c == '[')
                {
                    int depth = 0;
                    do { if (s[i] == '[') depth++; else if (s[i] == ']') depth--; i++; } while (i < s.Length && depth > 0);
                    string inner = s.Substring(start + 1, i - start - 2);
                    if (Regex.IsMatch(inner, @"^\s*SELECT\s", RegexOptions.IgnoreCase))
                    {
                        // Jet's [SELECT ...]. AS t is a subquery.
                        t.Add(new Tok(K.Op, "("));
                        t.AddRange(Lex(inner));
                        t.Add(new Tok(K.Op, ")"));
                        if (i < s.Length && s[i] == '.') i++;
                    }
                    else if (inner.Contains(".") && !inner.Contains(" "))
                    {
                        string[] parts = inner.Split('.');
                        for (int p = 0; p < parts.Length; p++)
                        {
                            if (p > 0) t.Add(new Tok(K.Op, "."));
                            t.Add(new Tok(K.Name, "[" + parts[p] + "]"));
                        }
                    }
                    else t.Add(new Tok(K.Name, "[" + inner + "]"));
                }
                else if (c == '#')
                {
                    int end = s.IndexOf('#', i + 1);
                    DateTime d;
                    if (end > 0 && JetDate(s.Substring(i + 1, end - i - 1), out d))
                    {
                        t.Add(new Tok(K.Str, "'" + JetFunctions.Iso(d) + "'"));
                        i = end + 1;
                    }
                    else { t.Add(new Tok(K.Op, "#")); i++; }
                }
                else if (c == '?') { t.Add(new Tok(K.Param, "?")); i++; }
                else if (c == '@' && i + 1 < s.Length && IsWordChar(s[i + 1]))
                {
                    i++;
                    while (i < s.Length && IsWordChar(s[i])) i++;
                    t.Add(new Tok(K.Param, s.Substring(start, i - start)));
                }
                else if (char.IsDigit(c))
                {
                    while (i < s.Length && (char.IsDigit(s[i]) || (s[i] == '.' && i + 1 < s.Length && char.IsDigit(s[i + 1])))) i++;
                    t.Add(new Tok(K.Num, s.Substring(start, i - start)));
                }
                else if (IsWordChar(c))
                {
                    while (i < s.Length && IsWordChar(s[i])) i++;
                    t.Add(new Tok(K.Word, s.Substring(start, i - start)));
                }
                else if ((c == '<' || c == '>' || c == '!') && i + 1 < s.Length && (s[i + 1] == '=' || (c == '<' && s[i + 1] == '>')))
                {
                    t.Add(new Tok(K.Op, s.Substring(i, 2)));
                    i += 2;
                }
                else { t.Add(new Tok(K.Op, c.ToString())); i++; }
            }
            return t;
        }

        private static bool IsWordChar(char c) { return char.IsLetterOrDigit(c) || c == '_'; }

        // #m/d/yyyy#, #yyyy/m/d# or #yyyy-m-d#, each with an optional time.
        private static bool JetDate(string s, out DateTime d)
        {
            string[] formats = { "M/d/yyyy", "M/d/yyyy H:m", "M/d/yyyy H:m:s", "M/d/yyyy h:m:s tt", "M/d/yyyy h:m tt",
                                 "yyyy/M/d", "yyyy/M/d H:m:s", "yyyy-M-d", "yyyy-M-d H:m:s", "M-d-yyyy", "H:m:s", "H:m" };
            return DateTime.TryParseExact(s.Trim(), formats, CultureInfo.InvariantCulture, DateTimeStyles.None, out d);
        }

        // ---- passes -------------------------------------------------------------------------

        // The Jet functions and a bare Now.
        private static void Words(List<Tok> t)
        {
            for (int i = 0; i < t.Count; i++)
            {
                Tok x = t[i];
                if (x.Kind != K.Word || (i > 0 && t[i - 1].Is("."))) continue;
                bool call = i + 1 < t.Count && t[i + 1].Is("(");
                if (call && Functions.Contains(x.Text)) t[i] = new Tok(K.Word, "JET_" + x.Text.ToUpperInvariant());
                else if (!call && x.Is("NOW"))
                {
                    t[i] = new Tok(K.Word, "JET_NOW");
                    t.Insert(i + 1, new Tok(K.Op, "("));
                    t.Insert(i + 2, new Tok(K.Op, ")"));
                }
            }
        }

        // SELECT [DISTINCT] TOP n ... becomes SELECT [DISTINCT] ... LIMIT n at the end of that select.
        private static void Top(List<Tok> t)
        {
            // Jet's TOP n also returns every row that ties with the nth row on the ORDER BY
            // columns. SQLite's LIMIT n stops at exactly n rows, so a TOP query with ties can
            // return fewer rows here than in Jet.
            for (int i = 0; i < t.Count; i++)
            {
                if (!t[i].Is("SELECT")) continue;
                int j = i + 1;
                if (j < t.Count && (t[j].Is("DISTINCT") || t[j].Is("ALL"))) j++;
                if (j + 1 >= t.Count || !t[j].Is("TOP") || t[j + 1].Kind != K.Num) continue;
                string n = t[j + 1].Text;
                t.RemoveRange(j, 2);
                int depth = 0, e = j;
                for (; e < t.Count; e++)
                {
                    if (t[e].Is("(")) depth++;
                    else if (t[e].Is(")")) { if (depth == 0) break; depth--; }
                    else if (t[e].Is(";") && depth == 0) break;
                }
                t.Insert(e, new Tok(K.Word, "LIMIT"));
                t.Insert(e + 1, new Tok(K.Num, n));
            }
        }

        // Jet lets a select list use the alias of an earlier item (SUM(a) AS X, X - 1 AS Y): the
        // alias is replaced there by the item's expression.
        private static void Aliases(List<Tok> t)
        {
            for (int i = 0; i < t.Count; i++)
            {
                if (!t[i].Is("SELECT")) continue;
                var alias = new Dictionary<string, List<Tok>>(StringComparer.OrdinalIgnoreCase);
                int depth = 0, item = i + 1;
                for (int j = i + 1; j < t.Count; j++)
                {
                    bool end = depth == 0 && (t[j].Is("FROM") || t[j].Is(")") || t[j].Is(";") || j == t.Count - 1);
                    if (t[j].Is("(")) depth++;
                    else if (t[j].Is(")")) depth--;
                    if (!end && !(depth == 0 && t[j].Is(","))) continue;
                    int last = j == t.Count - 1 && !t[j].Is(")") ? j : j - 1;
                    bool named = last - item >= 2 && t[last - 1].Is("AS");
                    for (int k = item; k <= (named ? last - 2 : last); k++)
                    {
                        List<Tok> expr;
                        if (t[k].Kind == K.Word && alias.TryGetValue(t[k].Text, out expr) && !t[k - 1].Is(".") &&
                            (k + 1 == t.Count || !(t[k + 1].Is("(") || t[k + 1].Is("."))))
                        {
                            t.RemoveAt(k);
                            t.InsertRange(k, expr);
                            int grow = expr.Count - 1;
                            last += grow; j += grow; k += grow;
                        }
                    }
                    if (named && !alias.ContainsKey(Bare(t[last].Text)))
                    {
                        var expr = new List<Tok> { new Tok(K.Op, "(") };
                        expr.AddRange(t.GetRange(item, last - 1 - item));
                        expr.Add(new Tok(K.Op, ")"));
                        alias[Bare(t[last].Text)] = expr;
                    }
                    if (end) break;
                    item = j + 1;
                }
            }
        }

        private static int Level(List<Tok> t, int i)
        {
            Tok x = t[i];
            // The operators \ (integer division), ^ and MOD are ranked here only for precedence.
            // They reach SQLite unchanged, and SQLite has none of these three operators.
            if (x.Is("*") || x.Is("/") || x.Is("\\") || x.Is("^") || x.Is("MOD")) return 1;
            if (x.Is("+") || x.Is("-")) return 2;
            if (x.Is("&")) return 3;
            return 0;
        }

        private static bool OperandEnd(Tok x)
        {
            return x.Kind == K.Str || x.Kind == K.Name || x.Kind == K.Num || x.Kind == K.Param || x.Is(")")
                || (x.Kind == K.Word && !Keywords.Contains(x.Text));
        }

        private static bool Binary(List<Tok> t, int i) { return i > 0 && Level(t, i) > 0 && OperandEnd(t[i - 1]); }

        // Jet's & joins text (a Null counts as ''), and its + joins two texts: both become functions
        // (JET_CAT, JET_ADD) over operands found by Jet's operator precedence.
        private static void Joins(List<Tok> t)
        {
            for (int k = 0; k < t.Count; k++)
            {
                if (!(t[k].Is("&") || t[k].Is("+")) || !Binary(t, k)) continue;
                int level = Level(t, k);
                int s = LeftStart(t, k, level), e = RightEnd(t, k, level);
                if (s < 0 || e >= t.Count) continue;
                var call = new List<Tok> { new Tok(K.Word, level == 3 ? "JET_CAT" : "JET_ADD"), new Tok(K.Op, "(") };
                call.AddRange(t.GetRange(s, k - s));
                call.Add(new Tok(K.Op, ","));
                call.AddRange(t.GetRange(k + 1, e - k));
                call.Add(new Tok(K.Op, ")"));
                t.RemoveRange(s, e - s + 1);
                t.InsertRange(s, call);
                k = s;
            }
        }

        private static int LeftStart(List<Tok> t, int k, int level)
        {
            int s = k - 1;
            while (true)
            {
                s = AtomStart(t, s);
                if (s <= 0) return s;
                if (Binary(t, s - 1) && Level(t, s - 1) <= level) { s -= 2; continue; }
                if (t[s - 1].Is("-") || t[s - 1].Is("+")) s--;
                return s;
            }
        }

        private static int AtomStart(List<Tok> t, int e)
        {
            if (e < 0) return -1;
            if (t[e].Is(")"))
            {
                int depth = 0;
                for (; e >= 0; e--)
                {
                    if (t[e].Is(")")) depth++;
                    else if (t[e].Is("(") && --depth == 0) break;
                }
                if (e > 0 && t[e - 1].Kind == K.Word && !Keywords.Contains(t[e - 1].Text)) e--;
                return e;
            }
            while (e >= 2 && t[e - 1].Is(".") && (t[e - 2].Kind == K.Word || t[e - 2].Kind == K.Name)) e -= 2;
            return e;
        }

        private static int RightEnd(List<Tok> t, int k, int level)
        {
            int e = k;
            while (true)
            {
                e++;
                while (e < t.Count && (t[e].Is("-") || t[e].Is("+"))) e++;
                e = AtomEnd(t, e);
                if (e + 1 < t.Count && Binary(t, e + 1) && Level(t, e + 1) < level) { e++; continue; }
                return e;
            }
        }

        private static int AtomEnd(List<Tok> t, int s)
        {
            if (s >= t.Count) return s;
            if (t[s].Kind == K.Word && s + 1 < t.Count && t[s + 1].Is("(")) s++;
            if (t[s].Is("("))
            {
                int depth = 0;
                for (; s < t.Count; s++)
                {
                    if (t[s].Is("(")) depth++;
                    else if (t[s].Is(")") && --depth == 0) break;
                }
                return s;
            }
            while (s + 2 < t.Count && t[s + 1].Is(".") && (t[s + 2].Kind == K.Word || t[s + 2].Kind == K.Name)) s += 2;
            return s;
        }

        // Which column each parameter meets: INSERT INTO t (c, ...) VALUES (?, ...), col = ?, col < ?,
        // col BETWEEN ? AND ?.
        private static void ParameterColumns(List<Tok> t, JetStatement st)
        {
            var byParam = new Dictionary<string, string>();
            if (t.Count > 3 && t[0].Is("INSERT") && t[1].Is("INTO") && t[3].Is("("))
            {
                int close = t.FindIndex(3, x => x.Is(")"));
                int values = close > 0 && close + 2 < t.Count && t[close + 1].Is("VALUES") && t[close + 2].Is("(") ? close + 3 : -1;
                if (values > 0)
                {
                    List<List<Tok>> cols = SplitTop(t.GetRange(4, close - 4));
                    int end = t.Count - 1;
                    List<List<Tok>> vals = SplitTop(t.GetRange(values, Math.Max(0, end - values)));
                    for (int i = 0; i < cols.Count && i < vals.Count; i++)
                        if (vals[i].Count == 1 && vals[i][0].Kind == K.Param && cols[i].Count > 0)
                            byParam[vals[i][0].Text] = Bare(cols[i][cols[i].Count - 1].Text);
                }
            }
            for (int i = 2; i < t.Count; i++)
            {
                if (t[i].Kind != K.Param || byParam.ContainsKey(t[i].Text)) continue;
                int op = i - 1;
                if (t[op].Is("AND") && i >= 4 && t[i - 2].Kind == K.Param && t[i - 3].Is("BETWEEN")) op = i - 3;
                if (new[] { "=", "<>", "<", ">", "<=", ">=", "BETWEEN" }.Any(o => t[op].Is(o)) && op > 0 &&
                    (t[op - 1].Kind == K.Word || t[op - 1].Kind == K.Name))
                    byParam[t[i].Text] = Bare(t[op - 1].Text);
            }
            for (int p = 0; p < st.ParameterCount; p++)
            {
                string col;
                st.ParameterColumns.Add(byParam.TryGetValue("@p" + p, out col) ? col : null);
            }
        }

        // ---- DDL ----------------------------------------------------------------------------

        // One column definition: AUTOINCREMENT/COUNTER become SQLite's counter; text types compare
        // without regard to case, as Jet's do; MEMO becomes LONGTEXT (its Jet synonym with text affinity).
        private static List<Tok> Column(List<Tok> def)
        {
            if (def.Count < 2 || def[0].Kind == K.Op) return def;
            var r = new List<Tok> { def[0] };
            Tok type = def[1];
            int i = 2;
            if (type.Is("AUTOINCREMENT") || type.Is("COUNTER"))
            {
                r.Add(new Tok(K.Word, "INTEGER PRIMARY KEY AUTOINCREMENT"));
                if (i + 1 < def.Count && def[i].Is("PRIMARY") && def[i + 1].Is("KEY")) i += 2;
            }
            else
            {
                r.Add(type.Is("MEMO") ? new Tok(K.Word, "LONGTEXT") : type);
                if (i < def.Count && def[i].Is("("))
                {
                    int close = def.FindIndex(i, x => x.Is(")"));
                    r.AddRange(def.GetRange(i, close - i + 1));
                    i = close + 1;
                }
                // SQLite's NOCASE folds only the ASCII letters A to Z, so accented letters such as
                // É and é still compare as different here. Jet compares these text columns without
                // regard to case for those letters too.
                if (Array.Exists(TextTypes, x => type.Is(x))) r.Add(new Tok(K.Word, "COLLATE NOCASE"));
            }
            r.AddRange(def.GetRange(i, def.Count - i));
            return r;
        }

        private static List<List<Tok>> SplitTop(List<Tok> t)
        {
            var parts = new List<List<Tok>> { new List<Tok>() };
            int depth = 0;
            foreach (Tok x in t)
            {
                if (x.Is("(")) depth++;
                else if (x.Is(")")) depth--;
                if (x.Is(",") && depth == 0) parts.Add(new List<Tok>());
                else parts[parts.Count - 1].Add(x);
            }
            return parts;
        }

        private static string Bare(string name) { return name.Trim('[', ']'); }

        private static string Join(List<Tok> t)
        {
            var sb = new Text.StringBuilder();
            foreach (Tok x in t)
            {
                if (sb.Length > 0) sb.Append(' ');
                sb.Append(x.Text);
            }
            return sb.ToString();
        }
    }
}
