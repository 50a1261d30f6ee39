using System;
using System.Data.SqlClient;

namespace MyConnectionString.Example
{
    // Shows a caller of DBConnection: it gets the connection, handles null, and reads its settings.
    // Opening the connection (and so reaching SQL Server) is the caller's business and not done here.
    class Program
    {
        static int Main()
        {
            SqlConnection conn = new DBConnection().Get();
            if (conn == null)
            {
                Console.Error.WriteLine("No connection: the Windows identity is not authenticated.");
                return 1;
            }
            using (conn)
            {
                Console.WriteLine("DataSource: " + conn.DataSource);
                Console.WriteLine("Database: " + conn.Database);
                Console.WriteLine("State: " + conn.State);
            }
            return 0;
        }
    }
}
