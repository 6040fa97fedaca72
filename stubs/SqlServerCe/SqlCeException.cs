// Stand-in for System.Data.SqlServerCe.SqlCeException (SQL Server Compact): a SQLite error, with SQL Server Compact's
// NativeError 25016 for a UNIQUE violation (a duplicate value in a unique index), else SQLite's own error code.
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    [Serializable]
    public sealed class SqlCeException : DbException
    {
        internal SqlCeException(SqliteException inner) : base(inner.Message, inner)
        {
            bool unique = inner.ErrorCode == SQLiteErrorCode.Constraint
                && inner.Message.IndexOf("unique", StringComparison.OrdinalIgnoreCase) >= 0;
            NativeError = unique ? 25016 : (int)inner.ErrorCode;
        }

        public int NativeError { get; }
    }
}
