/*
 * Runs SQL text through OLE DB using one shared connection string, which SetConnectString must set
 * first; each helper gets a fresh connection from GetConn, runs one statement and closes it.
 */
using System;
using System.Data;
using System.Data.OleDb;

namespace Provider
{
    public class Oledb
    {
        public static string ConnectString;

        public Oledb()
        {

        }

        public static void SetConnectString(string strConnectString)
        {
            ConnectString = strConnectString;
        }

        public static OleDbConnection GetConn()
        {
            OleDbConnection mycon = new OleDbConnection(ConnectString);
            return mycon;
        }

        public static void Execute(string SqlString)
        {
            OleDbCommand mycmd;
            OleDbConnection mycon = GetConn();

            mycmd = mycon.CreateCommand();
            mycmd.CommandText = SqlString;

            mycon.Open();
            // The finally closes the connection even when the statement throws.
            try { mycmd.ExecuteNonQuery(); }
            finally { mycon.Close(); }
        }

        public static Object ExecuteOne(string SqlString)
        {
            OleDbCommand mycmd;
            OleDbConnection mycon = GetConn();

            mycmd = mycon.CreateCommand();
            mycmd.CommandText = SqlString;

            mycon.Open();
            // Returns the first column of the first row, or null when no rows come back.
            try { return mycmd.ExecuteScalar(); }
            finally { mycon.Close(); }
        }

        public static void replace(ref string str)
        {
            // Each straight apostrophe becomes ‘, so O'Neil turns into O‘Neil.
            str = str.Replace("'", "‘");
        }

        public static DataSet ExecuteDataSet(string SqlString)
        {
            OleDbConnection mycon = GetConn();

            OleDbDataAdapter myda = new OleDbDataAdapter(SqlString, mycon);

            DataSet ds = new DataSet();

            // Fill opens and closes the still-closed connection itself, so no Open or Close is
            // needed here.
            myda.Fill(ds);

            return ds;
        }
    }
}
