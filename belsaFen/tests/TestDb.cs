using System;
using MySql.Data.MySqlClient;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace belsaFen.Tests
{
    /// <summary>
    /// The MariaDB test database that .ci/run creates (see the README); the environment variables
    /// MYSQL_SERVER, MYSQL_USER, MYSQL_PASSWORD and MYSQL_DATABASE point elsewhere.
    /// </summary>
    public static class TestDb
    {
        public static readonly string Server = Setting("MYSQL_SERVER", "localhost");
        public static readonly string User = Setting("MYSQL_USER", "myregex");
        public static readonly string Password = Setting("MYSQL_PASSWORD", "myregex");
        public static readonly string Database = Setting("MYSQL_DATABASE", "myregex_test");

        public static string ConnectionString(string password)
        {
            return string.Format(new LinkMysql().GetConStrFormat(), Server, User, password, Database);
        }

        public static object Scalar(string sql)
        {
            using (var connection = new MySqlConnection(ConnectionString(Password)))
            {
                connection.Open();
                return new MySqlCommand(sql, connection).ExecuteScalar();
            }
        }

        /// <summary>A value that no other test run writes.</summary>
        public static string Unique()
        {
            return "t" + Guid.NewGuid().ToString("N").Substring(0, 12);
        }

        private static string Setting(string name, string fallback)
        {
            return Environment.GetEnvironmentVariable(name) ?? fallback;
        }
    }
}
