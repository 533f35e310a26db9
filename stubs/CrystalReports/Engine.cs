// Stand-in for Crystal Reports, namespace CrystalDecisions.CrystalReports.Engine: a report document
// that keeps what the program gives it (the report's name, parameter values, data, database logon).
// The .rpt layouts are not read: Load only keeps the name, so the file need not exist.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private string _fileName;

        public ReportDocument()
        {
            Database = new Database();
            DataDefinition = new DataDefinition();
            ReportDefinition = new ReportDefinition();
        }

        public Database Database { get; }

        public DataDefinition DataDefinition { get; }

        public ReportDefinition ReportDefinition { get; }

        public void Load(string filename)
        {
            _fileName = filename;
        }

        // Nothing is held open: the layout file is never read.
        public void Close()
        {
        }

        // A DataTable, every table of a DataSet, or the rows of a DataView.
        public void SetDataSource(object dataSource)
        {
            switch (dataSource)
            {
                case DataTable table:
                    Database.Tables.Set(new[] { table });
                    break;
                case DataSet set:
                    Database.Tables.Set(set.Tables.Cast<DataTable>());
                    break;
                case DataView view:
                    Database.Tables.Set(new[] { view.ToTable() });
                    break;
                default:
                    throw new ArgumentException("SetDataSource takes a DataTable, DataSet or DataView.", nameof(dataSource));
            }
        }

        public void SetParameterValue(string name, object val)
        {
            DataDefinition.ParameterFields.Set(name, val);
        }

        public void SetDatabaseLogon(string user, string password, string server, string database)
        {
            Database.Logon = new ConnectionInfo { UserID = user, Password = password, ServerName = server, DatabaseName = database };
            Database.Tables.ClearLogOn();
        }

        // The loaded file's name without folder and extension ("rptTkLai").
        internal virtual string ReportName => NameOf(_fileName);

        internal static string NameOf(string path)
        {
            var name = (path ?? "").Split('\\', '/').Last();
            return name.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) ? name.Substring(0, name.Length - 4) : name;
        }
    }

    // Base of the report classes generated beside each embedded layout (rpt*.vb, report*.Designer.vb).
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; }

        public virtual bool NewGenerator { get; set; }

        public virtual string FullResourceName { get; set; }

        internal override string ReportName => string.IsNullOrEmpty(base.ReportName) ? NameOf(ResourceName) : base.ReportName;
    }

    public class Database
    {
        internal Database()
        {
            Tables = new Tables(this);
        }

        public Tables Tables { get; }

        // Set by SetDatabaseLogon: the logon of every table that has not been given its own.
        internal ConnectionInfo Logon { get; set; }
    }

    // One table per data table given to SetDataSource.
    public class Tables : IEnumerable
    {
        private readonly Database _database;
        private readonly List<Table> _tables = new List<Table>();

        internal Tables(Database database)
        {
            _database = database;
        }

        internal IEnumerable<Table> Items => _tables;

        public IEnumerator GetEnumerator() => _tables.GetEnumerator();

        internal void ClearLogOn()
        {
            foreach (var table in _tables)
                table.ApplyLogOnInfo(null);
        }

        internal void Set(IEnumerable<DataTable> tables)
        {
            _tables.Clear();
            _tables.AddRange(tables.Select(t => new Table(t, _database)));
        }
    }

    public class Table
    {
        private readonly Database _database;
        private TableLogOnInfo _logOnInfo;

        internal Table(DataTable data, Database database)
        {
            Data = data;
            _database = database;
        }

        internal DataTable Data { get; }

        public TableLogOnInfo LogOnInfo => _logOnInfo ?? new TableLogOnInfo { ConnectionInfo = _database.Logon ?? new ConnectionInfo() };

        public void ApplyLogOnInfo(TableLogOnInfo logonInfo)
        {
            _logOnInfo = logonInfo;
        }
    }

    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    // The parameters in the order they were first given a value (there is no layout to define them).
    public class ParameterFieldDefinitions
    {
        private readonly List<ParameterFieldDefinition> _fields = new List<ParameterFieldDefinition>();

        public ParameterFieldDefinition this[int index] => _fields[index];

        internal IEnumerable<ParameterFieldDefinition> Items => _fields;

        internal void Set(string name, object value)
        {
            var field = _fields.FirstOrDefault(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase));
            if (field == null)
                _fields.Add(field = new ParameterFieldDefinition(name));
            field.Value = value;
        }
    }

    public class ParameterFieldDefinition : IParameterField
    {
        internal ParameterFieldDefinition(string name)
        {
            Name = name;
        }

        internal string Name { get; }

        internal object Value { get; set; }
    }

    // Sections come from a layout; without one the list is empty.
    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class Sections
    {
        private readonly List<Section> _sections = new List<Section>();

        public Section this[int index] => _sections[index];
    }

    public class Section
    {
    }
}
