// SQL Server stand-in: rewrites the T-SQL the suite sends into SQLite. It tokenizes (quotes, [names],
// comments, parentheses as groups), rewrites each statement, and throws NotSupportedException naming
// any construct it can't take.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServerStandIn
{
    enum K { Ws, Word, Str, Num, Param, Op, Comma, Dot, Semi, Group, Raw }

    sealed class N
    {
        public K Kind;
        public string Text;
        public List<N> Items;          // Group
        public List<string> Parts;     // dotted name, each part as written ("" for db..t)
        public char Type;              // 'T' text, 'D' date, 'N' number (Raw nodes)
        public N(K kind, string text) { Kind = kind; Text = text; }
        public bool Quoted => Kind == K.Word && Parts == null && (Text.StartsWith("[") || Text.StartsWith("\""));
        public bool Is(string w) => Kind == K.Word && Parts == null && !Quoted && string.Equals(Text, w, StringComparison.OrdinalIgnoreCase);
        public string Last => Bare(Parts == null ? Text : Parts[Parts.Count - 1]);
        public static string Bare(string s) => s.Length > 1 && (s[0] == '[' || s[0] == '"') ? s.Substring(1, s.Length - 2) : s;
        public override string ToString() => Kind == K.Group ? "(" + string.Concat(Items) + ")" : Parts != null ? string.Join(".", Parts) : Text;
    }

    sealed class TSql
    {
        readonly StandInConnection _c;
        readonly List<string> _attach = new List<string>();
        HashSet<string> _tables = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        bool _ddl;
        string _columns;

        public TSql(StandInConnection c) { _c = c; }

        static NotSupportedException NS(string what) => new NotSupportedException("SQL Server stand-in: T-SQL construct not supported: " + what);

        static readonly HashSet<string> Keywords = new HashSet<string>(StringComparer.OrdinalIgnoreCase) {
            "SELECT","FROM","WHERE","AND","OR","NOT","ON","JOIN","INNER","LEFT","RIGHT","OUTER","FULL","CROSS","GROUP","ORDER","BY","HAVING",
            "UNION","ALL","EXCEPT","INTERSECT","AS","CASE","WHEN","THEN","ELSE","END","IS","NULL","IN","LIKE","BETWEEN","EXISTS","SET","VALUES",
            "INTO","UPDATE","DELETE","INSERT","DISTINCT","TOP","WITH","ASC","DESC","LIMIT","ESCAPE","COLLATE" };
        static readonly HashSet<string> Hints = new HashSet<string>(StringComparer.OrdinalIgnoreCase) {
            "NOLOCK","READUNCOMMITTED","UPDLOCK","ROWLOCK","PAGLOCK","TABLOCK","TABLOCKX","HOLDLOCK","READPAST","XLOCK","NOWAIT",
            "SERIALIZABLE","READCOMMITTED","REPEATABLEREAD","INDEX","FORCESEEK" };
        static readonly HashSet<string> Unsupported = new HashSet<string>(StringComparer.OrdinalIgnoreCase) {
            "STR","REPLICATE","SPACE","STUFF","OBJECT_ID","STRING_SPLIT",
            "TRY_CONVERT","TRY_CAST","PARSE","CHOOSE","EOMONTH","DATEFROMPARTS","DATENAME","OPENQUERY","OPENROWSET","PIVOT","UNPIVOT","APPLY" };

        /// <summary>{translated SQL, "D" when it changes the schema, databases to attach separated by ';', types of the first SELECT's columns (ColumnTypes)}.</summary>
        public string[] Translate(string sql)
        {
            var outp = new List<string>();
            foreach (var batch in Regex.Split(sql ?? "", @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                foreach (var st in StatementsOf(Tokenize(batch)))
                {
                    Trim(st);
                    if (st.Count > 1 && st[0].Kind == K.Word && st[1].Kind == K.Op && st[1].Text == ":") { st.RemoveRange(0, 2); Trim(st); } // a label
                    if (st.Count == 0) continue;
                    var text = Text(st);
                    try { outp.AddRange(Statement(st)); }
                    catch (Exception e) when (!(e is NotSupportedException)) { throw NS("statement not understood: " + (text.Length > 80 ? text.Substring(0, 80) + "..." : text)); }
                }
            return new[] { string.Join(";\n", outp), _ddl ? "D" : "", string.Join(";", _attach), _columns ?? "" };
        }

        /// <summary>The statements of a script, each as its own T-SQL text.</summary>
        public static List<string> Statements(string sql)
        {
            var outp = new List<string>();
            foreach (var batch in Regex.Split(sql ?? "", @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                foreach (var st in StatementsOf(Tokenize(batch)))
                {
                    Trim(st);
                    if (st.Count > 0) outp.Add(Text(st));
                }
            return outp;
        }

        // ---------------------------------------------------------------- tokens
        static List<N> Tokenize(string s)
        {
            var stack = new Stack<List<N>>();
            var cur = new List<N>();
            int i = 0;
            while (i < s.Length)
            {
                char c = s[i];
                int j = i + 1;
                if (char.IsWhiteSpace(c))
                {
                    while (j < s.Length && char.IsWhiteSpace(s[j])) j++;
                    cur.Add(new N(K.Ws, " "));
                }
                else if (c == '-' && j < s.Length && s[j] == '-')
                {
                    while (j < s.Length && s[j] != '\n') j++;
                    cur.Add(new N(K.Ws, " "));
                }
                else if (c == '/' && j < s.Length && s[j] == '*')
                {
                    j = s.IndexOf("*/", j + 1, StringComparison.Ordinal);
                    j = j < 0 ? s.Length : j + 2;
                    cur.Add(new N(K.Ws, " "));
                }
                else if (c == '\'' || ((c == 'N' || c == 'n') && j < s.Length && s[j] == '\''))
                {
                    int k = c == '\'' ? i : j;
                    j = k + 1;
                    while (j < s.Length && !(s[j] == '\'' && (j + 1 >= s.Length || s[j + 1] != '\''))) j += s[j] == '\'' ? 2 : 1;
                    j = Math.Min(j + 1, s.Length);
                    cur.Add(new N(K.Str, s.Substring(k, j - k)));
                }
                else if (c == '[' || c == '"')
                {
                    var close = c == '[' ? ']' : '"';
                    while (j < s.Length && s[j] != close) j++;
                    j = Math.Min(j + 1, s.Length);
                    cur.Add(new N(K.Word, s.Substring(i, j - i)));
                }
                else if (char.IsLetter(c) || c == '_' || c == '#')
                {
                    if (cur.Count > 0 && cur[cur.Count - 1].Kind == K.Num) cur.Add(new N(K.Ws, " ")); // 501ORDER: a number, then a word
                    while (j < s.Length && (char.IsLetterOrDigit(s[j]) || s[j] == '_' || s[j] == '$' || s[j] == '#' || s[j] == '@')) j++;
                    cur.Add(new N(K.Word, s.Substring(i, j - i)));
                }
                else if (char.IsDigit(c) || (c == '.' && j < s.Length && char.IsDigit(s[j])))
                {
                    while (j < s.Length && (char.IsDigit(s[j]) || s[j] == '.' ||
                           ((s[j] == 'e' || s[j] == 'E') && j + 1 < s.Length && (char.IsDigit(s[j + 1]) || s[j + 1] == '-' || s[j + 1] == '+')) ||
                           ((s[j] == '-' || s[j] == '+') && (s[j - 1] == 'e' || s[j - 1] == 'E')))) j++;
                    cur.Add(new N(K.Num, s.Substring(i, j - i)));
                }
                else if (c == '@')
                {
                    while (j < s.Length && (char.IsLetterOrDigit(s[j]) || s[j] == '_' || s[j] == '@')) j++;
                    cur.Add(new N(K.Param, s.Substring(i, j - i)));
                }
                else if (c == '(') { stack.Push(cur); cur = new List<N>(); }
                else if (c == ')')
                {
                    if (stack.Count == 0) throw NS("unbalanced )");
                    var g = new N(K.Group, "") { Items = cur };
                    cur = stack.Pop();
                    cur.Add(g);
                }
                else if (c == ',') cur.Add(new N(K.Comma, ","));
                else if (c == ';') cur.Add(new N(K.Semi, ";"));
                else if (c == '.') cur.Add(new N(K.Dot, "."));
                else
                {
                    var two = j < s.Length ? s.Substring(i, 2) : "";
                    if (two == "<=" || two == ">=" || two == "<>" || two == "!=" || two == "||" || two == "!<" || two == "!>") j++;
                    cur.Add(new N(K.Op, s.Substring(i, j - i)));
                }
                i = j;
            }
            if (stack.Count > 0) throw NS("unbalanced (");
            MergeNames(cur);
            return cur;
        }

        /// <summary>a.b, db..t, db.dbo.t, a.* become one Word with Parts.</summary>
        static void MergeNames(List<N> l)
        {
            for (int i = 0; i < l.Count; i++)
            {
                if (l[i].Kind == K.Group) { MergeNames(l[i].Items); continue; }
                if (l[i].Kind != K.Word || i + 1 >= l.Count || l[i + 1].Kind != K.Dot) continue;
                var parts = new List<string> { l[i].Text };
                int j = i + 1;
                while (j < l.Count && l[j].Kind == K.Dot)
                {
                    j++;
                    if (j < l.Count && (l[j].Kind == K.Word || (l[j].Kind == K.Op && l[j].Text == "*"))) { parts.Add(l[j].Text); j++; }
                    else if (j < l.Count && l[j].Kind == K.Dot) parts.Add("");
                    else break;
                }
                l.RemoveRange(i, j - i);
                l.Insert(i, new N(K.Word, string.Join(".", parts)) { Parts = parts });
            }
        }

        static List<List<N>> Split(List<N> l, K kind)
        {
            var r = new List<List<N>> { new List<N>() };
            foreach (var n in l) if (n.Kind == kind) r.Add(new List<N>()); else r[r.Count - 1].Add(n);
            return r;
        }

        /// <summary>The statements of a batch: each ends at ';' or, as T-SQL needs none, where an INSERT, UPDATE or DELETE begins after one of those.</summary>
        static IEnumerable<List<N>> StatementsOf(List<N> batch)
        {
            foreach (var st in Split(batch, K.Semi))
            {
                var cur = new List<N>();
                foreach (var n in st)
                {
                    var first = cur.FirstOrDefault(x => x.Kind != K.Ws);
                    if (IsDml(n) && first != null && IsDml(first)) { yield return cur; cur = new List<N>(); }
                    cur.Add(n);
                }
                yield return cur;
            }
        }

        static bool IsDml(N n) => n.Is("INSERT") || n.Is("UPDATE") || n.Is("DELETE");

        static void Trim(List<N> l)
        {
            while (l.Count > 0 && l[0].Kind == K.Ws) l.RemoveAt(0);
            while (l.Count > 0 && l[l.Count - 1].Kind == K.Ws) l.RemoveAt(l.Count - 1);
        }

        static int Next(List<N> l, int i)
        {
            for (int j = i + 1; j < l.Count; j++) if (l[j].Kind != K.Ws) return j;
            return -1;
        }

        static int Prev(List<N> l, int i)
        {
            for (int j = i - 1; j >= 0; j--) if (l[j].Kind != K.Ws) return j;
            return -1;
        }

        static int Find(List<N> l, int from, params string[] words)
        {
            for (int j = Math.Max(from, 0); j < l.Count; j++) foreach (var w in words) if (l[j].Is(w)) return j;
            return -1;
        }

        static string Text(IEnumerable<N> l) => string.Concat(l).Trim();
        static string Text(List<N> l, int a, int b) => Text(l.Skip(a).Take(Math.Max(0, b - a)));
        static N Raw(string text, char type = '\0') => new N(K.Raw, text) { Type = type };

        // ---------------------------------------------------------------- statements
        IEnumerable<string> Statement(List<N> st)
        {
            _tables = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            Collect(st);
            Divisions(st);
            var first = st[0].Kind == K.Word ? N.Bare(st[0].Text).ToUpperInvariant() : "";
            switch (first)
            {
                // Every SET and PRINT statement yields nothing here, so session options such as
                // SET NOCOUNT or SET IDENTITY_INSERT and variable assignments have no effect, and
                // no message is sent, whereas SQL Server applies or prints them.
                case "SET": case "PRINT": return new string[0];
                // Stored procedure calls, variables, control flow (IF, WHILE, GOTO, RETURN),
                // MERGE, permission statements, RAISERROR, BULK INSERT and DBCC are refused with
                // NotSupportedException in this stub, where SQL Server runs them.
                case "USE": case "EXEC": case "EXECUTE": case "DECLARE": case "IF": case "WHILE": case "MERGE": case "RESTORE":
                case "GRANT": case "DENY": case "REVOKE": case "RAISERROR": case "BULK": case "DBCC": case "RETURN": case "GOTO":
                    throw NS(first);
                // Options after the file name, such as WITH INIT or COMPRESSION, are not read. The
                // target file is deleted and a fresh copy is written, while SQL Server's BACKUP
                // appends a new backup set to an existing file unless WITH INIT is given.
                case "BACKUP": // BACKUP DATABASE db TO DISK = 'file': SQLite writes a copy of the database into the file
                    int d = Next(st, 0), disk = st.FindIndex(x => x.Kind == K.Str);
                    if (!st[d].Is("DATABASE") || disk < 0) throw NS(first);
                    var bd = N.Bare(st[Next(st, d)].Text);
                    if (!bd.Equals(_c.Database, StringComparison.OrdinalIgnoreCase) && !_attach.Contains(bd)) _attach.Add(bd);
                    _ddl = true;
                    System.IO.File.Delete(st[disk].Text.Substring(1, st[disk].Text.Length - 2).Replace("''", "'")); // written anew, as SQLite writes into no existing file
                    return new[] { "VACUUM " + (bd.Equals(_c.Database, StringComparison.OrdinalIgnoreCase) ? "main" : "[" + bd + "]") + " INTO " + st[disk] };
                // BEGIN ... END blocks are refused here. A transaction name after TRAN is dropped,
                // so the statement runs as a plain BEGIN, COMMIT or ROLLBACK and does not name a
                // transaction as SQL Server's does.
                case "BEGIN": case "COMMIT": case "ROLLBACK":
                    if (Next(st, 0) >= 0 && !st[Next(st, 0)].Is("TRAN") && !st[Next(st, 0)].Is("TRANSACTION")) throw NS(first + " block");
                    return new[] { first };
                // TRUNCATE TABLE becomes a DELETE, which leaves the AUTOINCREMENT counter as it
                // is. SQL Server's TRUNCATE TABLE resets an identity column to its seed, so ids
                // after a truncate differ from SQL Server's.
                case "TRUNCATE":
                    int t = Next(st, Find(st, 0, "TABLE"));
                    Rewrite(st);
                    return new[] { "DELETE FROM " + st[t] };
            }
            Rewrite(st);
            switch (first)
            {
                case "SELECT":
                    // SELECT ... INTO a new table is refused here, although SQL Server creates and
                    // fills the table.
                    if (Find(st, 0, "INTO") >= 0) throw NS("SELECT ... INTO");
                    break;
                case "INSERT":
                    if (!st[Next(st, 0)].Is("INTO")) st.Insert(1, new N(K.Raw, " INTO"));
                    InsertDates(st);
                    break;
                case "UPDATE": return new[] { Update(st) };
                case "DELETE": return new[] { Delete(st) };
                case "CREATE": _ddl = true; return new[] { Create(st) };
                case "ALTER": _ddl = true; return Alter(st);
                case "DROP":
                    _ddl = true;
                    if (st[Next(st, 0)].Is("INDEX") && Find(st, 0, "ON") > 0) return new[] { Text(st, 0, Find(st, 0, "ON")) };
                    break;
                case "WITH": break;
                default: throw NS(first == "" ? Text(st) : first);
            }
            if (first == "SELECT" || first == "WITH") { OrderByQualify(st); _columns = _columns ?? ColumnTypes(st); }
            return new[] { Text(st) };
        }

        /// <summary>Names of tables of this database that the statement mentions, for the column types.</summary>
        void Collect(List<N> l)
        {
            foreach (var n in l)
                if (n.Kind == K.Group) Collect(n.Items);
                else if (n.Kind == K.Word && !Keywords.Contains(n.Text) && _c.IsTable(n.Last)) _tables.Add(n.Last);
        }

        // ---------------------------------------------------------------- expressions
        /// <summary>
        /// SQL Server divides as decimal when a side is decimal; SQLite keeps whole values of DECIMAL columns
        /// as integers and would make 91/6 15. A '/' whose term or divisor names a decimal column multiplies by 1.0 first.
        /// </summary>
        void Divisions(List<N> l)
        {
            bool Dec(N n) => n.Kind == K.Group ? n.Items.Any(Dec) : n.Kind == K.Word && !Keywords.Contains(n.Text) && _c.ColumnKind(n.Last, _tables) == 'F';
            for (int i = 0; i < l.Count; i++)
            {
                if (l[i].Kind == K.Group) Divisions(l[i].Items);
                if (l[i].Kind != K.Op || l[i].Text != "/") continue;
                int r = Next(l, i), g = r < 0 ? -1 : Next(l, r);
                bool dec = r >= 0 && (Dec(l[r]) || (l[r].Kind == K.Word && g >= 0 && l[g].Kind == K.Group && Dec(l[g])));
                for (int j = i - 1; j >= 0 && !dec && (l[j].Kind == K.Ws || l[j].Kind == K.Group || l[j].Kind == K.Num || (l[j].Kind == K.Op && (l[j].Text == "*" || l[j].Text == "/")) ||
                                                        (l[j].Kind == K.Word && !Keywords.Contains(l[j].Text))); j--) dec = Dec(l[j]);
                if (dec) l[i].Text = "*1.0/";
            }
        }

        void Rewrite(List<N> l)
        {
            foreach (var n in l) if (n.Kind == K.Group) Rewrite(n.Items);
            bool xml = false;
            for (int i = 0; i < l.Count; i++)
            {
                var n = l[i];
                if (n.Kind == K.Word && n.Parts != null) MapName(n);
                else if (n.Kind == K.Word && n.Text.StartsWith("#")) throw NS("temporary table " + n.Text);
                else if (n.Is("FOR") && Next(l, i) > 0 && l[Next(l, i)].Is("XML") && XmlPath(l, i)) { l.RemoveRange(i, l.Count - i); xml = true; }
                else if (n.Kind == K.Word && (n.Is("FOR") && Next(l, i) > 0 && l[Next(l, i)].Is("XML") || n.Is("OUTPUT") || n.Is("APPLY") || n.Is("PIVOT") || n.Is("UNPIVOT")))
                    throw NS(n.Text.ToUpperInvariant() + (n.Is("FOR") ? " XML" : ""));
                else if (n.Is("OPTION") && Next(l, i) > 0 && l[Next(l, i)].Kind == K.Group) { l.RemoveRange(i, Next(l, i) - i + 1); i--; } // query hints
                else if (n.Kind == K.Param && n.Text.StartsWith("@@"))
                {
                    switch (n.Text.ToUpperInvariant())
                    {
                        // Within a single connection, @@IDENTITY, SCOPE_IDENTITY and IDENT_CURRENT
                        // all become the last inserted rowid of that connection.
                        case "@@IDENTITY": l[i] = Raw("last_insert_rowid()", 'N'); break;
                        // SQLite's changes() counts only the rows of the most recent INSERT,
                        // UPDATE or DELETE, whereas @@ROWCOUNT is set by every statement,
                        // including the row count of a SELECT.
                        case "@@ROWCOUNT": l[i] = Raw("changes()", 'N'); break;
                        // @@VERSION gives SQLite's bare version number rather than SQL Server's
                        // descriptive version text.
                        case "@@VERSION": l[i] = Raw("sqlite_version()", 'T'); break;
                        default: throw NS(n.Text);
                    }
                }
            }
            RemoveHints(l);
            ValuesTables(l);
            Functions(l);
            Top(l);
            DateLiterals(l);
            Chains(l, false);
            Chains(l, true);
            if (xml) ForXmlPath(l);
        }

        /// <summary>Whether FOR at i ends the statement as FOR XML PATH('').</summary>
        static bool XmlPath(List<N> l, int i)
        {
            int p = Next(l, Next(l, i)), g = p < 0 ? -1 : Next(l, p);
            return g > 0 && l[p].Is("PATH") && l[g].Kind == K.Group && Text(l[g].Items) == "''" && Next(l, g) < 0;
        }

        /// <summary>
        /// SELECT ... FOR XML PATH(''): one text of the rows in turn, each column's value with &amp; &lt; &gt; encoded and wrapped
        /// in an element named by its alias (a plain column by its name, an unnamed expression in none); a NULL value is left out.
        /// </summary>
        void ForXmlPath(List<N> l)
        {
            int s = Find(l, 0, "SELECT"), f = Find(l, s, "FROM"), e = f < 0 ? l.Count : f;
            if (s < 0 || l[Next(l, s)].Is("DISTINCT")) throw NS("FOR XML");
            var cols = Split(l.GetRange(s + 1, e - s - 1), K.Comma);
            var rows = new List<string>();
            foreach (var c in cols)
            {
                Trim(c);
                var at = Atoms(c, true);
                var a = c[at[at.Count - 1][0]];
                string tag = null;
                if (at.Count > 1 && at[at.Count - 1][0] == at[at.Count - 1][1] && a.Kind == K.Word && a.Parts == null && (a.Quoted || !Keywords.Contains(a.Text)) &&
                    !(at[at.Count - 2][0] == at[at.Count - 2][1] && c[at[at.Count - 2][0]].Kind == K.Op))
                {
                    tag = N.Bare(a.Text);
                    c.RemoveRange(at[at.Count - 1][0], c.Count - at[at.Count - 1][0]);
                    Trim(c);
                    if (c[c.Count - 1].Is("AS")) c.RemoveAt(c.Count - 1);
                }
                else if (at.Count == 1 && a.Kind == K.Word && !Keywords.Contains(a.Text)) tag = a.Last;
                var v = "replace(replace(replace(" + Text(c) + ",'&','&amp;'),'<','&lt;'),'>','&gt;')";
                if (tag != null) v = "'<" + tag + ">'||" + v + "||'</" + tag + ">'";
                rows.Add(cols.Count > 1 ? "ifnull(" + v + ",'')" : v);
            }
            l.RemoveRange(s + 1, e - s - 1);
            l.Insert(s + 1, Raw(" group_concat(" + string.Join("||", rows) + ",'') ", 'T'));
        }

        /// <summary>db..t and db.dbo.t: the table itself in the current database, db.t (attached) in another; dbo.t: t.</summary>
        void MapName(N n)
        {
            var p = n.Parts;
            // Four-part names through linked servers are refused. A three-part name for another
            // database attaches that database as a separate SQLite file.
            if (p.Count == 4) throw NS("four-part name " + n);
            if (p.Count == 3)
            {
                var db = N.Bare(p[0]);
                if (string.Equals(db, _c.Database, StringComparison.OrdinalIgnoreCase)) n.Parts = new List<string> { p[2] };
                else { n.Parts = new List<string> { "[" + db + "]", p[2] }; if (!_attach.Contains(db)) _attach.Add(db); }
            }
            else if (p.Count == 2 && string.Equals(N.Bare(p[0]), "dbo", StringComparison.OrdinalIgnoreCase)) n.Parts = new List<string> { p[1] };
            if (n.Parts.Count == 1) { n.Text = n.Parts[0]; n.Parts = null; }
        }

        static bool OnlyHints(List<N> items) =>
            items.Any(x => x.Kind == K.Word) && items.All(x => x.Kind == K.Ws || x.Kind == K.Comma || x.Kind == K.Group || x.Kind == K.Op ||
                                                               x.Kind == K.Num || (x.Kind == K.Word && Hints.Contains(x.Text)));

        static void RemoveHints(List<N> l)
        {
            for (int i = 0; i < l.Count; i++)
            {
                if (l[i].Kind != K.Group || !OnlyHints(l[i].Items)) continue;
                int p = Prev(l, i);
                if (p >= 0 && l[p].Is("WITH")) { l.RemoveRange(p, i - p + 1); i = p - 1; }
                else if (p >= 0 && l[p].Kind == K.Word && !Keywords.Contains(l[p].Text)) { l.RemoveAt(i); i--; }
            }
        }

        /// <summary>
        /// ORDER BY x where the select list has t.x unaliased: SQL Server takes the output column, SQLite
        /// finds x ambiguous when another table has it too; ORDER BY t.x.
        /// </summary>
        static void OrderByQualify(List<N> l)
        {
            int o = -1, s = -1;
            for (int i = 0; i < l.Count; i++) if (l[i].Is("ORDER") && Next(l, i) > 0 && l[Next(l, i)].Is("BY")) o = i;
            for (int i = o - 1; i >= 0 && s < 0; i--) if (l[i].Is("SELECT")) s = i;
            int f = s < 0 ? -1 : Find(l, s, "FROM");
            if (f < 0 || f > o) return;
            var cols = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (var item in Split(l.GetRange(s + 1, f - s - 1), K.Comma))
            {
                Trim(item);
                if (item.Count == 1 && item[0].Parts != null && item[0].Parts.Count == 2) cols[item[0].Last] = item[0].ToString();
            }
            for (int i = Next(l, o) + 1; i < l.Count; i++)
                if (l[i].Kind == K.Word && l[i].Parts == null && cols.TryGetValue(N.Bare(l[i].Text), out var q)) l[i] = Raw(q);
        }

        /// <summary>(VALUES (a, b), (c, d)) AS t(x, y): (SELECT a AS x, b AS y UNION ALL SELECT c, d) AS t.</summary>
        static void ValuesTables(List<N> l)
        {
            for (int i = 0; i < l.Count; i++)
            {
                if (l[i].Kind != K.Group || l[i].Items.Count == 0 || !l[i].Items[Math.Max(0, Next(l[i].Items, -1))].Is("VALUES")) continue;
                int j = Next(l, i);
                if (j > 0 && l[j].Is("AS")) j = Next(l, j);
                int k = j > 0 ? Next(l, j) : -1;
                if (k < 0 || l[k].Kind != K.Group) continue;
                var cols = Args(l[k]).Select(Text).ToList();
                var items = l[i].Items.Skip(Next(l[i].Items, -1) + 1).ToList();
                var rows = Split(items, K.Comma).Select(r => { Trim(r); return Args(r[0]).Select(Text).ToList(); }).ToList();
                var sel = string.Join(" UNION ALL ", rows.Select((r, n) => "SELECT " + string.Join(", ", r.Select((v, c) => n == 0 ? v + " AS " + cols[c] : v))));
                l.RemoveAt(k);
                l[i] = Raw("(" + sel + ")");
            }
        }

        static List<List<N>> Args(N group)
        {
            var a = Split(group.Items, K.Comma);
            foreach (var x in a) Trim(x);
            return a.Count == 1 && a[0].Count == 0 ? new List<List<N>>() : a;
        }

        static readonly string[] TableContext = { "INTO", "TABLE", "FROM", "JOIN", "UPDATE", "VIEW", "INDEX", "ON", "REFERENCES", "EXISTS" };

        void Functions(List<N> l)
        {
            for (int i = 0; i < l.Count; i++)
            {
                if (l[i].Kind != K.Word || l[i].Parts != null || l[i].Quoted) continue;
                int g = Next(l, i);
                if (g < 0 || l[g].Kind != K.Group) continue;
                int p = Prev(l, i);
                if (p >= 0 && TableContext.Any(w => l[p].Is(w))) continue;
                var r = Call(l[i].Text.ToUpperInvariant(), l[g]);
                if (r == null) continue;
                l.RemoveRange(i, g - i + 1);
                l.Insert(i, r);
            }
        }

        /// <summary>The SQLite form of a T-SQL function call, or null to leave it as it is.</summary>
        N Call(string name, N group)
        {
            var a = Args(group);
            string A(int k) => Text(a[k]);
            if (Unsupported.Contains(name)) throw NS(name);
            switch (name)
            {
                case "GETDATE": case "SYSDATETIME": case "CURRENT_TIMESTAMP": return Raw("GETDATE()", 'D');
                case "GETUTCDATE": case "SYSUTCDATETIME": return Raw("datetime('now')", 'D');
                case "ISNULL": return Raw("ifnull(" + A(0) + "," + A(1) + ")", TypeOf(a[0]));
                case "LEN": return Raw("length(rtrim(" + A(0) + "))", 'N');
                // SQLite's length() counts characters of a text value, whereas DATALENGTH counts
                // bytes, two per character for nvarchar. Results therefore differ for Unicode
                // columns and for text with trailing spaces.
                case "DATALENGTH": return Raw("length(" + A(0) + ")", 'N');
                case "SUBSTRING": return Raw("substr(" + string.Join(",", a.Select(Text)) + ")", 'T');
                case "CHARINDEX":
                    // The optional start position of CHARINDEX is refused. SQLite's instr compares
                    // exactly, whereas CHARINDEX follows the collation, which is case-insensitive
                    // under SQL Server's default collation.
                    if (a.Count > 2) throw NS("CHARINDEX with a start");
                    return Raw("instr(" + A(1) + "," + A(0) + ")", 'N');
                case "PATINDEX":
                    {
                        var pat = A(0);
                        // PATINDEX is taken only with a pattern of the form '%literal%' with no
                        // wildcards inside, and it becomes a plain substring search. Any other
                        // pattern is refused.
                        if (!Regex.IsMatch(pat, "^'%[^%_\\[']+%'$")) throw NS("PATINDEX with pattern " + pat);
                        return Raw("instr(" + A(1) + ",'" + pat.Substring(2, pat.Length - 4) + "')", 'N');
                    }
                case "STRING_AGG": return Raw("group_concat(" + A(0) + "," + A(1) + ")", 'T');
                case "LEFT": return Raw("TSQL_LEFT(" + A(0) + "," + A(1) + ")", 'T');
                case "RIGHT": return Raw("TSQL_RIGHT(" + A(0) + "," + A(1) + ")", 'T');
                case "DATEADD": case "DATEDIFF": case "DATEPART":
                    return Raw(name + "('" + N.Bare(A(0)) + "'," + string.Join(",", a.Skip(1).Select(Text)) + ")", name == "DATEADD" ? 'D' : 'N');
                // IDENT_CURRENT's table argument is ignored, so it gives the connection's last
                // inserted rowid whatever table it names, not that table's last identity value.
                case "SCOPE_IDENTITY": case "IDENT_CURRENT": return Raw("last_insert_rowid()", 'N');
                // NEWID gives 32 lowercase hex digits without hyphens, not SQL Server's uppercase
                // 8-4-4-4-12 uniqueidentifier form.
                case "NEWID": return Raw("lower(hex(randomblob(16)))", 'T');
                // DB_NAME always gives the connection's database and ignores a database id
                // argument.
                case "DB_NAME": return Raw("'" + _c.Database.Replace("'", "''") + "'", 'T');
                case "HOST_NAME": return Raw("'" + Environment.MachineName.Replace("'", "''") + "'", 'T');
                // The login and user functions give the operating system user name, not the SQL
                // Server login or database user.
                case "SUSER_SNAME": case "SUSER_NAME": case "USER_NAME": return Raw("'" + Environment.UserName.Replace("'", "''") + "'", 'T');
                // APP_NAME always gives empty text here, not the application name the client sent
                // when connecting.
                case "APP_NAME": return Raw("''", 'T');
                case "ROUND":
                    // ROUND's third argument, which makes SQL Server truncate instead of round, is
                    // refused.
                    if (a.Count > 2) throw NS("ROUND with a function argument");
                    return null;
                case "CAST":
                    {
                        int k = Find(group.Items, 0, "AS");
                        if (k < 0) throw NS("CAST without AS");
                        var expr = group.Items.Take(k).ToList(); Trim(expr);
                        var type = group.Items.Skip(k + 1).ToList(); Trim(type);
                        return Convert(type, expr, null);
                    }
                case "CONVERT":
                    return Convert(a[0], a[1], a.Count > 2 ? A(2) : null);
            }
            return null;
        }

        /// <summary>CAST/CONVERT of expr to a T-SQL type.</summary>
        N Convert(List<N> type, List<N> expr, string style)
        {
            var tn = N.Bare(type[0].Text).ToUpperInvariant();
            var len = type.FirstOrDefault(x => x.Kind == K.Group);
            var e = Text(expr);
            var st = string.IsNullOrEmpty(style) ? "0" : style;
            switch (tn)
            {
                case "DATE": case "DATETIME": case "SMALLDATETIME": case "DATETIME2":
                    var only = tn == "DATE" ? 1 : 0;
                    if (expr.Count == 1 && expr[0].Kind == K.Str && !expr[0].Text.StartsWith("N", StringComparison.OrdinalIgnoreCase))
                    {
                        var d = SqlServerStandIn.Functions.ToDate(expr[0].Text.Substring(1, expr[0].Text.Length - 2).Replace("''", "'"), long.Parse(st, CultureInfo.InvariantCulture));
                        if (d != null) return Raw("'" + SqlServerStandIn.Functions.Text(only == 1 ? d.Value.Date : d.Value) + "'", 'D');
                    }
                    return Raw("TSQL_DATETIME(" + e + "," + st + "," + only + ")", 'D');
                case "VARCHAR": case "NVARCHAR": case "CHAR": case "NCHAR": case "TEXT": case "NTEXT": case "SYSNAME": case "UNIQUEIDENTIFIER":
                    var s = "TSQL_STR(" + e + "," + st + ")";
                    var dec = expr.Count == 1 && expr[0].Kind == K.Raw ? Regex.Match(e, @"^ROUND\(CAST\(.* AS REAL\),(\d+)\)$") : Match.Empty; // a decimal's text shows its scale's places
                    if (dec.Success) s = "(CASE WHEN " + e + " IS NOT NULL THEN printf('%." + dec.Groups[1].Value + "f'," + e + ") END)";
                    // A length in parentheses truncates the text. Without a length nothing is cut,
                    // whereas SQL Server's CAST and CONVERT to varchar or char with no length cut
                    // at 30 characters.
                    if (len != null && int.TryParse(Text(len.Items), out var n)) s = "substr(" + s + ",1," + n + ")";
                    return Raw(s, 'T');
                case "INT": case "INTEGER": case "BIGINT": case "SMALLINT": case "TINYINT":
                    return Raw("CAST(" + e + " AS INTEGER)", 'N');
                // Text such as 'true' converts to 0 here because SQLite reads it as the number 0,
                // whereas SQL Server converts 'TRUE' to 1 and 'FALSE' to 0.
                case "BIT": return Raw("(CAST(" + e + " AS REAL)<>0)", 'N');
                case "FLOAT": case "REAL": case "MONEY": case "SMALLMONEY":
                    // MONEY and SMALLMONEY become floating point, not SQL Server's fixed
                    // four-decimal type, so sums can show binary rounding.
                    return Raw("CAST(" + e + " AS REAL)", 'F');
                case "DECIMAL": case "NUMERIC":
                    var ps = len == null ? new List<List<N>>() : Args(len);
                    var scale = ps.Count > 1 ? Text(ps[1]) : "0";
                    // The precision argument is ignored, so a value too large for it gives no
                    // arithmetic overflow error as in SQL Server. The value is held as floating
                    // point rounded to the scale, not as an exact decimal.
                    return Raw(scale == "0" ? "CAST(ROUND(CAST(" + e + " AS REAL)) AS INTEGER)" : "ROUND(CAST(" + e + " AS REAL)," + scale + ")", scale == "0" ? 'N' : 'F');
            }
            throw NS("CAST/CONVERT to " + tn);
        }

        /// <summary>SELECT [DISTINCT] TOP n ... becomes SELECT [DISTINCT] ... LIMIT n (in a subquery when a UNION follows).</summary>
        static void Top(List<N> l)
        {
            for (int i = 0; i < l.Count; i++)
            {
                if (!l[i].Is("SELECT")) continue;
                int t = Next(l, i);
                if (t > 0 && (l[t].Is("DISTINCT") || l[t].Is("ALL"))) t = Next(l, t);
                if (t < 0 || !l[t].Is("TOP")) continue;
                int c = Next(l, t);
                var count = l[c].Kind == K.Group ? Text(l[c].Items) : l[c].Text;
                int last = c;
                int pc = Next(l, c);
                bool percent = pc > 0 && l[pc].Is("PERCENT");
                if (percent) last = pc;
                int wt = Next(l, last);
                // TOP ... WITH TIES and TOP n PERCENT are refused, except TOP 100 PERCENT, which
                // is dropped without adding any LIMIT.
                if (wt > 0 && l[wt].Is("WITH") && Next(l, wt) > 0 && l[Next(l, wt)].Is("TIES")) throw NS("TOP ... WITH TIES");
                if (percent && count != "100") throw NS("TOP ... PERCENT");
                l.RemoveRange(t, last - t + 1);
                int end = i + 1;
                while (end < l.Count && !(l[end].Is("UNION") || l[end].Is("EXCEPT") || l[end].Is("INTERSECT"))) end++;
                if (percent) continue;
                if (l.Any(x => x.Is("UNION") || x.Is("EXCEPT") || x.Is("INTERSECT")))
                {
                    var body = Text(l, i, end);
                    l.RemoveRange(i, end - i);
                    l.Insert(i, Raw("SELECT * FROM (" + body + " LIMIT " + count + ") "));
                }
                else l.Insert(end, Raw(" LIMIT " + count));
            }
        }

        // ---------------------------------------------------------------- text dates
        /// <summary>A text literal compared with a date column (=, &lt;, BETWEEN ...) is written in the stored form, as SQL Server converts it.</summary>
        void DateLiterals(List<N> l)
        {
            var at = Atoms(l, false);
            for (int k = 1; k + 1 < at.Count; k++)
            {
                var n = l[at[k][0]];
                if (at[k][0] == at[k][1] && n.Kind == K.Op && Compare.Contains(n.Text)) { DateLiteral(l, at[k + 1], at[k - 1]); DateLiteral(l, at[k - 1], at[k + 1]); }
                else if (n.Is("BETWEEN") && k + 3 < at.Count) { DateLiteral(l, at[k + 1], at[k - 1]); DateLiteral(l, at[k + 3], at[k - 1]); }
            }
        }

        void DateLiteral(List<N> l, int[] lit, int[] col)
        {
            if (lit[0] != lit[1] || col[0] != col[1] || l[lit[0]].Kind != K.Str || l[col[0]].Kind != K.Word) return;
            var c = l[col[0]];
            if ((c.Parts == null && Keywords.Contains(c.Text)) || _c.ColumnKind(c.Last, _tables) != 'D') return;
            var t = l[lit[0]].Text;
            var d = SqlServerStandIn.Functions.ToDate(t.Substring(1, t.Length - 2).Replace("''", "'"));
            if (d != null) l[lit[0]] = Raw("'" + SqlServerStandIn.Functions.Text(d.Value) + "'", 'D');
        }

        /// <summary>INSERT INTO t (cols) VALUES (...): text literals going into date columns in the stored form.</summary>
        void InsertDates(List<N> st)
        {
            int cols = st.FindIndex(n => n.Kind == K.Group);
            int values = Find(st, 0, "VALUES");
            if (cols < 0 || values < cols) return;
            var names = Args(st[cols]).Select(a => a.Count == 1 && a[0].Kind == K.Word ? a[0] : null).ToList();
            for (int i = values + 1; i < st.Count; i++)
            {
                if (st[i].Kind != K.Group) continue;
                var vals = Split(st[i].Items, K.Comma);
                for (int k = 0; k < vals.Count && k < names.Count; k++)
                {
                    var v = vals[k];
                    int j = v.FindIndex(n => n.Kind != K.Ws);
                    if (names[k] == null || j < 0 || v.Count(n => n.Kind != K.Ws) != 1) continue;
                    var tmp = new List<N> { v[j], names[k] };
                    DateLiteral(tmp, new[] { 0, 0 }, new[] { 1, 1 });
                    if (tmp[0] != v[j]) st[i].Items[st[i].Items.IndexOf(v[j])] = tmp[0];
                }
            }
        }

        // ---------------------------------------------------------------- + chains: string concatenation and date arithmetic
        static readonly HashSet<string> Compare = new HashSet<string> { "=", "<", ">", "<=", ">=", "<>", "!=", "!<", "!>" };
        static readonly HashSet<string> CaseWords = new HashSet<string>(StringComparer.OrdinalIgnoreCase) { "CASE", "WHEN", "THEN", "ELSE", "END" };

        /// <summary>Non-blank atoms of a list: a call (name + group), a CASE ... END (when asked) or one node, as index ranges.</summary>
        static List<int[]> Atoms(List<N> l, bool caseAtoms)
        {
            var r = new List<int[]>();
            for (int i = 0; i < l.Count; i++)
            {
                if (l[i].Kind == K.Ws) continue;
                int g = Next(l, i);
                if (l[i].Kind == K.Word && !Keywords.Contains(l[i].Text) && g > 0 && l[g].Kind == K.Group) { r.Add(new[] { i, g }); i = g; continue; }
                if (caseAtoms && l[i].Is("CASE"))
                {
                    int depth = 0, j = i;
                    for (; j < l.Count; j++)
                    {
                        if (l[j].Is("CASE")) depth++;
                        else if (l[j].Is("END") && --depth == 0) break;
                    }
                    r.Add(new[] { i, Math.Min(j, l.Count - 1) }); i = j; continue;
                }
                r.Add(new[] { i, i });
            }
            return r;
        }

        bool Boundary(N n, bool caseAtoms) =>
            n.Kind == K.Comma || n.Kind == K.Semi || (n.Kind == K.Op && Compare.Contains(n.Text)) ||
            (n.Kind == K.Word && Keywords.Contains(n.Text) && !n.Quoted && n.Parts == null && !n.Is("NULL") && !(caseAtoms && CaseWords.Contains(n.Text)));

        void Chains(List<N> l, bool caseAtoms)
        {
            var atoms = Atoms(l, caseAtoms);
            var segs = new List<List<int[]>>();
            var ops = new List<N>();
            var cur = new List<int[]>();
            var edits = new List<Action>();
            bool expect = true;
            void Finish()
            {
                if (cur.Count > 0) segs.Add(cur);
                if (ops.Count > 0 && segs.Count == ops.Count + 1 && segs.All(x => x.Count > 0)) Apply(l, segs, ops, caseAtoms, edits);
                segs = new List<List<int[]>>(); ops = new List<N>(); cur = new List<int[]>();
            }
            foreach (var a in atoms)
            {
                var n = l[a[0]];
                var isOp = a[0] == a[1] && n.Kind == K.Op;
                if ((a[0] == a[1] && Boundary(n, caseAtoms)) || (!expect && !isOp)) { Finish(); expect = !n.Is("END"); continue; }
                if (a[0] == a[1] && n.Kind == K.Op && (n.Text == "+" || n.Text == "-") && !expect)
                {
                    ops.Add(n); segs.Add(cur); cur = new List<int[]>(); expect = true; continue;
                }
                cur.Add(a);
                expect = isOp;
            }
            Finish();
            for (int k = edits.Count - 1; k >= 0; k--) edits[k]();
        }

        void Apply(List<N> l, List<List<int[]>> segs, List<N> ops, bool caseAtoms, List<Action> edits)
        {
            var types = segs.Select(s => SegType(l, s, caseAtoms)).ToList();
            string SegText(List<int[]> s) => Text(l, s[0][0], s[s.Count - 1][1] + 1);
            if (ops.Any(o => o.Text == "+") && types.Contains('T'))
            {
                foreach (var o in ops) if (o.Text == "+") o.Text = "||";
                foreach (var s in segs)
                    if (s.Count > 1)
                    {
                        int a = s[0][0], b = s[s.Count - 1][1];
                        edits.Add(() => { var g = new N(K.Group, "") { Items = l.GetRange(a, b - a + 1) }; l.RemoveRange(a, b - a + 1); l.Insert(a, g); });
                    }
                return;
            }
            if (!types.Contains('D')) return;
            var acc = SegText(segs[0]);
            var at = types[0];
            for (int k = 0; k < ops.Count; k++)
            {
                var s = SegText(segs[k + 1]); var t = types[k + 1]; var minus = ops[k].Text == "-";
                if (at == 'D' && t != 'D') acc = "DATEADD('day'," + (minus ? "-(" + s + ")" : s) + "," + acc + ")";
                else if (at != 'D' && t == 'D' && !minus) { acc = "DATEADD('day'," + acc + "," + s + ")"; at = 'D'; }
                else if (at == 'D' && t == 'D' && !minus) acc = "TSQL_DATESUM(" + acc + "," + s + ")";
                else if (at == 'D' && t == 'D') { acc = "(julianday(" + acc + ")-julianday(" + s + "))"; at = 'N'; }
                else if (at == 'D') throw NS("datetime - datetime");
                else acc = acc + ops[k].Text + s;
            }
            int from = segs[0][0][0], to = segs[segs.Count - 1].Last()[1];
            var raw = Raw(acc, at);
            edits.Add(() => { l.RemoveRange(from, to - from + 1); l.Insert(from, raw); });
        }

        char SegType(List<N> l, List<int[]> s, bool caseAtoms)
        {
            if (s.Count != 1) return s.Any(a => l[a[0]].Kind == K.Op && l[a[0]].Text == "||") ? 'T' : 'N';
            return AtomType(l, s[0]);
        }

        /// <summary>Type of an expression given as a node list ('\0' unknown).</summary>
        char TypeOf(List<N> l)
        {
            var at = Atoms(l, true);
            if (at.Count == 1) return AtomType(l, at[0]);
            if (l.Any(n => n.Kind == K.Op && n.Text == "||")) return 'T';
            // Arithmetic (operands between + - * / %, a sign first) is decimal when an operand is.
            bool Arith(int[] a) => a[0] == a[1] && l[a[0]].Kind == K.Op && (l[a[0]].Text.EndsWith("/") || "+-*%".Contains(l[a[0]].Text));
            if (Arith(at[0])) at.RemoveAt(0);
            return at.Count % 2 == 1 && at.Select((a, k) => Arith(a) == (k % 2 == 1)).All(x => x) && at.Any(a => AtomType(l, a) == 'F') ? 'F' : '\0';
        }

        char AtomType(List<N> l, int[] a)
        {
            var n = l[a[0]];
            switch (n.Kind)
            {
                case K.Str: return 'T';
                case K.Num: return n.Text.Contains(".") ? 'F' : 'N';
                case K.Raw: return n.Type;
                case K.Group: return TypeOf(n.Items);
            }
            if (n.Kind != K.Word) return '\0';
            if (n.Is("CASE"))
            {
                for (int i = a[0]; i < a[1]; i++)
                    if (l[i].Is("THEN") || l[i].Is("ELSE"))
                    {
                        int j = Next(l, i);
                        var t = j > 0 ? AtomType(l, new[] { j, j }) : '\0';
                        if (t != '\0') return t == 'N' && CaseDecimal(l, a) ? 'F' : t;
                    }
                return CaseDecimal(l, a) ? 'F' : '\0';
            }
            if (a[1] > a[0])
            {
                switch (n.Text.ToUpperInvariant())
                {
                    case "UPPER": case "LOWER": case "LTRIM": case "RTRIM": case "TRIM": case "REPLACE": case "SUBSTR": case "CONCAT": case "FORMAT": case "TSQL_STR":
                        return 'T';
                    case "COALESCE": case "IFNULL": case "NULLIF": case "MIN": case "MAX":
                        var args = Args(l[a[1]]);
                        foreach (var x in args) { var t = TypeOf(x); if (t != '\0') return t; }
                        return '\0';
                    case "GETDATE": case "DATEADD": case "TSQL_DATETIME": return 'D';
                    case "SUM": case "AVG": case "ABS": case "ROUND": case "CEILING": case "FLOOR":
                        var arg = Args(l[a[1]]);
                        return arg.Count > 0 && TypeOf(arg[0]) == 'F' ? 'F' : 'N';
                }
                return 'N';
            }
            if (Keywords.Contains(n.Text) && n.Parts == null) return '\0';
            return _c.ColumnKind(n.Last, _tables);
        }

        /// <summary>Whether a branch (THEN, ELSE) of the CASE ... END at a is decimal: SQL Server gives the CASE the highest type of its branches.</summary>
        bool CaseDecimal(List<N> l, int[] a)
        {
            var body = l.GetRange(a[0] + 1, Math.Max(0, a[1] - a[0] - 1));
            var at = Atoms(body, true);
            for (int k = 0; k + 1 < at.Count; k++)
                if ((body[at[k][0]].Is("THEN") || body[at[k][0]].Is("ELSE")) && AtomType(body, at[k + 1]) == 'F') return true;
            return false;
        }

        /// <summary>
        /// Types of the columns of the statement's SELECT list, one a column: 'T' text, 'F' decimal, 'I' a whole number constant (int),
        /// ' ' other or a plain column;
        /// a UNION's later branches fill the blanks, a decimal or another type in one branch takes the int of another. "" with a * in the list. SQLite declares no type for a computed column and
        /// its reader takes the type of the first row's value; the reader types such a column by these, as SQL Server does by its expression.
        /// </summary>
        string ColumnTypes(List<N> st)
        {
            string types = null;
            string[] stop = { "FROM", "WHERE", "GROUP", "HAVING", "ORDER", "UNION", "EXCEPT", "INTERSECT" };
            for (int s = 0; s < st.Count; s++)
            {
                if (!st[s].Is("SELECT")) continue;
                int e = s + 1;
                while (e < st.Count && !stop.Any(w => st[e].Is(w)) && !(st[e].Kind == K.Raw && st[e].Text.Trim().StartsWith("LIMIT"))) e++;
                var t = new StringBuilder();
                foreach (var c in Split(st.GetRange(s + 1, e - s - 1), K.Comma))
                {
                    Trim(c);
                    if (c.Count > 0 && (c[0].Is("DISTINCT") || c[0].Is("ALL"))) c.RemoveAt(0);
                    var at = Atoms(c, true);
                    if (at.Count == 0 || (at.Count == 1 && (c[at[0][0]].Text == "*" || (c[at[0][0]].Parts != null && c[at[0][0]].Parts.Last() == "*")))) return "";
                    int last = at.Count - 1, p = last - 1;
                    var alias = c[at[last][0]];
                    if (p >= 0 && at[last][0] == at[last][1] && alias.Kind == K.Word && alias.Parts == null && (alias.Quoted || !Keywords.Contains(alias.Text)) &&
                        !(at[p][0] == at[p][1] && c[at[p][0]].Kind == K.Op)) at.RemoveAt(last);
                    if (at.Count > 1 && c[at[at.Count - 1][0]].Is("AS")) at.RemoveAt(at.Count - 1);
                    var expr = c.GetRange(at[0][0], at[at.Count - 1][1] - at[0][0] + 1);
                    var plain = at.Count == 1 && at[0][0] == at[0][1] && expr[0].Kind == K.Word;
                    var k = plain ? ' ' : at.Count == 1 && expr[0].Kind == K.Num && !expr[0].Text.Contains(".") ? 'I' : TypeOf(expr);
                    t.Append(k == 'T' || k == 'F' || k == 'I' ? k : ' ');
                }
                if (types == null) types = t.ToString();
                else if (types.Length == t.Length)
                    types = new string(types.Select((x, i) => x == t[i] ? x : x == 'I' || t[i] == 'I' ? (x == 'F' || t[i] == 'F' ? 'F' : ' ') : x == ' ' ? t[i] : x).ToArray());
                s = e - 1;
            }
            return types ?? "";
        }

        // ---------------------------------------------------------------- UPDATE ... FROM, DELETE alias FROM
        /// <summary>The table reference of a FROM list whose alias or name is target: {table text, name to qualify rowid}; null when absent.</summary>
        static string[] FindTarget(List<N> from, N target)
        {
            for (int i = 0; i < from.Count; i++)
            {
                if (from[i].Kind == K.Ws) continue;
                int p = Prev(from, i);
                if (!(p < 0 || from[p].Kind == K.Comma || from[p].Is("JOIN"))) continue;
                var table = from[i];
                int a = Next(from, i);
                if (a > 0 && from[a].Is("AS")) a = Next(from, a);
                var alias = a > 0 && from[a].Kind == K.Word && from[a].Parts == null && !Keywords.Contains(from[a].Text) ? N.Bare(from[a].Text) : null;
                if (string.Equals(alias, target.Last, StringComparison.OrdinalIgnoreCase) ||
                    (table.Kind == K.Word && string.Equals(table.Last, target.Last, StringComparison.OrdinalIgnoreCase)))
                    return new[] { table.ToString(), alias ?? table.Last };
            }
            return null;
        }

        static void Unqualify(List<N> l, int i)
        {
            if (l[i].Kind == K.Word && l[i].Parts != null) l[i] = new N(K.Word, l[i].Parts[l[i].Parts.Count - 1]);
        }

        string Update(List<N> st)
        {
            int t = Next(st, 0);
            int set = Find(st, t + 1, "SET");
            if (set < 0) throw NS("UPDATE without SET");
            int from = Find(st, set + 1, "FROM");
            int where = Find(st, from > 0 ? from + 1 : set + 1, "WHERE");
            int setEnd = from > 0 ? from : where > 0 ? where : st.Count;
            var assigns = Split(st.GetRange(set + 1, setEnd - set - 1), K.Comma);
            foreach (var x in assigns) { Trim(x); Unqualify(x, 0); }
            if (from < 0)
                return Text(st, 0, set + 1) + " " + string.Join(", ", assigns.Select(Text)) + (where > 0 ? " " + Text(st, where, st.Count) : "");
            var fromL = st.GetRange(from + 1, (where > 0 ? where : st.Count) - from - 1);
            var found = FindTarget(fromL, st[t]);
            var table = found?[0] ?? st[t].ToString();
            var fromText = found != null ? Text(fromL) : table + ", " + Text(fromL);
            var cols = new List<string>(); var vals = new List<string>();
            foreach (var x in assigns)
            {
                int eq = x.FindIndex(n => n.Kind == K.Op && n.Text == "=");
                cols.Add(Text(x, 0, eq) + " = __j.__v" + cols.Count);
                vals.Add("(" + Text(x, eq + 1, x.Count) + ") AS __v" + vals.Count);
            }
            var bare = new N(K.Word, table) { Parts = table.Split('.').ToList() }.Last;
            return "UPDATE " + table + " SET " + string.Join(", ", cols) + " FROM (SELECT " + (found?[1] ?? st[t].Last) + ".rowid AS __rid, " +
                   string.Join(", ", vals) + " FROM " + fromText + (where > 0 ? " " + Text(st, where, st.Count) : "") +
                   ") AS __j WHERE [" + bare + "].rowid = __j.__rid";
        }

        string Delete(List<N> st)
        {
            int a = Next(st, 0);
            N target; int from;
            if (st[a].Is("FROM"))
            {
                int t = Next(st, a);
                int n = Next(st, t);
                if (n < 0 || st[n].Is("WHERE")) return Text(st);
                if (st[n].Is("FROM")) { target = st[t]; from = n; }
                else { target = st[n].Is("AS") ? st[Next(st, n)] : st[n]; from = a; }
            }
            else { target = st[a]; from = Find(st, a + 1, "FROM"); if (from < 0) throw NS("DELETE without FROM"); }
            int where = Find(st, from + 1, "WHERE");
            var fromL = st.GetRange(from + 1, (where > 0 ? where : st.Count) - from - 1);
            var found = FindTarget(fromL, target);
            if (found == null) throw NS("DELETE of " + target + " not named in its FROM");
            return "DELETE FROM " + found[0] + " WHERE rowid IN (SELECT " + found[1] + ".rowid FROM " + Text(fromL) +
                   (where > 0 ? " " + Text(st, where, st.Count) : "") + ")";
        }

        // ---------------------------------------------------------------- DDL
        static readonly HashSet<string> TextTypes = new HashSet<string>(StringComparer.OrdinalIgnoreCase) { "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT", "SYSNAME" };

        string Create(List<N> st)
        {
            int k = Next(st, 0);
            while (k > 0 && (st[k].Is("UNIQUE") || st[k].Is("CLUSTERED") || st[k].Is("NONCLUSTERED"))) k = Next(st, k);
            if (st[k].Is("VIEW")) return Text(st);
            if (st[k].Is("INDEX"))
            {
                st.RemoveAll(n => n.Is("CLUSTERED") || n.Is("NONCLUSTERED"));
                int on = Find(st, 0, "ON");
                int g = st.FindIndex(on, n => n.Kind == K.Group);
                return Text(st, 0, g + 1);
            }
            if (!st[k].Is("TABLE")) throw NS("CREATE " + st[k]);
            int name = Next(st, k);
            int grp = Next(st, name);
            var defs = Args(st[grp]);
            string identity = null, seedText = null;
            var outDefs = new List<string>();
            var pks = new List<List<N>>();
            foreach (var d in defs)
            {
                if (d.Count == 0) continue;
                if (d[0].Is("CONSTRAINT") || d[0].Is("PRIMARY") || d[0].Is("UNIQUE") || d[0].Is("FOREIGN") || d[0].Is("CHECK"))
                {
                    CleanConstraint(d);
                    if (Find(d, 0, "PRIMARY") >= 0) pks.Add(d);
                    outDefs.Add(null);
                    continue;
                }
                var col = Column(d, out var ident);
                if (ident != null) { identity = N.Bare(d[0].Text); seedText = ident; }
                outDefs.Add(col);
            }
            for (int i = 0; i < defs.Count; i++)
            {
                if (defs[i].Count == 0 || outDefs[i] != null) continue;
                var d = defs[i];
                if (identity != null && pks.Contains(d))
                {
                    var cols = Args(d.First(n => n.Kind == K.Group)).Select(x => N.Bare(x[0].Text)).ToList();
                    if (cols.Count == 1 && string.Equals(cols[0], identity, StringComparison.OrdinalIgnoreCase)) continue;
                    int p = Find(d, 0, "PRIMARY");
                    d[p] = new N(K.Raw, "UNIQUE"); d.RemoveAt(Next(d, p));
                }
                outDefs[i] = Text(d);
            }
            var create = "CREATE TABLE " + st[name] + " (" + string.Join(", ", outDefs.Where(x => x != null)) + ")";
            // IDENTITY(seed, ...): the table's AUTOINCREMENT counter starts below the seed, so its first id is the seed.
            if (identity == null || !long.TryParse(seedText, out var seed) || seed <= 1) return create;
            var prefix = st[name].Parts != null ? st[name].Parts[0] + "." : "";
            return create + ";\nINSERT INTO " + prefix + "sqlite_sequence (name, seq) VALUES ('" + st[name].Last + "', " + (seed - 1) + ")";
        }

        static void CleanConstraint(List<N> d)
        {
            d.RemoveAll(n => n.Is("CLUSTERED") || n.Is("NONCLUSTERED"));
            int w = Find(d, 0, "WITH");
            if (w >= 0) d.RemoveRange(w, d.Count - w);
            int on = Find(d, 0, "ON");
            if (on >= 0 && Next(d, on) > 0 && d[Next(d, on)].Kind == K.Word && N.Bare(d[Next(d, on)].Text).Equals("PRIMARY", StringComparison.OrdinalIgnoreCase))
                d.RemoveRange(on, d.Count - on);
            Trim(d);
        }

        /// <summary>A column definition in SQLite form: IDENTITY becomes INTEGER PRIMARY KEY AUTOINCREMENT, text columns COLLATE NOCASE, DEFAULT expressions in parentheses.</summary>
        /// <param name="identity">The IDENTITY's seed ("1" when it names none); null for no IDENTITY.</param>
        string Column(List<N> d, out string identity)
        {
            identity = null;
            var sb = new StringBuilder(d[0].ToString());
            int t = Next(d, 0);
            if (t < 0) return sb.ToString();
            var type = N.Bare(d[t].Text).ToUpperInvariant();
            int i = t + 1;
            string args = "";
            if (Next(d, t) > 0 && d[Next(d, t)].Kind == K.Group)
            {
                i = Next(d, t) + 1;
                var a = Text(d[i - 1].Items);
                if (!a.Equals("max", StringComparison.OrdinalIgnoreCase)) args = "(" + a + ")";
            }
            switch (type)
            {
                // DATETIMEOFFSET becomes DATETIME, so the stored offset is not kept as a separate
                // part.
                case "DATETIME2": case "SMALLDATETIME": case "DATETIMEOFFSET": type = "DATETIME"; break;
                case "IMAGE": case "VARBINARY": case "BINARY": case "TIMESTAMP": case "ROWVERSION": case "SQL_VARIANT": type = "BLOB"; args = ""; break;
                case "XML": type = "TEXT"; break;
            }
            var rest = new StringBuilder();
            bool collate = false;
            for (; i < d.Count; i++)
            {
                var n = d[i];
                if (n.Kind == K.Ws) continue;
                // Only the seed of IDENTITY(seed, increment) is kept. The increment is ignored, so
                // ids step by one even where SQL Server would step by another amount.
                if (n.Is("IDENTITY")) { identity = "1"; if (Next(d, i) > 0 && d[Next(d, i)].Kind == K.Group) { i = Next(d, i); identity = Text(Args(d[i])[0]); } continue; }
                if (n.Is("CLUSTERED") || n.Is("NONCLUSTERED") || n.Is("ROWGUIDCOL") || n.Is("SPARSE")) continue;
                // NOT FOR REPLICATION is dropped together with its three words.
                if (n.Is("NOT") && Next(d, i) > 0 && d[Next(d, i)].Is("FOR")) { i = Next(d, Next(d, Next(d, i))); continue; }
                // Every COLLATE clause becomes NOCASE, even a case-sensitive SQL Server collation.
                // SQLite's NOCASE folds only ASCII letters, so accented or non-Latin letters
                // compare case-sensitively here, unlike SQL Server's case-insensitive collations.
                if (n.Is("COLLATE")) { rest.Append(" COLLATE NOCASE"); collate = true; i = Next(d, i); continue; }
                if (n.Is("DEFAULT"))
                {
                    i = Next(d, i);
                    var v = d[i];
                    // A DEFAULT of GETDATE() becomes SQLite's local time at insert. Negative and
                    // positive number defaults keep their sign.
                    var text = v.Kind == K.Raw && v.Text == "GETDATE()" ? "datetime('now','localtime')" : v.ToString();
                    if (v.Kind == K.Op && (v.Text == "-" || v.Text == "+")) { i = Next(d, i); text += d[i]; }
                    else if (v.Kind == K.Group) text = "(" + Text(v.Items).Replace("GETDATE()", "datetime('now','localtime')") + ")";
                    else if (v.Kind == K.Raw) text = "(" + text + ")";
                    rest.Append(" DEFAULT " + text);
                    continue;
                }
                if (identity != null && n.Is("PRIMARY")) { i = Next(d, i); continue; }
                rest.Append(" " + n);
            }
            // An IDENTITY column always becomes the table's INTEGER PRIMARY KEY, whatever integer
            // type or key the SQL Server table declares.
            if (identity != null) return sb + " INTEGER PRIMARY KEY AUTOINCREMENT" + rest;
            if (!collate && TextTypes.Contains(type)) rest.Append(" COLLATE NOCASE");
            return sb + " " + type + args + rest;
        }

        IEnumerable<string> Alter(List<N> st)
        {
            int k = Next(st, 0);
            if (st[k].Is("VIEW"))
            {
                int name = Next(st, k);
                return new[] { "DROP VIEW IF EXISTS " + st[name], "CREATE VIEW " + Text(st, name, st.Count) };
            }
            if (!st[k].Is("TABLE")) throw NS("ALTER " + st[k]);
            int tn = Next(st, k);
            int op = Next(st, tn);
            if (st[op].Is("WITH")) op = Next(st, Next(st, op));
            if (st[op].Is("DROP"))
            {
                int w = Next(st, op);
                // ALTER TABLE ... DROP CONSTRAINT yields no statement, so the constraint stays in
                // force here, whereas SQL Server removes it.
                if (st[w].Is("CONSTRAINT")) return new string[0];
                return new[] { Text(st) };
            }
            if (!st[op].Is("ADD")) throw NS("ALTER TABLE " + st[op]);
            var rest = st.GetRange(op + 1, st.Count - op - 1);
            var r = new List<string>();
            foreach (var d in Split(rest, K.Comma))
            {
                Trim(d);
                // Constraints added by ALTER TABLE ... ADD are skipped, so keys, checks and
                // foreign keys added this way are not enforced, unlike SQL Server.
                if (d.Count == 0 || d[0].Is("CONSTRAINT") || d[0].Is("PRIMARY") || d[0].Is("FOREIGN") || d[0].Is("UNIQUE") || d[0].Is("CHECK")) continue;
                if (d[0].Is("COLUMN")) d.RemoveRange(0, Next(d, 0));
                r.Add("ALTER TABLE " + st[tn] + " ADD COLUMN " + Column(d, out var ident));
                // Adding an IDENTITY column to an existing table is refused, although SQL Server
                // allows it.
                if (ident != null) throw NS("ALTER TABLE ADD IDENTITY column");
            }
            return r;
        }
    }
}
