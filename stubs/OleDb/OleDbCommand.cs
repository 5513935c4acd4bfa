// Stand-in for System.Data.OleDb.OleDbCommand: the Access SQL is rewritten (AccessSql) and run by
// SQLite on the connection's file; ? parameters are bound in order.
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public sealed class OleDbCommand : DbCommand, ICloneable
    {
        string _text = "";
        OleDbConnection _connection;
        OleDbTransaction _transaction;
        readonly OleDbParameterCollection _parameters = new OleDbParameterCollection();

        public OleDbCommand() { CommandTimeout = 30; CommandType = CommandType.Text; UpdatedRowSource = UpdateRowSource.Both; DesignTimeVisible = true; }
        public OleDbCommand(string cmdText) : this() { CommandText = cmdText; }
        public OleDbCommand(string cmdText, OleDbConnection connection) : this(cmdText) { _connection = connection; }
        public OleDbCommand(string cmdText, OleDbConnection connection, OleDbTransaction transaction) : this(cmdText, connection) { _transaction = transaction; }

        public override string CommandText { get { return _text; } set { _text = value ?? ""; } }
        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }

        public new OleDbConnection Connection { get { return _connection; } set { _connection = value; } }
        protected override DbConnection DbConnection { get { return _connection; } set { _connection = (OleDbConnection)value; } }
        public new OleDbTransaction Transaction { get { return _transaction; } set { _transaction = value; } }
        protected override DbTransaction DbTransaction { get { return _transaction; } set { _transaction = (OleDbTransaction)value; } }
        public new OleDbParameterCollection Parameters { get { return _parameters; } }
        protected override DbParameterCollection DbParameterCollection { get { return _parameters; } }

        public new OleDbParameter CreateParameter() { return new OleDbParameter(); }
        protected override DbParameter CreateDbParameter() { return CreateParameter(); }

        /// <summary>
        /// Both do nothing here: a running command is not stopped and no statement is prepared,
        /// whereas OleDbCommand asks the provider to cancel or to prepare it.
        /// </summary>
        public override void Cancel() { }
        public override void Prepare() { }

        SqliteCommand Build(string method)
        {
            if (_connection == null) throw new InvalidOperationException(method + ": Connection property has not been initialized.");
            if (_connection.State != ConnectionState.Open)
                throw new InvalidOperationException(method + " requires an open and available Connection. The connection's current state is closed.");
            string sql = _text;
            // A StoredProcedure name is read as a table and selected from here. OleDb runs the
            // named stored query instead, which for an action query changes data rather than
            // returning rows.
            if (CommandType == CommandType.TableDirect || CommandType == CommandType.StoredProcedure)
                sql = "SELECT * FROM [" + _text.Trim().Trim('[', ']') + "]";
            int count;
            sql = AccessSql.Translate(sql, out count);
            if (count > _parameters.Count) throw new OleDbException("No value given for one or more required parameters.", null);
            var cmd = _connection.Inner.CreateCommand();
            cmd.CommandText = sql;
            cmd.CommandTimeout = CommandTimeout;
            // A command left without a Transaction still runs here while its connection has a
            // transaction open. OleDbCommand throws InvalidOperationException in that case.
            if (_transaction != null && _transaction.Inner != null) cmd.Transaction = _transaction.Inner;
            for (int i = 0; i < count; i++)
            {
                var p = _parameters[i];
                object v = p.Value;
                cmd.Parameters.Add(new SqliteParameter("@p" + (i + 1), AccessSql.ToSqlite(v)));
            }
            return cmd;
        }

        public override int ExecuteNonQuery()
        {
            using (var cmd = Build("ExecuteNonQuery"))
            {
                try { return cmd.ExecuteNonQuery(); }
                catch (SqliteException ex) { throw new OleDbException(ex.Message, ex); }
            }
        }

        public new OleDbDataReader ExecuteReader() { return ExecuteReader(CommandBehavior.Default); }
        public new OleDbDataReader ExecuteReader(CommandBehavior behavior) { return (OleDbDataReader)ExecuteDbDataReader(behavior); }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            var cmd = Build("ExecuteReader");
            try
            {
                var inner = cmd.ExecuteReader(behavior & ~(CommandBehavior.CloseConnection | CommandBehavior.SequentialAccess));
                return new OleDbDataReader(inner, cmd, (behavior & CommandBehavior.CloseConnection) != 0 ? _connection : null);
            }
            catch (SqliteException ex) { cmd.Dispose(); throw new OleDbException(ex.Message, ex); }
        }

        public override object ExecuteScalar()
        {
            using (var r = ExecuteReader())
                return r.Read() && r.FieldCount > 0 ? r.GetValue(0) : null;
        }

        public OleDbCommand Clone()
        {
            var c = new OleDbCommand(_text, _connection, _transaction)
            {
                CommandTimeout = CommandTimeout, CommandType = CommandType, UpdatedRowSource = UpdatedRowSource, DesignTimeVisible = DesignTimeVisible
            };
            foreach (OleDbParameter p in _parameters) c.Parameters.Add((OleDbParameter)p.Clone());
            return c;
        }
        object ICloneable.Clone() { return Clone(); }
    }
}
