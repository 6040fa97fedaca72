// Stand-in for System.Data.SqlServerCe.SqlCeDataAdapter, SqlCeRowUpdatedEventArgs and SqlCeRowUpdatedEventHandler
// (SQL Server Compact): Fill and Update are the framework's DbDataAdapter work over SqlCeCommand; RowUpdated is raised per row.
using System.Data;
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    public delegate void SqlCeRowUpdatedEventHandler(object sender, SqlCeRowUpdatedEventArgs e);

    public sealed class SqlCeRowUpdatedEventArgs : RowUpdatedEventArgs
    {
        public SqlCeRowUpdatedEventArgs(DataRow dataRow, IDbCommand command, StatementType statementType, DataTableMapping tableMapping)
            : base(dataRow, command, statementType, tableMapping) { }

        public new SqlCeCommand Command => (SqlCeCommand)base.Command;
    }

    /// <summary>
    /// Only RowUpdated is offered. SQL Server Compact's adapter also raises RowUpdating, and its
    /// command properties are typed SqlCeCommand rather than the base DbCommand used here.
    /// </summary>
    public sealed class SqlCeDataAdapter : DbDataAdapter
    {
        public event SqlCeRowUpdatedEventHandler RowUpdated;

        public SqlCeDataAdapter() { }
        public SqlCeDataAdapter(SqlCeCommand selectCommand) { SelectCommand = selectCommand; }

        protected override RowUpdatedEventArgs CreateRowUpdatedEvent(DataRow dataRow, IDbCommand command, StatementType statementType, DataTableMapping tableMapping)
            => new SqlCeRowUpdatedEventArgs(dataRow, command, statementType, tableMapping);

        protected override void OnRowUpdated(RowUpdatedEventArgs value) => RowUpdated?.Invoke(this, (SqlCeRowUpdatedEventArgs)value);
    }
}
