// Stand-in for the outside library CrystalDecisions.CrystalReports.Engine (Crystal Reports),
// written from the program's callers. It renders no layout: a report document keeps the tables
// that the code hands it, and exporting writes them out as text (tab-separated, one header per
// table), so what a report job computed can be read.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.IO;
using System.Runtime.CompilerServices;
using System.Text;
using CrystalDecisions.Shared;

[assembly: InternalsVisibleTo("CrystalDecisions.Windows.Forms")]

namespace CrystalDecisions.CrystalReports.Engine
{
    /// <summary>A report: its data tables, its sections, and export of what it holds.</summary>
    public class ReportDocument : Component
    {
        private Database _database = new Database();
        private readonly ReportDefinition _reportDefinition = new ReportDefinition();

        /// <summary>The report file. The stand-in keeps the name; there is no layout to read.</summary>
        public string FileName { get; set; }

        public Database Database
        {
            get { return _database; }
        }

        public ReportDefinition ReportDefinition
        {
            get { return _reportDefinition; }
        }

        /// <summary>Loads the report afresh: tables bound before are dropped.</summary>
        public void Load()
        {
            _database = new Database();
        }

        /// <summary>Releases the data that the report holds.</summary>
        public void Close()
        {
            _database = new Database();
        }

        /// <summary>Writes the report's tables to the file as text, whatever the format asked for.</summary>
        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            File.WriteAllText(fileName, ToText(), Encoding.UTF8);
        }

        /// <summary>The name shown at the top of an export.</summary>
        internal virtual string Title
        {
            get { return string.IsNullOrEmpty(FileName) ? GetType().Name : Path.GetFileName(FileName); }
        }

        /// <summary>The bound tables, in the order they were first named.</summary>
        internal IEnumerable<Table> BoundTables
        {
            get { return _database.Tables.All; }
        }

        /// <summary>The report as text: a title line, then each table as a name line, a tab-separated
        /// header line and one tab-separated line per row, with a blank line after each table.
        /// Dates are written as yyyy-MM-dd, numbers with a point.</summary>
        internal string ToText()
        {
            var sb = new StringBuilder();
            sb.Append("Relatório: ").Append(Title).Append("\r\n\r\n");
            foreach (Table table in BoundTables)
            {
                sb.Append('[').Append(table.Name).Append("]\r\n");
                DataTable data = table.Data;
                if (data != null)
                {
                    var cells = new List<string>();
                    foreach (DataColumn column in data.Columns)
                        cells.Add(Clean(column.ColumnName));
                    sb.Append(string.Join("\t", cells)).Append("\r\n");
                    foreach (DataRow row in data.Rows)
                    {
                        if (row.RowState == DataRowState.Deleted) continue;
                        cells.Clear();
                        foreach (object value in row.ItemArray)
                            cells.Add(FormatValue(value));
                        sb.Append(string.Join("\t", cells)).Append("\r\n");
                    }
                }
                sb.Append("\r\n");
            }
            return sb.ToString();
        }

        private static string FormatValue(object value)
        {
            if (value == null || value == DBNull.Value) return "";
            byte[] bytes = value as byte[];
            if (bytes != null) return "<" + bytes.Length + " bytes>";
            if (value is DateTime)
            {
                DateTime date = (DateTime)value;
                return date.ToString(date.TimeOfDay == TimeSpan.Zero ? "yyyy-MM-dd" : "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            }
            return Clean(Convert.ToString(value, CultureInfo.InvariantCulture));
        }

        private static string Clean(string text)
        {
            return text.Replace("\t", " ").Replace("\r", " ").Replace("\n", " ");
        }
    }

    /// <summary>The base of the typed reports, each of which names its embedded layout.</summary>
    public class ReportClass : ReportDocument
    {
        private string _resourceName;
        private bool _newGenerator;
        private string _fullResourceName;

        public virtual string ResourceName
        {
            get { return _resourceName ?? GetType().Name + ".rpt"; }
            set { _resourceName = value; }
        }

        public virtual bool NewGenerator
        {
            get { return _newGenerator; }
            set { _newGenerator = value; }
        }

        public virtual string FullResourceName
        {
            get { return _fullResourceName ?? ResourceName; }
            set { _fullResourceName = value; }
        }

        internal override string Title
        {
            get { return ResourceName; }
        }
    }

    public class ReportDefinition
    {
        private readonly Sections _sections = new Sections();

        internal ReportDefinition()
        {
        }

        public Sections Sections
        {
            get { return _sections; }
        }
    }

    /// <summary>The report's sections by position. With no layout to read, a section is made the
    /// first time its position is asked for.</summary>
    public class Sections
    {
        private readonly List<Section> _items = new List<Section>();

        internal Sections()
        {
        }

        public Section this[int index]
        {
            get
            {
                if (index < 0) throw new ArgumentOutOfRangeException("index");
                while (_items.Count <= index) _items.Add(new Section());
                return _items[index];
            }
        }
    }

    public class Section
    {
        internal Section()
        {
        }
    }

    public class Database
    {
        private readonly Tables _tables = new Tables();

        internal Database()
        {
        }

        public Tables Tables
        {
            get { return _tables; }
        }
    }

    /// <summary>The report's tables by name (case-insensitive). With no layout to read, a table is
    /// made the first time its name is asked for.</summary>
    public class Tables
    {
        private readonly List<Table> _items = new List<Table>();

        internal Tables()
        {
        }

        public Table this[string tableName]
        {
            get
            {
                foreach (Table table in _items)
                    if (string.Equals(table.Name, tableName, StringComparison.OrdinalIgnoreCase)) return table;
                var created = new Table(tableName);
                _items.Add(created);
                return created;
            }
        }

        internal IEnumerable<Table> All
        {
            get { return _items; }
        }
    }

    public class Table
    {
        internal Table(string name)
        {
            Name = name;
        }

        internal string Name { get; private set; }

        /// <summary>A copy of the rows handed in; Nothing when none were.</summary>
        internal DataTable Data { get; private set; }

        /// <summary>Binds the table to a copy of the rows, taken now, as the engine reads its data
        /// when it is handed over.</summary>
        public void SetDataSource(DataTable dataTable)
        {
            Data = dataTable == null ? null : dataTable.Copy();
        }
    }
}
