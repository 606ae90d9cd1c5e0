// SQL Server stand-in: the T-SQL functions that SQLite lacks, as managed SQLite functions. Dates are
// kept as text 'yyyy-MM-dd HH:mm:ss[.fffffff]' (the format Mono.Data.Sqlite writes DateTime values in);
// a number used as a date counts days from 1900-01-01 as on SQL Server. The session is taken as
// Spanish: text dates without a style are day/month/year and weeks start on Monday.
using System;
using System.Globalization;
using System.Linq;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    static class Functions
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static readonly DateTime Base = new DateTime(1900, 1, 1);
        static bool _done;

        internal static void Register()
        {
            lock (Inv)
            {
                if (_done) return;
                foreach (var t in typeof(Functions).GetNestedTypes(System.Reflection.BindingFlags.NonPublic))
                    if (typeof(SqliteFunction).IsAssignableFrom(t)) SqliteFunction.RegisterFunction(t);
                _done = true;
            }
        }

        internal static string Text(DateTime d) => d.ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", Inv);

        static readonly string[] Iso = { "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
            "yyyyMMdd HH:mm:ss.FFF", "yyyyMMdd HH:mm", "yyyyMMdd", "HH:mm:ss.FFFFFFF", "HH:mm", "H:mm:ss", "H:mm", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss" };
        static readonly string[] Dmy = { "d/M/yyyy H:mm:ss", "d/M/yyyy H:mm", "d/M/yyyy", "d-M-yyyy", "d.M.yyyy", "d/M/yy", "d-M-yyyy H:mm:ss", "d.M.yyyy H:mm:ss" };
        static readonly string[] Mdy = { "M/d/yyyy H:mm:ss", "M/d/yyyy H:mm", "M/d/yyyy", "M/d/yy", "M-d-yyyy" };

        /// <summary>A value as a date: DateTime, a number of days from 1900-01-01, or text (ISO, or d/m/y unless the style is a m/d/y one).</summary>
        internal static DateTime? ToDate(object v, long style = 0)
        {
            if (v == null || v is DBNull) return null;
            if (v is DateTime d0) return d0;
            if (v is long || v is int || v is double || v is decimal) return Base.AddDays(Convert.ToDouble(v, Inv));
            var s = v.ToString().Trim();
            var fmts = style == 1 || style == 101 || style == 110 ? Mdy.Concat(Iso).ToArray() : Iso.Concat(Dmy).ToArray();
            if (!DateTime.TryParseExact(s, fmts, Inv, DateTimeStyles.AllowWhiteSpaces | DateTimeStyles.NoCurrentDateDefault, out var d)) return null;
            return d.Date == DateTime.MinValue.Date ? Base + d.TimeOfDay : d;
        }

        static string Unit(object u)
        {
            switch ((u ?? "").ToString().Trim().ToLowerInvariant())
            {
                case "year": case "yy": case "yyyy": return "year";
                case "quarter": case "qq": case "q": return "quarter";
                case "month": case "mm": case "m": return "month";
                case "dayofyear": case "dy": case "y": return "dayofyear";
                case "day": case "dd": case "d": return "day";
                case "week": case "wk": case "ww": return "week";
                case "weekday": case "dw": case "w": return "weekday";
                case "hour": case "hh": return "hour";
                case "minute": case "mi": case "n": return "minute";
                case "second": case "ss": case "s": return "second";
                case "millisecond": case "ms": return "millisecond";
            }
            // Microsecond, nanosecond, iso_week and tzoffset end here as unsupported, though SQL
            // Server accepts them as date parts.
            throw new NotSupportedException("SQL Server stand-in: date part " + u);
        }

        static DateTime Add(string unit, double n, DateTime d)
        {
            var i = (int)Math.Truncate(n);
            switch (unit)
            {
                case "year": return d.AddYears(i);
                case "quarter": return d.AddMonths(3 * i);
                case "month": return d.AddMonths(i);
                case "week": return d.AddDays(7 * i);
                case "hour": return d.AddHours(i);
                case "minute": return d.AddMinutes(i);
                case "second": return d.AddSeconds(i);
                case "millisecond": return d.AddMilliseconds(i);
                default: return d.AddDays(i);
            }
        }

        static DateTime Trunc(DateTime d, long ticks) => new DateTime(d.Ticks - d.Ticks % ticks);

        /// <summary>
        /// The count is a long with no overflow check; SQL Server's DATEDIFF returns int and raises
        /// an error when the count does not fit, as for milliseconds across more than about 24.8
        /// days.
        /// </summary>
        static long Diff(string unit, DateTime a, DateTime b)
        {
            switch (unit)
            {
                case "year": return b.Year - a.Year;
                case "quarter": return (b.Year * 4 + (b.Month - 1) / 3) - (a.Year * 4 + (a.Month - 1) / 3);
                case "month": return (b.Year * 12 + b.Month) - (a.Year * 12 + a.Month);
                case "week": return ((b.Date.AddDays(-(int)b.DayOfWeek)) - a.Date.AddDays(-(int)a.DayOfWeek)).Days / 7;
                case "hour": return (long)(Trunc(b, TimeSpan.TicksPerHour) - Trunc(a, TimeSpan.TicksPerHour)).TotalHours;
                case "minute": return (long)(Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)).TotalMinutes;
                case "second": return (long)(Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)).TotalSeconds;
                case "millisecond": return (long)(Trunc(b, TimeSpan.TicksPerMillisecond) - Trunc(a, TimeSpan.TicksPerMillisecond)).TotalMilliseconds;
                default: return (b.Date - a.Date).Days;
            }
        }

        static long Part(string unit, DateTime d)
        {
            switch (unit)
            {
                case "year": return d.Year;
                case "quarter": return (d.Month - 1) / 3 + 1;
                case "month": return d.Month;
                case "dayofyear": return d.DayOfYear;
                case "week": return (d.DayOfYear - 1 + ((int)new DateTime(d.Year, 1, 1).DayOfWeek + 6) % 7) / 7 + 1;
                case "weekday": return ((int)d.DayOfWeek + 6) % 7 + 1;
                case "hour": return d.Hour;
                case "minute": return d.Minute;
                case "second": return d.Second;
                case "millisecond": return d.Millisecond;
                default: return d.Day;
            }
        }

        static string Str(object v)
        {
            if (v is double f) return f == Math.Truncate(f) && Math.Abs(f) < 1e15 ? ((long)f).ToString(Inv) : f.ToString("R", Inv);
            if (v is byte[] b) return System.Text.Encoding.UTF8.GetString(b);
            return Convert.ToString(v, Inv);
        }

        static string StyleFormat(long style)
        {
            switch (style)
            {
                case 1: return "MM/dd/yy";
                case 101: return "MM/dd/yyyy";
                case 3: return "dd/MM/yy";
                case 103: return "dd/MM/yyyy";
                case 4: return "dd.MM.yy";
                case 104: return "dd.MM.yyyy";
                case 5: return "dd-MM-yy";
                case 105: return "dd-MM-yyyy";
                case 102: return "yyyy.MM.dd";
                case 108: case 8: return "HH:mm:ss";
                case 110: return "MM-dd-yyyy";
                case 111: return "yyyy/MM/dd";
                case 112: return "yyyyMMdd";
                case 114: return "HH:mm:ss:fff";
                case 23: return "yyyy-MM-dd";
                case 20: case 120: return "yyyy-MM-dd HH:mm:ss";
                case 21: case 121: return "yyyy-MM-dd HH:mm:ss.fff";
                // Style 126 always writes milliseconds here; SQL Server leaves the fraction out
                // when it is zero.
                case 126: return "yyyy-MM-ddTHH:mm:ss.fff";
            }
            throw new NotSupportedException("SQL Server stand-in: CONVERT style " + style);
        }

        static object Null(object v) => v == null || v is DBNull ? DBNull.Value : null;

        static readonly System.Collections.Generic.Dictionary<string, int> DbIds =
            new System.Collections.Generic.Dictionary<string, int>(StringComparer.OrdinalIgnoreCase) { { "master", 1 } };

        /// <summary>The number of a database, given in the order the databases are first named (master is 1).</summary>
        internal static int DbId(string name)
        {
            lock (DbIds)
            {
                // Names get numbers from 2 on in the order first seen, and an unknown name gets a
                // new one; SQL Server keeps 2 to 4 for tempdb, model and msdb and gives NULL for a
                // database that does not exist.
                if (!DbIds.TryGetValue(name, out var id)) DbIds[name] = id = DbIds.Count + 1;
                return id;
            }
        }

        [SqliteFunction(Name = "DB_ID", Arguments = 1, FuncType = FunctionType.Scalar)]
        class DbIdOf : SqliteFunction
        {
            public override object Invoke(object[] a) => a[0] == null || a[0] is DBNull ? (object)DBNull.Value : DbId(a[0].ToString());
        }

        [SqliteFunction(Name = "GETDATE", Arguments = 0, FuncType = FunctionType.Scalar)]
        class GetDate : SqliteFunction
        {
            /// <summary>
            /// Time is cut to whole milliseconds; SQL Server's datetime keeps it in steps of about
            /// 1/300 second (.000, .003, .007).
            /// </summary>
            public override object Invoke(object[] a) => Text(Trunc(DateTime.Now, TimeSpan.TicksPerMillisecond));
        }

        [SqliteFunction(Name = "YEAR", Arguments = 1, FuncType = FunctionType.Scalar)]
        class Year : SqliteFunction
        {
            /// <summary>
            /// Text that reads as no date gives NULL here, as in MONTH, DAY, DATEADD, DATEDIFF and
            /// DATEPART; SQL Server raises a conversion error.
            /// </summary>
            public override object Invoke(object[] a) => (object)ToDate(a[0])?.Year ?? DBNull.Value;
        }

        [SqliteFunction(Name = "MONTH", Arguments = 1, FuncType = FunctionType.Scalar)]
        class Month : SqliteFunction
        {
            public override object Invoke(object[] a) => (object)ToDate(a[0])?.Month ?? DBNull.Value;
        }

        [SqliteFunction(Name = "DAY", Arguments = 1, FuncType = FunctionType.Scalar)]
        class Day : SqliteFunction
        {
            public override object Invoke(object[] a) => (object)ToDate(a[0])?.Day ?? DBNull.Value;
        }

        [SqliteFunction(Name = "DATEADD", Arguments = 3, FuncType = FunctionType.Scalar)]
        class DateAdd : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                var d = ToDate(a[2]);
                if (d == null || Null(a[1]) != null) return DBNull.Value;
                return Text(Add(Unit(a[0]), Convert.ToDouble(a[1], Inv), d.Value));
            }
        }

        [SqliteFunction(Name = "DATEDIFF", Arguments = 3, FuncType = FunctionType.Scalar)]
        class DateDiff : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                var x = ToDate(a[1]); var y = ToDate(a[2]);
                if (x == null || y == null) return DBNull.Value;
                return Diff(Unit(a[0]), x.Value, y.Value);
            }
        }

        [SqliteFunction(Name = "DATEPART", Arguments = 2, FuncType = FunctionType.Scalar)]
        class DatePart : SqliteFunction
        {
            public override object Invoke(object[] a) => ToDate(a[1]) is DateTime d ? (object)Part(Unit(a[0]), d) : DBNull.Value;
        }

        /// <summary>TSQL_DATETIME(x, style, dateOnly): CAST/CONVERT to DATETIME or DATE.</summary>
        [SqliteFunction(Name = "TSQL_DATETIME", Arguments = 3, FuncType = FunctionType.Scalar)]
        class ToDateTime : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0]) != null) return DBNull.Value;
                var d = ToDate(a[0], Convert.ToInt64(a[1], Inv));
                if (d == null) throw new FormatException("SQL Server stand-in: conversion of '" + a[0] + "' to a date failed");
                return Text(Convert.ToInt64(a[2], Inv) != 0 ? d.Value.Date : d.Value);
            }
        }

        /// <summary>A date and a time of day given as dates from 1900-01-01, added as on SQL Server (datetime + datetime).</summary>
        [SqliteFunction(Name = "TSQL_DATESUM", Arguments = 2, FuncType = FunctionType.Scalar)]
        class DateSum : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                var x = ToDate(a[0]); var y = ToDate(a[1]);
                if (x == null || y == null) return DBNull.Value;
                return Text(x.Value + (y.Value - Base));
            }
        }

        /// <summary>TSQL_STR(x, style): CAST/CONVERT to a text type; a date with a style is written in that style.</summary>
        [SqliteFunction(Name = "TSQL_STR", Arguments = 2, FuncType = FunctionType.Scalar)]
        class ToStr : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0]) != null) return DBNull.Value;
                var style = Convert.ToInt64(a[1], Inv);
                if (style != 0 && ToDate(a[0]) is DateTime d && !(a[0] is long || a[0] is double)) return d.ToString(StyleFormat(style), Inv);
                // With style 0 a date comes back as stored (yyyy-MM-dd ...), where SQL Server
                // writes its default style, as in 'Jan  1 2000 12:00AM'.
                return Str(a[0]);
            }
        }

        [SqliteFunction(Name = "TSQL_LEFT", Arguments = 2, FuncType = FunctionType.Scalar)]
        class Left : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0]) != null || Null(a[1]) != null) return DBNull.Value;
                var s = Str(a[0]); var n = Convert.ToInt32(a[1], Inv);
                // A negative length gives an empty string here and in TSQL_RIGHT; SQL Server
                // raises an invalid length error for LEFT and RIGHT.
                return s.Substring(0, Math.Max(0, Math.Min(n, s.Length)));
            }
        }

        [SqliteFunction(Name = "TSQL_RIGHT", Arguments = 2, FuncType = FunctionType.Scalar)]
        class Right : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0]) != null || Null(a[1]) != null) return DBNull.Value;
                var s = Str(a[0]); var n = Math.Max(0, Math.Min(Convert.ToInt32(a[1], Inv), s.Length));
                return s.Substring(s.Length - n);
            }
        }

        [SqliteFunction(Name = "CONCAT", Arguments = -1, FuncType = FunctionType.Scalar)]
        class Concat : SqliteFunction
        {
            public override object Invoke(object[] a) => string.Concat(a.Select(x => Null(x) != null ? "" : Str(x)));
        }

        /// <summary>FORMAT(value, .NET format) in the Spanish culture.</summary>
        [SqliteFunction(Name = "FORMAT", Arguments = 2, FuncType = FunctionType.Scalar)]
        class Format : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (Null(a[0]) != null) return DBNull.Value;
                var es = CultureInfo.GetCultureInfo("es-ES");
                var f = a[1]?.ToString();
                // Text is formatted as a date when it parses as one and otherwise comes back
                // unchanged; SQL Server's FORMAT refuses a text argument, and it also takes a
                // culture as third argument, which this two-argument form lacks.
                if (a[0] is string s) return ToDate(s) is DateTime d ? d.ToString(f, es) : s;
                return Convert.ToDouble(a[0], Inv).ToString(f, es);
            }
        }
    }
}
