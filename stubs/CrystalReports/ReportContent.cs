// Stands in for Crystal Reports' rendering: what a report shows, built from its data source, record
// selection, sort fields and parameters, written as text lines to a printer or to a file. Not a
// layout renderer: every report comes out as its title, its parameter values and a table of rows.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions
{
    /// <summary>The title, parameter values and rows of one report, as shown, printed and exported.</summary>
    internal sealed class ReportContent
    {
        private ReportContent(string title, List<KeyValuePair<string, string>> parameters, DataView rows)
        {
            Title = title;
            Parameters = parameters;
            Rows = rows;
        }

        public string Title { get; }

        /// <summary>Each parameter given a value, as name and text.</summary>
        public List<KeyValuePair<string, string>> Parameters { get; }

        /// <summary>The rows of the report's table, selected and sorted; Nothing without data.</summary>
        public DataView Rows { get; }

        public IList<DataColumn> Columns
        {
            get { return Rows == null ? new List<DataColumn>() : Rows.Table.Columns.Cast<DataColumn>().ToList(); }
        }

        /// <summary>
        /// What the report shows: its first table (or the one its definition names first) with
        /// its record selection and a viewer's selection applied, sorted by its sort fields.
        /// </summary>
        public static ReportContent Of(ReportDocument report, string viewSelectionFormula)
        {
            var parameters = new List<KeyValuePair<string, string>>();
            string title = null;
            foreach (ParameterFieldDefinition p in report.DataDefinition.ParameterFields)
            {
                string text = TextOf(p.Value);
                parameters.Add(new KeyValuePair<string, string>(p.Name, text));
                if (string.Equals(p.Name, "Title", StringComparison.OrdinalIgnoreCase) && text.Trim().Length > 0) title = text;
            }
            if (title == null) title = report.ReportName;

            DataTable table = report.Tables.FirstOrDefault();
            if (table == null) return new ReportContent(title, parameters, null);

            var view = new DataView(table);
            string filter = And(RowFilterOf(report.RecordSelectionFormula), RowFilterOf(viewSelectionFormula));
            view.RowFilter = filter;
            view.Sort = SortOf(report, table);
            return new ReportContent(title, parameters, view);
        }

        /// <summary>
        /// A record selection formula as a DataView row filter: {Table.Field} names the column,
        /// a lone boolean field (or "not" one) is true when the field is true. A formula with no
        /// field in braces is taken as a row filter already.
        /// </summary>
        internal static string RowFilterOf(string formula)
        {
            if (string.IsNullOrWhiteSpace(formula)) return "";
            var lone = Regex.Match(formula, @"^\s*(not\s+)?\(?\s*\{(?:[^}.]*\.)?([^}]+)\}\s*\)?\s*$", RegexOptions.IgnoreCase);
            if (lone.Success)
            {
                string test = "ISNULL([" + lone.Groups[2].Value + "], False) = True";
                return lone.Groups[1].Success ? "NOT (" + test + ")" : test;
            }
            return Regex.Replace(formula, @"\{(?:[^}.]*\.)?([^}]+)\}", "[$1]");
        }

        private static string And(string a, string b)
        {
            if (a.Length == 0 || a == b) return b;
            if (b.Length == 0) return a;
            return "(" + a + ") AND (" + b + ")";
        }

        private static string SortOf(ReportDocument report, DataTable table)
        {
            var parts = new List<string>();
            foreach (SortField s in report.DataDefinition.SortFields)
            {
                if (s.Field == null) continue;
                var column = table.Columns[s.Field.Name];
                if (column == null) continue;
                parts.Add("[" + column.ColumnName + "]" + (s.SortDirection == SortDirection.DescendingOrder ? " DESC" : " ASC"));
            }
            return string.Join(", ", parts);
        }

        /// <summary>Rows given as objects turned into a table, one column per public property.</summary>
        internal static DataTable TableOf(IEnumerable items)
        {
            var list = items.Cast<object>().ToList();
            var rows = list.OfType<DataRow>().ToList();
            if (rows.Count > 0 && rows.Count == list.Count)
            {
                var copy = rows[0].Table.Clone();
                foreach (var r in rows) copy.ImportRow(r);
                return copy;
            }
            var result = new DataTable("Table");
            var first = list.FirstOrDefault(o => o != null);
            if (first == null) return result;
            var props = first.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance).Where(p => p.GetIndexParameters().Length == 0).ToList();
            foreach (var p in props)
            {
                var type = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                result.Columns.Add(p.Name, type);
            }
            foreach (var o in list)
            {
                if (o == null) continue;
                result.Rows.Add(props.Select(p => p.GetValue(o, null) ?? (object)DBNull.Value).ToArray());
            }
            return result;
        }

        internal static string TextOf(object value)
        {
            if (value == null || value is DBNull) return "";
            if (value is IFormattable f) return f.ToString(null, CultureInfo.CurrentCulture);
            return value.ToString();
        }

        private IEnumerable<string[]> Cells()
        {
            if (Rows == null) yield break;
            var columns = Columns;
            foreach (DataRowView r in Rows)
                yield return columns.Select(c => TextOf(r[c.ColumnName])).ToArray();
        }

        private string[] Headers()
        {
            return Columns.Select(c => string.IsNullOrEmpty(c.Caption) ? c.ColumnName : c.Caption).ToArray();
        }

        /// <summary>The parameters given a text, but the one shown as the title.</summary>
        public IEnumerable<KeyValuePair<string, string>> ShownParameters()
        {
            return Parameters.Where(p => p.Value.Length > 0 && !(p.Value == Title && string.Equals(p.Key, "Title", StringComparison.OrdinalIgnoreCase)));
        }

        /// <summary>Title and parameter lines.</summary>
        private IEnumerable<string> HeadLines()
        {
            yield return Title;
            foreach (var p in ShownParameters()) yield return p.Key + ": " + p.Value;
        }

        /// <summary>Writes the report to the file: CSV or tab separated rows, or the whole report as text.</summary>
        public void Write(ExportFormatType format, string fileName)
        {
            if (string.IsNullOrEmpty(fileName)) throw new ArgumentException("No file named for the export.", nameof(fileName));
            var lines = new List<string>();
            switch (format)
            {
                case ExportFormatType.CharacterSeparatedValues:
                    lines.Add(string.Join(",", Headers().Select(Csv)));
                    lines.AddRange(Cells().Select(c => string.Join(",", c.Select(Csv))));
                    break;
                case ExportFormatType.TabSeperatedText:
                    lines.Add(string.Join("\t", Headers().Select(Tab)));
                    lines.AddRange(Cells().Select(c => string.Join("\t", c.Select(Tab))));
                    break;
                default:
                    // The whole report as text.
                    lines.AddRange(HeadLines());
                    lines.Add("");
                    lines.Add(string.Join("\t", Headers().Select(Tab)));
                    lines.AddRange(Cells().Select(c => string.Join("\t", c.Select(Tab))));
                    break;
            }
            File.WriteAllLines(fileName, lines, new UTF8Encoding(true));
        }

        private static string Csv(string s)
        {
            if (s.IndexOfAny(new[] { ',', '"', '\r', '\n' }) < 0) return s;
            return "\"" + s.Replace("\"", "\"\"") + "\"";
        }

        private static string Tab(string s)
        {
            return s.Replace('\t', ' ').Replace("\r", " ").Replace('\n', ' ');
        }

        /// <summary>
        /// Prints the report through System.Drawing.Printing: title and parameters on the first
        /// page, then the rows under column headers, page after page, right to left.
        /// </summary>
        public void Print(PrintOptions options, int copies, bool collated, int fromPage, int toPage)
        {
            if (fromPage < 1) fromPage = 1;
            if (toPage < 1) toPage = int.MaxValue;
            if (toPage < fromPage) return;

            using (var doc = new PrintDocument())
            {
                doc.DocumentName = Title;
                doc.PrintController = new StandardPrintController();
                if (!string.IsNullOrEmpty(options.PrinterName)) doc.PrinterSettings.PrinterName = options.PrinterName;
                if (!doc.PrinterSettings.IsValid) throw new InvalidPrinterException(doc.PrinterSettings);
                doc.PrinterSettings.Copies = (short)Math.Max(1, copies);
                doc.PrinterSettings.Collate = collated;

                var page = doc.DefaultPageSettings;
                if (options.PaperOrientation != PaperOrientation.DefaultPaperOrientation)
                    page.Landscape = options.PaperOrientation == PaperOrientation.Landscape;
                if (options.PaperSize != Shared.PaperSize.DefaultPaperSize)
                {
                    var kind = options.PaperSize == Shared.PaperSize.PaperA3 ? PaperKind.A3 : options.PaperSize == Shared.PaperSize.PaperA5 ? PaperKind.A5 : PaperKind.A4;
                    page.PaperSize = doc.PrinterSettings.PaperSizes.Cast<System.Drawing.Printing.PaperSize>().FirstOrDefault(p => p.Kind == kind)
                        ?? (kind == PaperKind.A3 ? new System.Drawing.Printing.PaperSize("A3", 1169, 1654) : kind == PaperKind.A5 ? new System.Drawing.Printing.PaperSize("A5", 583, 827) : new System.Drawing.Printing.PaperSize("A4", 827, 1169));
                }
                var m = options.PageMargins;
                // Twips to hundredths of an inch.
                page.Margins = new Margins((int)(m.leftMargin / 14.4), (int)(m.rightMargin / 14.4), (int)(m.topMargin / 14.4), (int)(m.bottomMargin / 14.4));

                var pager = new Pager(this);
                int pageNumber = 1;
                doc.BeginPrint += (s, e) => { pager.Reset(); pageNumber = 1; };
                doc.PrintPage += (s, e) =>
                {
                    // Laid out in points: Mono's printing places text in points whatever the
                    // page unit, so lines and text agree only there.
                    e.Graphics.PageUnit = GraphicsUnit.Point;
                    var b = e.MarginBounds;
                    var bounds = new RectangleF(b.X * 0.72f, b.Y * 0.72f, b.Width * 0.72f, b.Height * 0.72f);
                    while (pageNumber < fromPage && !pager.Done)
                    {
                        pager.LayPage(e.Graphics, bounds, pageNumber, false);
                        pageNumber++;
                    }
                    pager.LayPage(e.Graphics, bounds, pageNumber, true);
                    pageNumber++;
                    e.HasMorePages = !pager.Done && pageNumber <= toPage;
                };
                doc.Print();
            }
        }

        /// <summary>Lays the report out on pages, one row a line.</summary>
        private sealed class Pager
        {
            private readonly ReportContent content;
            private readonly List<string[]> rows;
            private readonly string[] headers;
            private int next;
            private bool headDone;
            private float[] widths;

            public Pager(ReportContent content)
            {
                this.content = content;
                rows = content.Cells().ToList();
                headers = content.Headers();
            }

            public bool Done
            {
                get { return headDone && next >= rows.Count; }
            }

            public void Reset()
            {
                next = 0;
                headDone = false;
            }

            public void LayPage(Graphics g, RectangleF bounds, int pageNumber, bool draw)
            {
                using (var titleFont = new Font(FontFamily.GenericSansSerif, 12f, FontStyle.Bold))
                using (var font = new Font(FontFamily.GenericSansSerif, 8f))
                using (var bold = new Font(FontFamily.GenericSansSerif, 8f, FontStyle.Bold))
                using (var format = new StringFormat(StringFormatFlags.DirectionRightToLeft | StringFormatFlags.NoWrap) { Trimming = StringTrimming.EllipsisCharacter })
                {
                    float y = bounds.Top;
                    float lineHeight = font.GetHeight(g) + 2;
                    // Page number at the foot of the page.
                    float bottom = bounds.Bottom - lineHeight;
                    if (!headDone)
                    {
                        float h = titleFont.GetHeight(g) + 4;
                        if (draw) g.DrawString(content.Title, titleFont, Brushes.Black, new RectangleF(bounds.Left, y, bounds.Width, h), format);
                        y += h;
                        foreach (var line in content.HeadLines().Skip(1))
                        {
                            if (draw) g.DrawString(line, font, Brushes.Black, new RectangleF(bounds.Left, y, bounds.Width, lineHeight), format);
                            y += lineHeight;
                        }
                        y += lineHeight / 2;
                        headDone = true;
                    }
                    if (widths == null) widths = Widths(g, font, bold, bounds.Width);

                    if (headers.Length > 0 && next < rows.Count)
                    {
                        if (draw) DrawRow(g, headers, bold, format, bounds, y, lineHeight);
                        y += lineHeight;
                        if (draw) g.DrawLine(Pens.Black, bounds.Left, y, bounds.Right, y);
                        y += 2;
                    }
                    while (next < rows.Count && (y + lineHeight <= bottom || y <= bounds.Top + 3 * lineHeight))
                    {
                        if (draw) DrawRow(g, rows[next], font, format, bounds, y, lineHeight);
                        y += lineHeight;
                        next++;
                    }
                    if (draw)
                    {
                        using (var center = new StringFormat { Alignment = StringAlignment.Center })
                            g.DrawString(pageNumber.ToString(CultureInfo.InvariantCulture), font, Brushes.Black, new RectangleF(bounds.Left, bottom, bounds.Width, lineHeight), center);
                    }
                }
            }

            private void DrawRow(Graphics g, string[] cells, Font font, StringFormat format, RectangleF bounds, float y, float lineHeight)
            {
                // The first column stands at the right.
                float x = bounds.Right;
                for (int i = 0; i < cells.Length && i < widths.Length; i++)
                {
                    x -= widths[i];
                    if (widths[i] > 1) g.DrawString(cells[i], font, Brushes.Black, new RectangleF(x, y, widths[i] - 4, lineHeight), format);
                }
            }

            /// <summary>Each column as wide as its widest text, all narrowed alike to fit the page.</summary>
            private float[] Widths(Graphics g, Font font, Font bold, float pageWidth)
            {
                var result = new float[headers.Length];
                for (int i = 0; i < headers.Length; i++)
                {
                    float w = g.MeasureString(headers[i], bold).Width;
                    // The first rows give the widths, as a long report would take too long to measure.
                    foreach (var r in rows.Take(500)) w = Math.Max(w, g.MeasureString(r[i], font).Width);
                    result[i] = Math.Min(w + 6, pageWidth / 3);
                }
                float total = result.Sum();
                if (total > pageWidth)
                    for (int i = 0; i < result.Length; i++) result[i] = result[i] * pageWidth / total;
                return result;
            }
        }
    }
}
