// Stand-in for the Access (ACE/Jet) SQL dialect and data types behind System.Data.OleDb:
// rewrites the Access SQL that the suite sends into SQLite SQL, maps declared column types to the
// .NET types Access hands out, and converts values both ways.
using System;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;

namespace System.Data.OleDb
{
    internal static class AccessSql
    {
        static readonly Regex DeleteStar = new Regex(@"^\s*DELETE\s+(?:(?:\[[^\]]*\]|`[^`]*`|[^\s\.\*]+)\.)?\*\s+FROM\b",
            RegexOptions.IgnoreCase | RegexOptions.CultureInvariant);

        // Access SQL -> SQLite SQL. Each ? (outside strings and names) becomes @p1, @p2...
        internal static string Translate(string sql, out int parameterCount)
        {
            parameterCount = 0;
            if (string.IsNullOrEmpty(sql)) return sql;
            var sb = new StringBuilder(sql.Length + 16);
            int i = 0, n = sql.Length;
            while (i < n)
            {
                char c = sql[i];
                // Double-quoted text is copied unchanged. Access reads "..." as a string literal,
                // but SQLite first tries it as a column name and falls back to a string only when
                // no such column exists.
                if (c == '\'' || c == '"' || c == '[' || c == '`')
                {
                    char close = c == '[' ? ']' : c;
                    int j = i + 1;
                    while (j < n)
                    {
                        if (sql[j] == close)
                        {
                            if (close != ']' && j + 1 < n && sql[j + 1] == close) { j += 2; continue; }
                            break;
                        }
                        j++;
                    }
                    int end = Math.Min(j, n - 1);
                    sb.Append(sql, i, end - i + 1);
                    i = end + 1;
                }
                else if (c == '?')
                {
                    parameterCount++;
                    sb.Append("@p").Append(parameterCount.ToString(CultureInfo.InvariantCulture));
                    i++;
                }
                else if (c == '#')
                {
                    int j = sql.IndexOf('#', i + 1);
                    DateTime d;
                    if (j > i && DateTime.TryParse(sql.Substring(i + 1, j - i - 1), CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                    {
                        sb.Append('\'').Append(FormatDate(d)).Append('\'');
                        i = j + 1;
                    }
                    else { sb.Append(c); i++; }
                }
                else if (c == '@' && string.Compare(sql, i, "@@IDENTITY", 0, 10, StringComparison.OrdinalIgnoreCase) == 0)
                {
                    sb.Append("last_insert_rowid()");
                    i += 10;
                }
                else { sb.Append(c); i++; }
            }
            return DeleteStar.Replace(sb.ToString(), "DELETE FROM");
        }

        internal static string FormatDate(DateTime d)
        {
            // Dates are stored as ISO-style text here, while Access keeps them as a count of days.
            // Adding a number to a date in SQL therefore does not move it by days as it does in
            // Access.
            return d.ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture).TrimEnd('.');
        }

        // Declared (Access DDL) type name -> the .NET type an Access column of that type gives.
        internal static Type TypeOfDeclared(string declared)
        {
            if (string.IsNullOrEmpty(declared)) return null;
            string t = declared.Trim().ToUpperInvariant();
            int k = t.IndexOfAny(new[] { '(', ' ' });
            if (k > 0) t = t.Substring(0, k);
            switch (t)
            {
                case "INTEGER": case "INT": case "LONG": case "COUNTER": case "AUTOINCREMENT": case "INTEGER4": return typeof(int);
                case "SMALLINT": case "SHORT": case "INTEGER2": return typeof(short);
                case "BYTE": case "TINYINT": case "INTEGER1": return typeof(byte);
                case "BIGINT": return typeof(long);
                case "BIT": case "YESNO": case "LOGICAL": case "LOGICAL1": case "BOOLEAN": return typeof(bool);
                case "DOUBLE": case "FLOAT": case "FLOAT8": case "NUMBER": return typeof(double);
                case "REAL": case "SINGLE": case "FLOAT4": return typeof(float);
                case "CURRENCY": case "MONEY": case "DECIMAL": case "NUMERIC": case "DEC": return typeof(decimal);
                case "DATETIME": case "DATE": case "TIME": case "TIMESTAMP": return typeof(DateTime);
                case "TEXT": case "VARCHAR": case "CHAR": case "CHARACTER": case "NVARCHAR": case "NCHAR": case "MEMO":
                case "LONGTEXT": case "LONGCHAR": case "NOTE": case "STRING": case "ALPHANUMERIC": case "CLOB": return typeof(string);
                case "LONGBINARY": case "OLEOBJECT": case "BLOB": case "IMAGE": case "BINARY": case "VARBINARY": case "GENERAL": return typeof(byte[]);
                case "GUID": case "UNIQUEIDENTIFIER": return typeof(Guid);
            }
            return null;
        }

        // A value read from SQLite -> the column's .NET type.
        internal static object ToClr(object v, Type target)
        {
            if (v == null || v is DBNull) return DBNull.Value;
            if (target == null || target == typeof(object) || target.IsInstanceOfType(v)) return v;
            var ci = CultureInfo.InvariantCulture;
            if (target == typeof(bool))
            {
                if (v is string) { var s = (string)v; long l; return long.TryParse(s, out l) ? l != 0 : bool.Parse(s); }
                return Convert.ToDouble(v, ci) != 0;
            }
            if (target == typeof(DateTime))
            {
                if (v is string) return DateTime.Parse((string)v, ci, DateTimeStyles.None);
                if (v is double) return DateTime.FromOADate((double)v);
            }
            if (target == typeof(Guid))
            {
                if (v is byte[]) return new Guid((byte[])v);
                return new Guid(v.ToString());
            }
            if (target == typeof(byte[]))
            {
                if (v is string) return Encoding.UTF8.GetBytes((string)v);
            }
            if (target == typeof(string))
            {
                if (v is byte[]) return Encoding.UTF8.GetString((byte[])v);
                if (v is DateTime) return FormatDate((DateTime)v);
                return Convert.ToString(v, ci);
            }
            return Convert.ChangeType(v, target, ci);
        }

        // A parameter value -> what SQLite stores (the same way each time, so that = finds it again).
        internal static object ToSqlite(object v)
        {
            if (v == null || v is DBNull) return DBNull.Value;
            if (v is bool) return (bool)v ? 1 : 0;
            if (v is DateTime) return FormatDate((DateTime)v);
            if (v is char) return v.ToString();
            if (v is Enum) return Convert.ChangeType(v, Enum.GetUnderlyingType(v.GetType()), CultureInfo.InvariantCulture);
            return v;
        }
    }
}
