// Stand-in for System.Data.OleDb.OleDbTransaction: a SQLite transaction on the connection's file.
using System;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    /// <summary>
    /// Commit and Rollback go to a SQLite transaction, and the real class's Begin for nested
    /// transactions is absent here.
    /// </summary>
    public sealed class OleDbTransaction : DbTransaction
    {
        readonly OleDbConnection _connection;
        readonly IsolationLevel _level;
        internal SqliteTransaction Inner;

        internal OleDbTransaction(OleDbConnection connection, SqliteTransaction inner, IsolationLevel level)
        {
            _connection = connection; Inner = inner; _level = level;
        }

        public new OleDbConnection Connection { get { return Inner == null ? null : _connection; } }
        protected override DbConnection DbConnection { get { return Connection; } }
        public override IsolationLevel IsolationLevel { get { return _level; } }

        public override void Commit() { Done().Commit(); }
        public override void Rollback() { Done().Rollback(); }

        SqliteTransaction Done()
        {
            if (Inner == null) throw new InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.");
            var t = Inner; Inner = null; return t;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && Inner != null) Rollback();
            base.Dispose(disposing);
        }
    }
}
