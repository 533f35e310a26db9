// Stand-in for SQL Server (not the real product): the engine behind the TDS front end. Each database
// is one SQLite file <name>.db in the data folder; master always exists. All sessions run one at a
// time under a single lock.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn.Engine
{
    public sealed class SqlEngine : IEngine
    {
        public readonly object Lock = new object();
        readonly string dataDir;
        readonly Dictionary<string, DbInfo> dbs = new Dictionary<string, DbInfo>(StringComparer.OrdinalIgnoreCase);
        int nextSpid = 51;

        public SqlEngine(string dataDir)
        {
            this.dataDir = Path.GetFullPath(dataDir);
            Directory.CreateDirectory(this.dataDir);
            lock (Lock)
            {
                if (Find("master") == null) CreateDatabase("master");
            }
        }

        public bool DatabaseExists(string name)
        {
            lock (Lock) return Find(string.IsNullOrEmpty(name) ? "master" : name) != null;
        }

        public ISession Open(string database, string user)
        {
            lock (Lock)
            {
                string name = string.IsNullOrEmpty(database) ? "master" : database;
                var d = Find(name) ?? throw new SqlErrorException(4060, $"Cannot open database \"{name}\" requested by the login. The login failed.", 11);
                return new Session(this, d, user, nextSpid++);
            }
        }

        /// <summary>The database of that name (any case), or null.</summary>
        public DbInfo Find(string name)
        {
            if (dbs.TryGetValue(name, out var d) && File.Exists(d.Path)) return d;
            dbs.Remove(name);
            var file = Directory.GetFiles(dataDir, "*.db").FirstOrDefault(f => string.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase));
            if (file == null) return null;
            d = new DbInfo { Name = Path.GetFileNameWithoutExtension(file), Path = file, Id = NewId() };
            dbs[d.Name] = d;
            return d;
        }

        int NewId() => dbs.Count == 0 ? 1 : dbs.Values.Max(x => x.Id) + 1;

        public List<DbInfo> DatabaseNames() =>
            Directory.GetFiles(dataDir, "*.db").Select(f => Find(Path.GetFileNameWithoutExtension(f))).Where(d => d != null).OrderBy(d => d.Id).ToList();

        public object DbId(string name)
        {
            var d = name == null ? null : Find(name);
            return d == null ? null : (object)(long)d.Id;
        }

        public void CreateDatabase(string name)
        {
            if (Find(name) != null) throw new TsqlError(1801, $"Database '{name}' already exists. Choose a different database name.");
            if (name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0) throw new TsqlError(102, $"Incorrect database name '{name}'.");
            var d = new DbInfo { Name = name, Path = Path.Combine(dataDir, name + ".db"), Id = NewId() };
            using (var c = OpenConnection(d, null)) { }
            dbs[name] = d;
        }

        public bool DropDatabase(string name, DbInfo current)
        {
            var d = Find(name);
            if (d == null) return false;
            // Only the calling session's own database counts as in use here, and dropping master
            // is reported as "in use". SQL Server also refuses a database that other sessions have
            // open, and it refuses master because it is a system database.
            if (d == current || name.Equals("master", StringComparison.OrdinalIgnoreCase))
                throw new TsqlError(3702, $"Cannot drop database \"{name}\" because it is currently in use.");
            SqliteConnection.ClearAllPools();
            foreach (var f in new[] { d.Path, d.Path + "-wal", d.Path + "-shm" }) if (File.Exists(f)) File.Delete(f);
            dbs.Remove(name);
            return true;
        }

        /// <summary>A connection to a database file with the engine's functions, collation and catalog tables.</summary>
        public SqliteConnection OpenConnection(DbInfo d, Session s)
        {
            var c = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = d.Path, Pooling = false }.ToString());
            c.Open();
            Functions.Register(c, s);
            using (var cmd = c.CreateCommand())
            {
                cmd.CommandText = "PRAGMA journal_mode=WAL; PRAGMA synchronous=NORMAL; PRAGMA busy_timeout=5000; " + DbInfo.CatalogSql;
                cmd.ExecuteNonQuery();
            }
            return c;
        }
    }
}
