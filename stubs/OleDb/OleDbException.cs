// Stand-in for System.Data.OleDb.OleDbException: an error of the (SQLite) engine behind the
// OleDb stand-in.
using System;
using System.Data.Common;

namespace System.Data.OleDb
{
    [Serializable]
    public sealed class OleDbException : DbException
    {
        internal OleDbException(string message, Exception inner) : base(message, inner) { HResult = unchecked((int)0x80004005); }
    }
}
