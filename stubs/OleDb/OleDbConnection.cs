// Stand-in for System.Data.OleDb.OleDbConnection (Access through ACE/Jet OLE DB): opens the file
// named by the connection string's Data Source as a SQLite database (Mono.Data.Sqlite).
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public sealed class OleDbConnection : DbConnection, ICloneable
    {
        string _connectionString = "";
        ConnectionState _state = ConnectionState.Closed;
        internal SqliteConnection Inner;

        public OleDbConnection() { }
        public OleDbConnection(string connectionString) { ConnectionString = connectionString; }

        /// <summary>
        /// The Provider key is never checked here, so a connection string without one is accepted;
        /// the real class throws ArgumentException when such a string is set.
        /// </summary>
        public override string ConnectionString
        {
            get { return _connectionString; }
            set
            {
                if (_state != ConnectionState.Closed) throw new InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.");
                _connectionString = value ?? "";
            }
        }

        string Key(string name)
        {
            var b = new DbConnectionStringBuilder();
            b.ConnectionString = _connectionString;
            object v;
            return b.TryGetValue(name, out v) ? Convert.ToString(v) : "";
        }

        public string Provider { get { return Key("Provider"); } }
        public override string DataSource { get { return Key("Data Source"); } }
        public override string Database { get { return ""; } }
        /// <summary>
        /// Always 15 here, whatever Connect Timeout the connection string names; the real class
        /// reads that key and falls back to 15 only when it is absent.
        /// </summary>
        public override int ConnectionTimeout { get { return 15; } }
        public override string ServerVersion { get { return Inner != null ? Inner.ServerVersion : ""; } }
        public override ConnectionState State { get { return _state; } }

        // Data Source as a path of this machine: backslashes become slashes and a drive letter goes.
        internal static string LocalPath(string dataSource)
        {
            string p = dataSource.Trim();
            if (Path.DirectorySeparatorChar == '/')
            {
                p = p.Replace('\\', '/');
                if (p.Length >= 2 && p[1] == ':' && char.IsLetter(p[0])) p = p.Substring(2);
            }
            return p;
        }

        public override void Open()
        {
            if (_state != ConnectionState.Closed) throw new InvalidOperationException("The connection was not closed. The connection's current state is open.");
            string path = LocalPath(DataSource);
            if (path.Length == 0) throw new OleDbException("The Data Source of the connection string is empty.", null);
            if (!File.Exists(path)) throw new OleDbException("Could not find file '" + DataSource + "'.", null);
            var b = new SqliteConnectionStringBuilder();
            b.DataSource = path;
            b.Version = 3;
            b.FailIfMissing = true;
            b.DefaultTimeout = 30;
            var cn = new SqliteConnection(b.ToString());
            try { cn.Open(); }
            catch (SqliteException ex) { cn.Dispose(); throw new OleDbException(ex.Message, ex); }
            Inner = cn;
            _state = ConnectionState.Open;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open));
        }

        public override void Close()
        {
            if (_state == ConnectionState.Closed) return;
            Inner.Close();
            Inner.Dispose();
            Inner = null;
            _state = ConnectionState.Closed;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed));
        }

        public override void ChangeDatabase(string value) { throw new NotSupportedException(); }

        public new OleDbTransaction BeginTransaction() { return BeginTransaction(IsolationLevel.Unspecified); }
        public new OleDbTransaction BeginTransaction(IsolationLevel isolationLevel) { return (OleDbTransaction)BeginDbTransaction(isolationLevel); }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            if (_state != ConnectionState.Open) throw new InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.");
            // Any level but Serializable opens the SQLite transaction as ReadCommitted, while the
            // returned transaction reports the level asked for, with Unspecified shown as
            // ReadCommitted; the real class hands the requested level to the provider.
            var level = isolationLevel == IsolationLevel.Serializable ? IsolationLevel.Serializable : IsolationLevel.ReadCommitted;
            return new OleDbTransaction(this, Inner.BeginTransaction(level), isolationLevel == IsolationLevel.Unspecified ? IsolationLevel.ReadCommitted : isolationLevel);
        }

        public new OleDbCommand CreateCommand() { return new OleDbCommand("", this); }
        protected override DbCommand CreateDbCommand() { return CreateCommand(); }

        // Only OleDbSchemaGuid.Tables is served: the tables (and views) of the file.
        public DataTable GetOleDbSchemaTable(Guid schema, object[] restrictions)
        {
            if (_state != ConnectionState.Open) throw new InvalidOperationException("GetOleDbSchemaTable requires an open and available Connection. The connection's current state is closed.");
            if (schema != OleDbSchemaGuid.Tables) throw new ArgumentException("Schema " + schema + " is not served by this stand-in.", "schema");
            var dt = new DataTable("Tables");
            dt.Columns.Add("TABLE_CATALOG", typeof(string));
            dt.Columns.Add("TABLE_SCHEMA", typeof(string));
            dt.Columns.Add("TABLE_NAME", typeof(string));
            dt.Columns.Add("TABLE_TYPE", typeof(string));
            dt.Columns.Add("TABLE_GUID", typeof(Guid));
            dt.Columns.Add("DESCRIPTION", typeof(string));
            dt.Columns.Add("TABLE_PROPID", typeof(long));
            dt.Columns.Add("DATE_CREATED", typeof(DateTime));
            dt.Columns.Add("DATE_MODIFIED", typeof(DateTime));
            string name = restrictions != null && restrictions.Length > 2 ? restrictions[2] as string : null;
            string type = restrictions != null && restrictions.Length > 3 ? restrictions[3] as string : null;
            using (var cmd = Inner.CreateCommand())
            {
                cmd.CommandText = "SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\\_%' ESCAPE '\\' ORDER BY name";
                using (var r = cmd.ExecuteReader())
                    while (r.Read())
                    {
                        string n = r.GetString(0);
                        string t = r.GetString(1) == "view" ? "VIEW" : "TABLE";
                        if (name != null && !string.Equals(name, n, StringComparison.OrdinalIgnoreCase)) continue;
                        if (type != null && type != t) continue;
                        // TABLE_GUID, DESCRIPTION, TABLE_PROPID and both dates are always empty
                        // here, whereas the Access provider fills in the creation and modification
                        // dates of each table.
                        dt.Rows.Add(null, null, n, t, DBNull.Value, null, DBNull.Value, DBNull.Value, DBNull.Value);
                    }
            }
            return dt;
        }

        // GetSchema serves the "Tables" collection only, as GetOleDbSchemaTable does.
        public override DataTable GetSchema(string collectionName) { return GetSchema(collectionName, null); }
        public override DataTable GetSchema(string collectionName, string[] restrictionValues)
        {
            if (!string.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase))
                throw new ArgumentException("The collection '" + collectionName + "' is not served by this stand-in.", "collectionName");
            return GetOleDbSchemaTable(OleDbSchemaGuid.Tables, restrictionValues);
        }

        public object Clone() { return new OleDbConnection(_connectionString); }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }
}
