/*
 * Builds an unopened SQL Server connection to the local Northwind database using the caller's
 * Windows login, or returns null if that identity is unauthenticated.
 */
using System.Data.SqlClient;
namespace MyConnectionString
{
public class DBConnection
{ 
 public SqlConnection Get()
 { 
 //Test Windows Authentication
 System.Security.Principal.WindowsIdentity identity = System.Security.Principal.WindowsIdentity.GetCurrent();
 if (!identity.IsAuthenticated) 
   return null; 
 //Set up connection string
string source="Initial Catalog=Northwind;Data Source=localhost;Integrated Security=SSPI;";
 // The connection is not opened here, so the caller must open it and dispose of it.
 SqlConnection conn=new SqlConnection(source); 
 return conn; 
 } 
}
}
