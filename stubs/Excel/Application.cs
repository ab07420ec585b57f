// Stands in for Excel's object model (Microsoft.Office.Interop.Excel, and the COM class that
// CreateObject("Excel.Application") starts). There is no Excel and no COM here: Application is a
// plain class that Mono's CreateObject finds by its ProgId attribute in the program's folder, and
// workbooks are real files read and written through ClosedXML (.xlsx), read through ExcelDataReader
// (old binary .xls) or as XML Spreadsheet 2003, or kept as comma separated text (.csv). No window
// is shown.
using System;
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
    }

    /// <summary>The application: its open workbooks.</summary>
    [ComVisible(true)]
    [ProgId("Excel.Application")]
    public class Application
    {
        public Application()
        {
            Workbooks = new Workbooks();
        }

        public Workbooks Workbooks { get; }

        /// <summary>Closes every workbook without saving.</summary>
        public void Quit()
        {
            Workbooks.CloseAll();
        }
    }

    /// <summary>The open workbooks of an application.</summary>
    public class Workbooks
    {
        private readonly List<Workbook> items = new List<Workbook>();

        internal Workbooks()
        {
        }

        /// <summary>A new workbook with one empty sheet.</summary>
        public Workbook Add(object Template = null)
        {
            var book = new Workbook(this, null, false);
            items.Add(book);
            return book;
        }

        /// <summary>Opens the workbook file (.xlsx, .xlsm, old binary .xls, XML Spreadsheet 2003 or .csv).</summary>
        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null, object Format = null,
            object Password = null, object WriteResPassword = null, object IgnoreReadOnlyRecommended = null,
            object Origin = null, object Delimiter = null, object Editable = null, object Notify = null,
            object Converter = null, object AddToMru = null, object Local = null, object CorruptLoad = null)
        {
            bool readOnly = Workbook.Given(ReadOnly) && Convert.ToBoolean(ReadOnly);
            var book = new Workbook(this, Filename, readOnly);
            items.Add(book);
            return book;
        }

        internal void CloseAll()
        {
            foreach (var book in items.ToList()) book.Close(false);
        }

        internal void Remove(Workbook book)
        {
            items.Remove(book);
        }
    }
}
