// Stands in for Crystal Reports' CrystalDecisions.CrystalReports.Engine: ReportDocument and
// ReportClass with the members the report forms call. There is no layout (.rpt) and no renderer:
// a report keeps its data source, parameter values, sort fields, record selection and print
// options; the viewer shows its rows as a grid, PrintToPrinter prints them as text lines and
// ExportToDisk writes them as text (see ReportContent).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    /// <summary>A report: its data, parameters, definitions and print options.</summary>
    public class ReportDocument : Component
    {
        private readonly List<DataTable> tables = new List<DataTable>();
        private DataDefinition dataDefinition;
        private ReportDefinition reportDefinition;
        private Database database;
        private PrintOptions printOptions;
        private string recordSelectionFormula = "";

        public ReportDocument()
        {
        }

        /// <summary>Parameters, sort fields.</summary>
        public virtual DataDefinition DataDefinition
        {
            get { return dataDefinition ?? (dataDefinition = new DataDefinition()); }
        }

        /// <summary>Sections and report objects (none without a layout).</summary>
        public virtual ReportDefinition ReportDefinition
        {
            get { return reportDefinition ?? (reportDefinition = new ReportDefinition()); }
        }

        /// <summary>The tables the report reads: those of its data source.</summary>
        public virtual Database Database
        {
            get { return database ?? (database = new Database(this)); }
        }

        public virtual PrintOptions PrintOptions
        {
            get { return printOptions ?? (printOptions = new PrintOptions()); }
        }

        /// <summary>A record filter in formula syntax, e.g. "{Table.Selected}" or "not {Table.Selected}".</summary>
        public virtual string RecordSelectionFormula
        {
            get { return recordSelectionFormula; }
            set { recordSelectionFormula = value ?? ""; }
        }

        /// <summary>The tables of the data source, in their order.</summary>
        internal IList<DataTable> Tables
        {
            get { return tables; }
        }

        /// <summary>The name of the report: its layout's name, or its class name.</summary>
        internal virtual string ReportName
        {
            get { return GetType().Name; }
        }

        public virtual void SetDataSource(DataTable dataTable)
        {
            if (dataTable == null) throw new ArgumentNullException(nameof(dataTable));
            tables.Clear();
            tables.Add(dataTable);
        }

        /// <summary>
        /// A data set, a table, or rows given as objects (each public property becomes a column).
        /// Typed tables are also enumerable, so this one overload takes the enumerables.
        /// </summary>
        public virtual void SetDataSource(object dataSource)
        {
            if (dataSource == null) throw new ArgumentNullException(nameof(dataSource));
            if (dataSource is DataTable dt) SetDataSource(dt);
            else if (dataSource is DataSet ds)
            {
                tables.Clear();
                tables.AddRange(ds.Tables.Cast<DataTable>());
            }
            else if (dataSource is IEnumerable items)
            {
                tables.Clear();
                tables.Add(ReportContent.TableOf(items));
            }
            else throw new ArgumentException("A report reads a DataSet, a DataTable or an enumerable of rows.", nameof(dataSource));
        }

        /// <summary>Gives the named parameter its value; the value shows above the rows.</summary>
        public virtual void SetParameterValue(string name, object val)
        {
            if (string.IsNullOrEmpty(name)) throw new ArgumentException("A parameter needs a name.", nameof(name));
            DataDefinition.ParameterFields.GetOrAdd(name).Value = val;
        }

        /// <summary>
        /// Prints the report's rows on PrintOptions.PrinterName (the default printer when empty),
        /// pages startPageN to endPageN (both 0: every page).
        /// </summary>
        public virtual void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            ReportContent.Of(this, null).Print(PrintOptions, nCopies, collated, startPageN, endPageN);
        }

        /// <summary>Writes the report's rows to the file as text in the given format.</summary>
        public virtual void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            ReportContent.Of(this, null).Write(formatType, fileName);
        }

        /// <summary>Lets go of the data source.</summary>
        public virtual void Close()
        {
            tables.Clear();
        }
    }

    /// <summary>A typed report class: names the layout resource it was made from.</summary>
    public class ReportClass : ReportDocument
    {
        private string resourceName;
        private bool newGenerator;
        private string fullResourceName;

        public ReportClass()
        {
        }

        public virtual string ResourceName
        {
            get { return resourceName; }
            set { resourceName = value; }
        }

        public virtual bool NewGenerator
        {
            get { return newGenerator; }
            set { newGenerator = value; }
        }

        public virtual string FullResourceName
        {
            get { return fullResourceName; }
            set { fullResourceName = value; }
        }

        internal override string ReportName
        {
            get
            {
                string name = ResourceName;
                if (string.IsNullOrEmpty(name)) return base.ReportName;
                return name.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) ? name.Substring(0, name.Length - 4) : name;
            }
        }
    }

    /// <summary>The paper, orientation, margins and printer a report prints with.</summary>
    public class PrintOptions
    {
        // One centimetre on every side, in twips.
        private PageMargins pageMargins = new PageMargins(567, 567, 567, 567);

        public PaperSize PaperSize { get; set; } = PaperSize.DefaultPaperSize;
        public PaperOrientation PaperOrientation { get; set; } = PaperOrientation.DefaultPaperOrientation;
        public bool DissociatePageSizeAndPrinterPaperSize { get; set; }

        /// <summary>The printer's name; empty means the default printer.</summary>
        public string PrinterName { get; set; } = "";

        public PageMargins PageMargins
        {
            get { return pageMargins; }
        }

        public void ApplyPageMargins(PageMargins margins)
        {
            pageMargins = margins;
        }
    }

    /// <summary>Parameters and sort fields of a report.</summary>
    public class DataDefinition
    {
        private readonly ParameterFieldDefinitions parameterFields = new ParameterFieldDefinitions();
        private readonly SortFields sortFields = new SortFields();

        public ParameterFieldDefinitions ParameterFields
        {
            get { return parameterFields; }
        }

        public SortFields SortFields
        {
            get { return sortFields; }
        }
    }

    /// <summary>A field a report knows: a database column or a parameter.</summary>
    public abstract class FieldDefinition
    {
        protected FieldDefinition(string name)
        {
            Name = name;
        }

        public string Name { get; }
    }

    /// <summary>A column of one of the report's tables.</summary>
    public class DatabaseFieldDefinition : FieldDefinition
    {
        internal DatabaseFieldDefinition(string name) : base(name)
        {
        }
    }

    /// <summary>A report parameter and the value given to it.</summary>
    public class ParameterFieldDefinition : FieldDefinition, IParameterField
    {
        internal ParameterFieldDefinition(string name) : base(name)
        {
        }

        internal object Value { get; set; }
    }

    /// <summary>The report's parameters, in the order they were first given a value.</summary>
    public class ParameterFieldDefinitions : IEnumerable
    {
        private readonly List<ParameterFieldDefinition> items = new List<ParameterFieldDefinition>();

        /// <summary>The parameter at that place, in the order the values were first given.</summary>
        public ParameterFieldDefinition this[int index]
        {
            get { return items[index]; }
        }

        internal ParameterFieldDefinition GetOrAdd(string name)
        {
            var found = items.FirstOrDefault(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
            if (found == null)
            {
                found = new ParameterFieldDefinition(name);
                items.Add(found);
            }
            return found;
        }

        public IEnumerator GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }

    /// <summary>One sort of the report's rows: a field and its direction.</summary>
    public class SortField : IDisposable
    {
        public FieldDefinition Field { get; set; }
        public SortDirection SortDirection { get; set; } = SortDirection.AscendingOrder;

        /// <summary>Empties the slot: it sorts no more.</summary>
        public void Dispose()
        {
            Field = null;
        }
    }

    /// <summary>
    /// The report's sort fields, applied in order. A layout would hold the slots; here a slot is
    /// made when it is first asked for.
    /// </summary>
    public class SortFields : IEnumerable
    {
        private readonly List<SortField> items = new List<SortField>();

        public SortField this[int index]
        {
            get
            {
                if (index < 0) throw new ArgumentOutOfRangeException(nameof(index));
                while (items.Count <= index) items.Add(new SortField());
                return items[index];
            }
        }

        public IEnumerator GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }

    /// <summary>The tables a report reads.</summary>
    public class Database
    {
        internal Database(ReportDocument report)
        {
            Tables = new Tables(report);
        }

        public Tables Tables { get; }
    }

    /// <summary>
    /// The report's tables: those of its data source. A table asked for before the data source is
    /// set stands for the one that will be set at that place.
    /// </summary>
    public class Tables
    {
        private readonly ReportDocument report;
        private readonly List<Table> items = new List<Table>();

        internal Tables(ReportDocument report)
        {
            this.report = report;
        }

        public Table this[int index]
        {
            get
            {
                if (index < 0) throw new ArgumentOutOfRangeException(nameof(index));
                while (items.Count <= index) items.Add(new Table(report, items.Count));
                return items[index];
            }
        }
    }

    /// <summary>One table of the report and its fields.</summary>
    public class Table
    {
        private readonly ReportDocument report;
        private readonly int index;

        internal Table(ReportDocument report, int index)
        {
            this.report = report;
            this.index = index;
            Fields = new DatabaseFieldDefinitions(this);
        }

        /// <summary>The data table bound at this place, if any yet.</summary>
        internal DataTable DataTable
        {
            get { return index < report.Tables.Count ? report.Tables[index] : null; }
        }

        public DatabaseFieldDefinitions Fields { get; }
    }

    /// <summary>The columns of one table.</summary>
    public class DatabaseFieldDefinitions
    {
        private readonly Table table;

        internal DatabaseFieldDefinitions(Table table)
        {
            this.table = table;
        }

        /// <summary>
        /// The named column, or Nothing when the bound table has none by that name. Before the
        /// data source is set every name is taken, and checked when the rows are read.
        /// </summary>
        public DatabaseFieldDefinition this[string fieldName]
        {
            get
            {
                var dt = table.DataTable;
                if (dt == null) return new DatabaseFieldDefinition(fieldName);
                var column = dt.Columns[fieldName];
                return column == null ? null : new DatabaseFieldDefinition(column.ColumnName);
            }
        }
    }

    /// <summary>Sections and report objects of a report's layout.</summary>
    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();

        /// <summary>The objects of every section.</summary>
        public ReportObjects ReportObjects { get; } = new ReportObjects();
    }

    /// <summary>
    /// A report's sections, which its typed class reaches by place. A layout would hold them; here
    /// a section is made when it is first asked for.
    /// </summary>
    public class Sections
    {
        private readonly List<Section> items = new List<Section>();

        public Section this[int index]
        {
            get
            {
                if (index < 0) throw new ArgumentOutOfRangeException(nameof(index));
                while (items.Count <= index) items.Add(new Section());
                return items[index];
            }
        }
    }

    /// <summary>A band of the layout (header, details, footer); nothing is drawn from it here.</summary>
    public class Section
    {
        internal Section()
        {
        }
    }

    /// <summary>
    /// Objects drawn by a layout (boxes, texts). No layout stands here, so a report holds none and
    /// asking for one by name fails as it does for a name the layout lacks.
    /// </summary>
    public class ReportObjects
    {
        public ReportObject this[string name]
        {
            get { throw new ArgumentException("The report has no object named '" + name + "'.", nameof(name)); }
        }
    }

    public abstract class ReportObject
    {
        public ObjectFormat ObjectFormat { get; } = new ObjectFormat();
    }

    public class ObjectFormat
    {
        public bool EnableSuppress { get; set; }
    }

    public abstract class BoxObject : ReportObject
    {
        public Color FillColor { get; set; }
    }
}
