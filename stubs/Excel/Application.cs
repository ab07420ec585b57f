// Stands in for Excel's object model (Microsoft.Office.Interop.Excel, and the COM class that
// CreateObject("Excel.Application") starts). There is no Excel and no COM here: Application is a
// plain class that Mono's CreateObject finds by its ProgId attribute in the program's folder, and
// workbooks are real files read and written through ClosedXML (.xlsx), ExcelDataReader (old .xls)
// or as comma separated text (.csv). No window is shown.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>File formats SaveAs knows.</summary>
    public enum XlFileFormat
    {
        xlCSV = 6,
        xlOpenXMLWorkbook = 51,
        xlWorkbookDefault = 51,
        xlExcel8 = 56,
        xlWorkbookNormal = -4143,
    }

    /// <summary>The application: its open workbooks.</summary>
    [ComVisible(true)]
    [ProgId("Excel.Application")]
    public class Application
    {
        public Application()
        {
            Workbooks = new Workbooks(this);
        }

        public Workbooks Workbooks { get; }

        /// <summary>Kept for callers that show the application; nothing is shown here.</summary>
        public bool Visible { get; set; }

        /// <summary>Kept for callers; no prompt is ever shown here.</summary>
        public bool DisplayAlerts { get; set; } = true;

        /// <summary>The workbook last opened or added.</summary>
        public Workbook ActiveWorkbook
        {
            get { return Workbooks.Active; }
        }

        /// <summary>The active sheet of the active workbook.</summary>
        public object ActiveSheet
        {
            get { return ActiveWorkbook?.ActiveSheet; }
        }

        /// <summary>Closes every workbook without saving.</summary>
        public void Quit()
        {
            Workbooks.Close();
        }
    }

    /// <summary>The open workbooks of an application.</summary>
    public class Workbooks : IEnumerable
    {
        private readonly Application application;
        private readonly List<Workbook> items = new List<Workbook>();

        internal Workbooks(Application application)
        {
            this.application = application;
        }

        internal Workbook Active
        {
            get { return items.LastOrDefault(); }
        }

        public int Count
        {
            get { return items.Count; }
        }

        /// <summary>A workbook by its place (from 1) or its name.</summary>
        public Workbook this[object Index]
        {
            get
            {
                if (Index is string name)
                {
                    var found = items.FirstOrDefault(w => string.Equals(w.Name, name, StringComparison.OrdinalIgnoreCase));
                    if (found == null) throw new COMException("No open workbook is named '" + name + "'.");
                    return found;
                }
                return items[Convert.ToInt32(Index) - 1];
            }
        }

        /// <summary>A new workbook with one empty sheet.</summary>
        public Workbook Add(object Template = null)
        {
            var book = new Workbook(application, this, null, false);
            items.Add(book);
            return book;
        }

        /// <summary>Opens the workbook file (.xlsx, .xlsm, old .xls or .csv).</summary>
        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null, object Format = null,
            object Password = null, object WriteResPassword = null, object IgnoreReadOnlyRecommended = null,
            object Origin = null, object Delimiter = null, object Editable = null, object Notify = null,
            object Converter = null, object AddToMru = null, object Local = null, object CorruptLoad = null)
        {
            bool readOnly = Workbook.Given(ReadOnly) && Convert.ToBoolean(ReadOnly);
            var book = new Workbook(application, this, Filename, readOnly);
            items.Add(book);
            return book;
        }

        /// <summary>Closes every workbook without saving.</summary>
        public void Close()
        {
            foreach (var book in items.ToList()) book.Close(false);
        }

        internal void Remove(Workbook book)
        {
            items.Remove(book);
        }

        public IEnumerator GetEnumerator()
        {
            return items.ToList().GetEnumerator();
        }
    }
}
