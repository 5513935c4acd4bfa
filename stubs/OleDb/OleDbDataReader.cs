// Stand-in for System.Data.OleDb.OleDbDataReader: reads SQLite rows and hands out each column with
// the .NET type Access gives for the column's declared type (so that typed DataSets merge).
using System;
using System.Collections;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public sealed class OleDbDataReader : DbDataReader
    {
        readonly SqliteDataReader _inner;
        readonly SqliteCommand _command;
        readonly OleDbConnection _closeConnection;
        Type[] _types;

        internal OleDbDataReader(SqliteDataReader inner, SqliteCommand command, OleDbConnection closeConnection)
        {
            _inner = inner; _command = command; _closeConnection = closeConnection;
        }

        Type[] Types
        {
            get
            {
                if (_types == null)
                {
                    var t = new Type[_inner.FieldCount];
                    for (int i = 0; i < t.Length; i++)
                    {
                        t[i] = AccessSql.TypeOfDeclared(_inner.GetDataTypeName(i));
                        if (t[i] == null)
                        {
                            var f = _inner.GetFieldType(i);
                            t[i] = f == typeof(long) ? typeof(int) : f;
                        }
                    }
                    _types = t;
                }
                return _types;
            }
        }

        public override int Depth { get { return 0; } }
        public override int FieldCount { get { return _inner.FieldCount; } }
        public override bool HasRows { get { return _inner.HasRows; } }
        public override bool IsClosed { get { return _inner.IsClosed; } }
        public override int RecordsAffected { get { return _inner.RecordsAffected; } }
        public override object this[int ordinal] { get { return GetValue(ordinal); } }
        public override object this[string name] { get { return GetValue(GetOrdinal(name)); } }

        public override bool Read() { return _inner.Read(); }
        public override bool NextResult() { _types = null; return _inner.NextResult(); }

        public override void Close()
        {
            if (_inner.IsClosed) return;
            _inner.Close();
            _command.Dispose();
            if (_closeConnection != null) _closeConnection.Close();
        }

        public override string GetName(int ordinal) { return _inner.GetName(ordinal); }
        public override int GetOrdinal(string name) { return _inner.GetOrdinal(name); }
        public override Type GetFieldType(int ordinal) { return Types[ordinal]; }
        public override string GetDataTypeName(int ordinal) { return _inner.GetDataTypeName(ordinal); }

        public override object GetValue(int ordinal)
        {
            object v = _inner.IsDBNull(ordinal) ? DBNull.Value : _inner.GetValue(ordinal);
            return AccessSql.ToClr(v, Types[ordinal]);
        }

        public override int GetValues(object[] values)
        {
            int n = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < n; i++) values[i] = GetValue(i);
            return n;
        }

        public override bool IsDBNull(int ordinal) { return _inner.IsDBNull(ordinal); }
        /// <summary>
        /// These getters convert whatever value the column holds, so for example GetInt32 on a
        /// Double or text column succeeds here; the real reader throws InvalidCastException unless
        /// the column already has the requested type.
        /// </summary>
        public override bool GetBoolean(int ordinal) { return (bool)Convert.ChangeType(GetValue(ordinal), typeof(bool)); }
        public override byte GetByte(int ordinal) { return Convert.ToByte(GetValue(ordinal)); }
        public override char GetChar(int ordinal) { return Convert.ToChar(GetValue(ordinal)); }
        public override DateTime GetDateTime(int ordinal) { return Convert.ToDateTime(GetValue(ordinal)); }
        public override decimal GetDecimal(int ordinal) { return Convert.ToDecimal(GetValue(ordinal)); }
        public override double GetDouble(int ordinal) { return Convert.ToDouble(GetValue(ordinal)); }
        public override float GetFloat(int ordinal) { return Convert.ToSingle(GetValue(ordinal)); }
        public override Guid GetGuid(int ordinal) { return (Guid)AccessSql.ToClr(GetValue(ordinal), typeof(Guid)); }
        public override short GetInt16(int ordinal) { return Convert.ToInt16(GetValue(ordinal)); }
        public override int GetInt32(int ordinal) { return Convert.ToInt32(GetValue(ordinal)); }
        public override long GetInt64(int ordinal) { return Convert.ToInt64(GetValue(ordinal)); }
        public override string GetString(int ordinal) { return (string)AccessSql.ToClr(GetValue(ordinal), typeof(string)); }

        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length)
        {
            var b = (byte[])AccessSql.ToClr(GetValue(ordinal), typeof(byte[]));
            if (buffer == null) return b.Length;
            int n = (int)Math.Max(0, Math.Min(length, b.Length - dataOffset));
            Array.Copy(b, dataOffset, buffer, bufferOffset, n);
            return n;
        }

        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length)
        {
            var s = GetString(ordinal);
            if (buffer == null) return s.Length;
            int n = (int)Math.Max(0, Math.Min(length, s.Length - dataOffset));
            s.CopyTo((int)dataOffset, buffer, bufferOffset, n);
            return n;
        }

        public override IEnumerator GetEnumerator() { return new DbEnumerator(this); }

        public override DataTable GetSchemaTable()
        {
            var t = _inner.GetSchemaTable();
            if (t == null) return null;
            foreach (DataRow r in t.Rows)
            {
                int i = Convert.ToInt32(r["ColumnOrdinal"]);
                t.Columns["DataType"].ReadOnly = false;
                // Only DataType is rewritten; ProviderType and the other schema columns keep
                // SQLite's values, while the real reader reports OleDbType-based provider types
                // there.
                r["DataType"] = Types[i];
            }
            return t;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }
}
