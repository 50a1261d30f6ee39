/*
 * Checks that DBConnection.Get returns a non-null, still-closed SqlConnection whose settings point
 * at the Northwind database on localhost with Windows integrated security.
 */
using System.Data;
using System.Data.SqlClient;
using Xunit;

namespace MyConnectionString.Tests
{
    public class DBConnectionTests
    {
        [Fact]
        public void GetAnswersAClosedNorthwindConnectionOnLocalhostWithIntegratedSecurity()
        {
            using (SqlConnection conn = new DBConnection().Get())
            {
                Assert.NotNull(conn);
                Assert.Equal(ConnectionState.Closed, conn.State);
                Assert.Equal("Northwind", conn.Database);
                Assert.Equal("localhost", conn.DataSource);
                // SqlConnection exposes no integrated-security property, so the connection string
                // is parsed back through the builder to read it.
                Assert.True(new SqlConnectionStringBuilder(conn.ConnectionString).IntegratedSecurity);
            }
        }
    }
}
