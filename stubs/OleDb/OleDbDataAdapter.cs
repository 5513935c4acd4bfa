// Stand-in for System.Data.OleDb.OleDbDataAdapter (with its RowUpdating/RowUpdated events):
// the fill and update work is System.Data's DbDataAdapter running the stand-in's OleDbCommands.
using System;
using System.Data;
using System.Data.Common;

namespace System.Data.OleDb
{
    public delegate void OleDbRowUpdatedEventHandler(object sender, OleDbRowUpdatedEventArgs e);
    public delegate void OleDbRowUpdatingEventHandler(object sender, OleDbRowUpdatingEventArgs e);

    public sealed class OleDbRowUpdatedEventArgs : RowUpdatedEventArgs
    {
        public OleDbRowUpdatedEventArgs(DataRow dataRow, IDbCommand command, StatementType statementType, DataTableMapping tableMapping)
            : base(dataRow, command, statementType, tableMapping) { }
        public new OleDbCommand Command { get { return (OleDbCommand)base.Command; } }
    }

    public sealed class OleDbRowUpdatingEventArgs : RowUpdatingEventArgs
    {
        public OleDbRowUpdatingEventArgs(DataRow dataRow, IDbCommand command, StatementType statementType, DataTableMapping tableMapping)
            : base(dataRow, command, statementType, tableMapping) { }
        public new OleDbCommand Command { get { return (OleDbCommand)base.Command; } set { base.Command = value; } }
    }

    public sealed class OleDbDataAdapter : DbDataAdapter, IDbDataAdapter, ICloneable
    {
        OleDbCommand _select, _insert, _update, _delete;

        public OleDbDataAdapter() { }
        public OleDbDataAdapter(OleDbCommand selectCommand) { _select = selectCommand; }
        public OleDbDataAdapter(string selectCommandText, OleDbConnection selectConnection) { _select = new OleDbCommand(selectCommandText, selectConnection); }
        public OleDbDataAdapter(string selectCommandText, string selectConnectionString) : this(selectCommandText, new OleDbConnection(selectConnectionString)) { }
        OleDbDataAdapter(OleDbDataAdapter from) : base(from) { }

        public new OleDbCommand SelectCommand { get { return _select; } set { _select = value; } }
        public new OleDbCommand InsertCommand { get { return _insert; } set { _insert = value; } }
        public new OleDbCommand UpdateCommand { get { return _update; } set { _update = value; } }
        public new OleDbCommand DeleteCommand { get { return _delete; } set { _delete = value; } }

        IDbCommand IDbDataAdapter.SelectCommand { get { return _select; } set { _select = (OleDbCommand)value; } }
        IDbCommand IDbDataAdapter.InsertCommand { get { return _insert; } set { _insert = (OleDbCommand)value; } }
        IDbCommand IDbDataAdapter.UpdateCommand { get { return _update; } set { _update = (OleDbCommand)value; } }
        IDbCommand IDbDataAdapter.DeleteCommand { get { return _delete; } set { _delete = (OleDbCommand)value; } }

        public event OleDbRowUpdatedEventHandler RowUpdated;
        public event OleDbRowUpdatingEventHandler RowUpdating;

        protected override RowUpdatedEventArgs CreateRowUpdatedEvent(DataRow dataRow, IDbCommand command, StatementType statementType, DataTableMapping tableMapping)
        {
            return new OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping);
        }

        protected override RowUpdatingEventArgs CreateRowUpdatingEvent(DataRow dataRow, IDbCommand command, StatementType statementType, DataTableMapping tableMapping)
        {
            return new OleDbRowUpdatingEventArgs(dataRow, command, statementType, tableMapping);
        }

        protected override void OnRowUpdated(RowUpdatedEventArgs value)
        {
            var h = RowUpdated;
            if (h != null && value is OleDbRowUpdatedEventArgs) h(this, (OleDbRowUpdatedEventArgs)value);
            base.OnRowUpdated(value);
        }

        protected override void OnRowUpdating(RowUpdatingEventArgs value)
        {
            var h = RowUpdating;
            if (h != null && value is OleDbRowUpdatingEventArgs) h(this, (OleDbRowUpdatingEventArgs)value);
            base.OnRowUpdating(value);
        }

        object ICloneable.Clone() { return new OleDbDataAdapter(this); }
    }
}
