// Stand-in for SQL Server (not the real product): the catalog of one database. Each SQLite file keeps
// its T-SQL objects (tables with their declared column types, constraints, indexes, procedures,
// functions, views, triggers) in the tables __objects and __columns, and identity values in __identity.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn.Engine
{
    public sealed class ColumnDef
    {
        public string Name;
        public TType Type;
        public bool Nullable = true;
        public bool Identity;
        public long Seed = 1, Incr = 1;
        public string Default;       // T-SQL text of the default expression
        public string DefaultName;
    }

    public sealed class ConstraintDef
    {
        public string Name, Type;    // PK, UQ, F, C
        public List<string> Columns = new List<string>();
        public string Definition;    // CHECK text or referenced table
    }

    public sealed class TableDef
    {
        public string Name;          // as created
        public string SqlName;       // how SQLite names it: "T", temp."#t"
        public bool IsTemp;
        public List<ColumnDef> Columns = new List<ColumnDef>();
        public List<ConstraintDef> Constraints = new List<ConstraintDef>();
        public ColumnDef IdentityColumn => Columns.FirstOrDefault(c => c.Identity);
        public ColumnDef Find(string name) => Columns.FirstOrDefault(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase));
        public long IdentityLast;    // temp tables and table variables keep their identity here

        /// <summary>
        /// Every type that IsNumeric but not IsInteger is stored as SQLite REAL, an eight-byte
        /// binary float, so decimal and numeric values do not keep the exact digits SQL Server
        /// keeps for them; any type not matched here becomes plain TEXT.
        /// </summary>
        public static string SqliteType(TType t)
        {
            if (t.IsInteger) return "INT";
            if (t.IsNumeric) return "REAL";
            if (t.IsString) return "TEXT COLLATE TSQL";
            if (t.IsBinary) return "BLOB";
            return "TEXT";
        }

        /// <summary>The SQLite CREATE TABLE for this definition.</summary>
        public string CreateSql(string sqlName)
        {
            // The SQLite table gets only NOT NULL, PRIMARY KEY and UNIQUE clauses. Foreign keys,
            // CHECK constraints and defaults exist only as catalog rows, so SQLite does not
            // enforce them on the table as SQL Server does.
            var sb = new StringBuilder("CREATE TABLE " + sqlName + " (");
            var pk = Constraints.FirstOrDefault(c => c.Type == "PK");
            for (int i = 0; i < Columns.Count; i++)
            {
                var c = Columns[i];
                if (i > 0) sb.Append(", ");
                sb.Append(Q(c.Name)).Append(' ').Append(SqliteType(c.Type));
                bool inPk = pk != null && pk.Columns.Any(x => x.Equals(c.Name, StringComparison.OrdinalIgnoreCase));
                if (!c.Nullable || inPk) sb.Append(" NOT NULL");
            }
            foreach (var k in Constraints.Where(x => x.Type == "PK" || x.Type == "UQ"))
                sb.Append(k.Type == "PK" ? ", PRIMARY KEY (" : ", UNIQUE (").Append(string.Join(", ", k.Columns.Select(Q))).Append(')');
            return sb.Append(')').ToString();
        }

        public static string Q(string name) => "\"" + name.Replace("\"", "\"\"") + "\"";
    }

    public sealed class ObjectDef
    {
        public long Id;
        public string Name, Type, Parent, Definition;
        public object Parsed;        // parsed definition, kept while the object does not change
    }

    /// <summary>The cached catalog of one database file; reloaded after every change.</summary>
    public sealed class DbInfo
    {
        public string Name, Path;
        public int Id;
        public Dictionary<string, TableDef> Tables;
        public Dictionary<string, ObjectDef> Objects;
        public int Version;

        public void Invalidate() { Tables = null; Objects = null; Version++; }

        public const string CatalogSql =
            "CREATE TABLE IF NOT EXISTS __objects(id INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT COLLATE TSQL, type TEXT, parent TEXT COLLATE TSQL, definition TEXT, crdate TEXT);" +
            "CREATE TABLE IF NOT EXISTS __columns(tbl TEXT COLLATE TSQL, ord INTEGER, name TEXT, type TEXT, nullable INTEGER, ident INTEGER, seed INTEGER, incr INTEGER, deflt TEXT, deflt_name TEXT);" +
            "CREATE TABLE IF NOT EXISTS __identity(tbl TEXT COLLATE TSQL PRIMARY KEY, last INTEGER);";

        public void EnsureLoaded(SqliteConnection c)
        {
            if (Tables != null) return;
            var tables = new Dictionary<string, TableDef>(StringComparer.OrdinalIgnoreCase);
            var objects = new Dictionary<string, ObjectDef>(StringComparer.OrdinalIgnoreCase);
            using (var cmd = c.CreateCommand())
            {
                cmd.CommandText = "SELECT id, name, type, parent, definition FROM __objects ORDER BY id";
                using (var r = cmd.ExecuteReader())
                    while (r.Read())
                    {
                        var o = new ObjectDef { Id = r.GetInt64(0), Name = r.GetString(1), Type = r.GetString(2), Parent = r.IsDBNull(3) ? null : r.GetString(3), Definition = r.IsDBNull(4) ? null : r.GetString(4) };
                        if (o.Type == "U") tables[o.Name] = new TableDef { Name = o.Name, SqlName = TableDef.Q(o.Name) };
                        if (o.Type == "PK" || o.Type == "UQ" || o.Type == "F" || o.Type == "C" || o.Type == "D" || o.Type == "IX")
                        {
                            if (o.Type != "D" && o.Type != "IX" && o.Parent != null && tables.TryGetValue(o.Parent, out var t))
                            {
                                var k = new ConstraintDef { Name = o.Name, Type = o.Type };
                                int bar = (o.Definition ?? "").IndexOf('|');
                                k.Columns = (bar < 0 ? o.Definition ?? "" : o.Definition.Substring(0, bar)).Split(',', StringSplitOptions.RemoveEmptyEntries).ToList();
                                k.Definition = bar < 0 ? null : o.Definition.Substring(bar + 1);
                                t.Constraints.Add(k);
                            }
                            objects[(o.Type == "IX" ? o.Parent + "." : "") + o.Name] = o;
                            continue;
                        }
                        objects[o.Name] = o;
                    }
                cmd.CommandText = "SELECT tbl, name, type, nullable, ident, seed, incr, deflt, deflt_name FROM __columns ORDER BY tbl, ord";
                using (var r = cmd.ExecuteReader())
                    while (r.Read())
                    {
                        if (!tables.TryGetValue(r.GetString(0), out var t)) continue;
                        t.Columns.Add(new ColumnDef
                        {
                            Name = r.GetString(1), Type = TType.FromCode(r.GetString(2)), Nullable = r.GetInt64(3) != 0,
                            Identity = r.GetInt64(4) != 0, Seed = r.GetInt64(5), Incr = r.GetInt64(6),
                            Default = r.IsDBNull(7) ? null : r.GetString(7), DefaultName = r.IsDBNull(8) ? null : r.GetString(8)
                        });
                    }
            }
            Tables = tables;
            Objects = objects;
        }

        /// <summary>Writes the columns and key constraints of a table into the catalog (replacing what was there).</summary>
        public static void SaveTable(SqliteConnection c, TableDef t, bool isNew)
        {
            void Run(string sql, params object[] args)
            {
                using var cmd = c.CreateCommand();
                cmd.CommandText = sql;
                for (int i = 0; i < args.Length; i++) cmd.Parameters.AddWithValue("@p" + i, args[i] ?? DBNull.Value);
                cmd.ExecuteNonQuery();
            }
            if (isNew) Run("INSERT INTO __objects(name, type, crdate) VALUES (@p0, 'U', @p1)", t.Name, Conv.DateToStorage(DateTime.Now));
            Run("DELETE FROM __columns WHERE tbl = @p0", t.Name);
            Run("DELETE FROM __objects WHERE parent = @p0 AND type IN ('PK','UQ','F','C','D')", t.Name);
            for (int i = 0; i < t.Columns.Count; i++)
            {
                var col = t.Columns[i];
                Run("INSERT INTO __columns VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)", t.Name, i, col.Name, col.Type.Code,
                    col.Nullable ? 1 : 0, col.Identity ? 1 : 0, col.Seed, col.Incr, col.Default, col.DefaultName);
                if (col.DefaultName != null) Run("INSERT INTO __objects(name, type, parent, definition, crdate) VALUES (@p0, 'D', @p1, @p2, @p3)", col.DefaultName, t.Name, col.Name, Conv.DateToStorage(DateTime.Now));
            }
            foreach (var k in t.Constraints)
                Run("INSERT INTO __objects(name, type, parent, definition, crdate) VALUES (@p0, @p1, @p2, @p3, @p4)", k.Name, k.Type, t.Name,
                    string.Join(",", k.Columns) + (k.Definition != null ? "|" + k.Definition : ""), Conv.DateToStorage(DateTime.Now));
        }
    }
}
