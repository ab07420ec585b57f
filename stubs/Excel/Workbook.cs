// Stands in for Excel's Workbook and Sheets: one workbook file (Office Open XML, old binary .xls,
// XML Spreadsheet 2003 or CSV), held in memory by ClosedXML and written back on Save or SaveAs.
// See Application.cs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using ClosedXML.Excel;
using ExcelDataReader;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>
    /// Holds one workbook as a ClosedXML book, read once when it is created. The file type is
    /// chosen from the first bytes and the extension: zip is read as Office Open XML, a .csv name
    /// as comma separated text, the compound file signature as binary .xls, and anything else as
    /// XML Spreadsheet 2003. SaveAs, and Close with SaveChanges True, write the book back, either
    /// as CSV of one sheet or as Office Open XML, and the Sheets wrappers are built once from the
    /// book's sheets.
    /// </summary>
    public class Workbook
    {
        private readonly Workbooks owner;
        private readonly bool readOnly;
        // The file the workbook was opened from or last saved as; Nothing for a new one.
        private string fullName;

        internal Workbook(Workbooks owner, string fileName, bool readOnly)
        {
            this.owner = owner;
            this.readOnly = readOnly;
            if (fileName == null)
            {
                Book = new XLWorkbook();
                Book.AddWorksheet("Sheet1");
            }
            else
            {
                fullName = Path.GetFullPath(fileName);
                Book = Read(fullName);
            }
            Sheets = new Sheets(this);
        }

        internal XLWorkbook Book { get; }

        public Sheets Sheets { get; }

        public Sheets Worksheets
        {
            get { return Sheets; }
        }

        /// <summary>
        /// Writes the workbook to the file: as comma separated text (its first sheet) for xlCSV or
        /// a .csv name, otherwise as an Office Open XML workbook.
        /// </summary>
        public void SaveAs(object Filename, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, object AccessMode = null,
            object ConflictResolution = null, object AddToMru = null, object TextCodepage = null,
            object TextVisualLayout = null, object Local = null)
        {
            if (!Given(Filename)) throw new ArgumentException("No file named.", nameof(Filename));
            string path = Path.GetFullPath(Convert.ToString(Filename, CultureInfo.InvariantCulture));
            Write(path, Given(FileFormat) ? (XlFileFormat?)(XlFileFormat)Convert.ToInt32(FileFormat) : null);
            fullName = path;
        }

        /// <summary>Closes the workbook, saving it first (under Filename when given) when SaveChanges is True.</summary>
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null)
        {
            // When SaveChanges is left out, the stub closes without saving and without asking,
            // where Excel asks the user about unsaved changes. On a new workbook with no Filename,
            // the stub throws, where Excel shows a Save As dialog.
            if (Given(SaveChanges) && Convert.ToBoolean(SaveChanges))
            {
                if (Given(Filename)) SaveAs(Filename);
                else if (readOnly) throw new COMException("'" + Path.GetFileName(fullName) + "' was opened read-only; save it under another name.");
                else if (fullName == null) throw new COMException("The new workbook has no file yet; name one.");
                else Write(fullName, null);
            }
            owner.Remove(this);
            Book.Dispose();
        }

        /// <summary>Whether an optional argument was given (not left out, not Missing.Value).</summary>
        internal static bool Given(object argument)
        {
            return argument != null && !(argument is Missing) && !(argument is DBNull);
        }

        private void Write(string path, XlFileFormat? format)
        {
            if (format == XlFileFormat.xlCSV || (format == null && string.Equals(Path.GetExtension(path), ".csv", StringComparison.OrdinalIgnoreCase)))
            {
                WriteCsv(path);
                return;
            }
            using (var stream = new FileStream(path, FileMode.Create, FileAccess.Write))
                Book.SaveAs(stream);
        }

        /// <summary>The active sheet as comma separated lines, as Excel writes it.</summary>
        private void WriteCsv(string path)
        {
            // The stub always writes the first sheet, whichever sheet is active, where Excel
            // writes the active sheet as CSV.
            var sheet = Book.Worksheet(1);
            var used = sheet.RangeUsed();
            var lines = new List<string>();
            if (used != null)
            {
                int lastColumn = used.RangeAddress.LastAddress.ColumnNumber;
                for (int r = 1; r <= used.RangeAddress.LastAddress.RowNumber; r++)
                {
                    var cells = new List<string>();
                    for (int c = 1; c <= lastColumn; c++)
                    {
                        string s = sheet.Cell(r, c).GetFormattedString();
                        cells.Add(s.IndexOfAny(new[] { ',', '"', '\r', '\n' }) < 0 ? s : "\"" + s.Replace("\"", "\"\"") + "\"");
                    }
                    lines.Add(string.Join(",", cells));
                }
            }
            File.WriteAllLines(path, lines, new UTF8Encoding(true));
        }

        private static XLWorkbook Read(string path)
        {
            if (!File.Exists(path)) throw new COMException("'" + path + "' could not be found.");
            byte[] head = new byte[4];
            using (var f = File.OpenRead(path)) f.Read(head, 0, 4);
            // An Office Open XML workbook is a zip file.
            if (head[0] == (byte)'P' && head[1] == (byte)'K') return new XLWorkbook(path);
            if (string.Equals(Path.GetExtension(path), ".csv", StringComparison.OrdinalIgnoreCase)) return ReadCsv(path);
            // An old binary workbook starts with the compound file signature D0 CF 11 E0.
            if (head[0] == 0xD0 && head[1] == 0xCF && head[2] == 0x11 && head[3] == 0xE0) return ReadBinary(path);
            return ReadSpreadsheetXml(path);
        }

        /// <summary>An XML Spreadsheet 2003 file (often named .xls), its sheets' cells copied into a new book.</summary>
        private static XLWorkbook ReadSpreadsheetXml(string path)
        {
            XNamespace ss = "urn:schemas-microsoft-com:office:spreadsheet";
            XDocument xml;
            try
            {
                xml = XDocument.Load(path);
            }
            catch (XmlException ex)
            {
                throw new COMException("'" + Path.GetFileName(path) + "' is not a workbook this program can read.", ex);
            }
            if (xml.Root == null || xml.Root.Name != ss + "Workbook") throw new COMException("'" + Path.GetFileName(path) + "' is not a workbook this program can read.");
            var book = new XLWorkbook();
            foreach (var worksheet in xml.Root.Elements(ss + "Worksheet"))
            {
                string name = (string)worksheet.Attribute(ss + "Name") ?? "Sheet" + (book.Worksheets.Count + 1);
                var sheet = book.AddWorksheet(Truncate(name));
                if ((string)worksheet.Attribute(ss + "RightToLeft") == "1") sheet.RightToLeft = true;
                int row = 0;
                foreach (var xrow in worksheet.Elements(ss + "Table").Elements(ss + "Row"))
                {
                    row = (int?)xrow.Attribute(ss + "Index") ?? row + 1;
                    int column = 0;
                    foreach (var cell in xrow.Elements(ss + "Cell"))
                    {
                        column = (int?)cell.Attribute(ss + "Index") ?? column + 1;
                        var data = cell.Element(ss + "Data");
                        if (data != null) Range.SetCell(sheet.Cell(row, column), ValueOf((string)data.Attribute(ss + "Type"), data.Value));
                    }
                }
            }
            if (book.Worksheets.Count == 0) book.AddWorksheet("Sheet1");
            return book;
        }

        private static object ValueOf(string type, string text)
        {
            switch (type)
            {
                case "Number":
                    double number;
                    return double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out number) ? (object)number : text;
                case "Boolean":
                    return text.Trim() == "1" || string.Equals(text.Trim(), "true", StringComparison.OrdinalIgnoreCase);
                case "DateTime":
                    DateTime date;
                    return DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, out date) ? (object)date : text;
                default:
                    return text;
            }
        }

        /// <summary>An old binary .xls workbook, its sheets' values copied into a new book.</summary>
        private static XLWorkbook ReadBinary(string path)
        {
            var book = new XLWorkbook();
            using (var stream = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var reader = ExcelReaderFactory.CreateReader(stream))
            {
                do
                {
                    var sheet = book.AddWorksheet(reader.Name);
                    int row = 1;
                    while (reader.Read())
                    {
                        for (int c = 0; c < reader.FieldCount; c++) Range.SetCell(sheet.Cell(row, c + 1), reader.GetValue(c));
                        row++;
                    }
                } while (reader.NextResult());
            }
            if (book.Worksheets.Count == 0) book.AddWorksheet("Sheet1");
            return book;
        }

        private static XLWorkbook ReadCsv(string path)
        {
            var book = new XLWorkbook();
            var sheet = book.AddWorksheet(Path.GetFileNameWithoutExtension(path).Length > 0 ? Truncate(Path.GetFileNameWithoutExtension(path)) : "Sheet1");
            int row = 1;
            foreach (var line in File.ReadAllLines(path))
            {
                int column = 1;
                foreach (var field in SplitCsv(line))
                {
                    double number;
                    if (double.TryParse(field, NumberStyles.Float, CultureInfo.InvariantCulture, out number)) sheet.Cell(row, column).Value = number;
                    else sheet.Cell(row, column).Value = field;
                    column++;
                }
                row++;
            }
            return book;
        }

        private static string Truncate(string sheetName)
        {
            return sheetName.Length > 31 ? sheetName.Substring(0, 31) : sheetName;
        }

        private static IEnumerable<string> SplitCsv(string line)
        {
            var field = new StringBuilder();
            bool quoted = false;
            for (int i = 0; i < line.Length; i++)
            {
                char ch = line[i];
                if (quoted)
                {
                    if (ch == '"' && i + 1 < line.Length && line[i + 1] == '"') { field.Append('"'); i++; }
                    else if (ch == '"') quoted = false;
                    else field.Append(ch);
                }
                else if (ch == '"') quoted = true;
                else if (ch == ',') { yield return field.ToString(); field.Clear(); }
                else field.Append(ch);
            }
            yield return field.ToString();
        }
    }

    /// <summary>The sheets of a workbook, from 1.</summary>
    public class Sheets : IEnumerable
    {
        private readonly List<Worksheet> items;

        internal Sheets(Workbook book)
        {
            items = book.Book.Worksheets.Select(s => new Worksheet(s)).ToList();
        }

        public int Count
        {
            get { return items.Count; }
        }

        /// <summary>A sheet by its place (from 1) or its name.</summary>
        public object this[object Index]
        {
            get
            {
                if (Index is string name)
                {
                    var found = items.FirstOrDefault(w => string.Equals(w.Name, name, StringComparison.OrdinalIgnoreCase));
                    if (found == null) throw new COMException("The workbook has no sheet named '" + name + "'.");
                    return found;
                }
                int i = Convert.ToInt32(Index);
                if (i < 1 || i > items.Count) throw new COMException("The workbook has no sheet " + i + ".");
                return items[i - 1];
            }
        }

        public IEnumerator GetEnumerator()
        {
            return items.ToList().GetEnumerator();
        }
    }
}
