// Stand-in for System.Data.OleDb and the Jet 4.0 engine, which Mono does not have.
// It holds only the members that Provider/Oledb.cs calls and hands the SQL to
// SQLite through Mono.Data.Sqlite. The database is the file named by the connection
// string's Data Source; when it does not exist, it is made from the script of the same
// name with the extension .sql beside it (database\dalnezo.sql).
using System.IO;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public class OleDbConnection
    {
        internal readonly SqliteConnection Inner;
        private readonly string path;

        public OleDbConnection(string connectString)
        {
            path = Regex.Match(connectString, @"Data Source=([^;]*)", RegexOptions.IgnoreCase)
                .Groups[1].Value.Trim().Replace('\\', Path.DirectorySeparatorChar);
            Inner = new SqliteConnection("Data Source=" + path);
        }

        public OleDbCommand CreateCommand()
        {
            return new OleDbCommand(this);
        }

        public void Open()
        {
            bool isNew = !File.Exists(path);
            Inner.Open();
            if (isNew)
            {
                using (SqliteCommand cmd = Inner.CreateCommand())
                {
                    cmd.CommandText = File.ReadAllText(Path.ChangeExtension(path, ".sql"));
                    cmd.ExecuteNonQuery();
                }
            }
        }

        public void Close()
        {
            Inner.Close();
        }

        // Jet writes "select top N ..." where SQLite writes "select ... limit N".
        internal static string ToSqlite(string sql)
        {
            return Regex.Replace(sql, @"^\s*select\s+top\s+(\d+)\s+(.*)$", "select $2 limit $1",
                RegexOptions.IgnoreCase | RegexOptions.Singleline);
        }
    }

    public class OleDbCommand
    {
        private readonly OleDbConnection connection;

        public string CommandText { get; set; }

        internal OleDbCommand(OleDbConnection connection)
        {
            this.connection = connection;
        }

        private SqliteCommand Make()
        {
            SqliteCommand cmd = connection.Inner.CreateCommand();
            cmd.CommandText = OleDbConnection.ToSqlite(CommandText);
            return cmd;
        }

        public int ExecuteNonQuery()
        {
            using (SqliteCommand cmd = Make()) return cmd.ExecuteNonQuery();
        }

        public object ExecuteScalar()
        {
            using (SqliteCommand cmd = Make()) return cmd.ExecuteScalar();
        }
    }

    public class OleDbDataAdapter
    {
        private readonly string sql;
        private readonly OleDbConnection connection;

        public OleDbDataAdapter(string selectCommandText, OleDbConnection selectConnection)
        {
            sql = selectCommandText;
            connection = selectConnection;
        }

        public int Fill(DataSet dataSet)
        {
            connection.Open();
            try
            {
                using (SqliteDataAdapter adapter = new SqliteDataAdapter(OleDbConnection.ToSqlite(sql), connection.Inner))
                    return adapter.Fill(dataSet);
            }
            finally
            {
                connection.Close();
            }
        }
    }
}
