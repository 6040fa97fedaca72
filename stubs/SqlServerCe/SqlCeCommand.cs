// Stand-in for System.Data.SqlServerCe.SqlCeCommand (SQL Server Compact): runs its text on the connection's SQLite database;
// "@@IDENTITY" becomes last_insert_rowid() of that connection, SQLite errors become SqlCeException.
using System.Data;
using System.Data.Common;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeCommand : DbCommand
    {
        private readonly SqliteCommand inner = new SqliteCommand();
        private readonly SqlCeParameterCollection parameters = new SqlCeParameterCollection();

        public SqlCeCommand() { }
        public SqlCeCommand(string commandText) { CommandText = commandText; }
        public SqlCeCommand(string commandText, SqlCeConnection connection) { CommandText = commandText; Connection = connection; }

        public override string CommandText { get; set; }
        public override int CommandTimeout { get => inner.CommandTimeout; set => inner.CommandTimeout = value; }
        public override CommandType CommandType { get => inner.CommandType; set => inner.CommandType = value; }
        public override bool DesignTimeVisible { get => inner.DesignTimeVisible; set => inner.DesignTimeVisible = value; }
        public override UpdateRowSource UpdatedRowSource { get => inner.UpdatedRowSource; set => inner.UpdatedRowSource = value; }

        public new SqlCeConnection Connection { get; set; }
        protected override DbConnection DbConnection { get => Connection; set => Connection = (SqlCeConnection)value; }

        public new SqlCeParameterCollection Parameters => parameters;
        protected override DbParameterCollection DbParameterCollection => parameters;
        protected override DbTransaction DbTransaction { get => inner.Transaction; set => inner.Transaction = (SqliteTransaction)value; }

        public override int ExecuteNonQuery() => Run(() => inner.ExecuteNonQuery());
        public override object ExecuteScalar() => Run(() => inner.ExecuteScalar());
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => Run(() => inner.ExecuteReader(behavior));

        public override void Prepare() => inner.Prepare();
        public override void Cancel() => inner.Cancel();
        protected override DbParameter CreateDbParameter() => new SqlCeParameter();

        // Binds the SQL text, the connection and the parameter values to the SQLite command, then runs it.
        private T Run<T>(Func<T> execute)
        {
            inner.Connection = Connection?.Inner;
            // SQL Server Compact evaluates @@IDENTITY itself. Here each occurrence in the text, in
            // any case, is rewritten to SQLite's last_insert_rowid(), the rowid of the last insert
            // made on this connection.
            inner.CommandText = Regex.Replace(CommandText ?? "", "@@IDENTITY", "last_insert_rowid()", RegexOptions.IgnoreCase);
            inner.Parameters.Clear();
            // Only each parameter's name and value reach SQLite. DbType, Size and Direction are
            // ignored here, whereas SQL Server Compact's SqlCeCommand uses the parameter's type
            // when it binds the value.
            foreach (SqlCeParameter p in parameters)
                inner.Parameters.Add(new SqliteParameter(p.ParameterName, p.Value ?? DBNull.Value));
            try
            {
                return execute();
            }
            catch (SqliteException ex)
            {
                throw new SqlCeException(ex);
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) inner.Dispose();
            base.Dispose(disposing);
        }
    }
}
