// Stands in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer: a plain
// Windows Forms control that shows its report's title and parameter values above the report's
// rows in a grid, with Print and Export buttons. No page layout is drawn.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportSource;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    /// <summary>Which tool panel the viewer shows beside the report.</summary>
    public enum ToolPanelViewType
    {
        None = 0,
        GroupTree = 1,
        ParameterPanel = 2,
    }

    public class CrystalReportViewer : UserControl
    {
        private readonly ToolStrip toolbar = new ToolStrip();
        private readonly ToolStripButton printButton = new ToolStripButton("چاپ");
        private readonly ToolStripButton exportButton = new ToolStripButton("ذخیره در فایل");
        private readonly Label titleLabel = new Label();
        private readonly Label parametersLabel = new Label();
        private readonly DataGridView grid = new DataGridView();
        private object reportSource;
        private string selectionFormula = "";
        private string viewTimeSelectionFormula = "";

        public CrystalReportViewer()
        {
            grid.Dock = DockStyle.Fill;
            grid.ReadOnly = true;
            grid.AllowUserToAddRows = false;
            grid.AllowUserToDeleteRows = false;
            grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells;
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            grid.RowHeadersVisible = false;
            grid.BackgroundColor = SystemColors.Window;
            grid.Click += (s, e) => OnClick(e);
            grid.DataBindingComplete += (s, e) => CaptionHeaders();

            parametersLabel.Dock = DockStyle.Top;
            parametersLabel.AutoSize = false;
            parametersLabel.Padding = new Padding(4);

            titleLabel.Dock = DockStyle.Top;
            titleLabel.Height = 30;
            titleLabel.TextAlign = ContentAlignment.MiddleCenter;
            titleLabel.Font = new Font(Font.FontFamily, 12f, FontStyle.Bold);

            printButton.Click += (s, e) => PrintReport();
            exportButton.Click += (s, e) => ExportReport();
            toolbar.Items.Add(printButton);
            toolbar.Items.Add(exportButton);
            toolbar.Dock = DockStyle.Top;

            // Added last to first: the last docks topmost.
            Controls.Add(grid);
            Controls.Add(parametersLabel);
            Controls.Add(titleLabel);
            Controls.Add(toolbar);
            ShowReport();
        }

        /// <summary>The report shown: a ReportDocument, or a cached report source that builds one.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public object ReportSource
        {
            get { return reportSource; }
            set
            {
                var cached = value as ICachedReport;
                // A file path string is kept as it is and nothing is shown for it, whereas the
                // Crystal Reports viewer loads a report from such a path.
                reportSource = cached != null ? cached.CreateReport() : value;
                var report = reportSource as ReportDocument;
                if (report != null && selectionFormula.Length > 0) report.RecordSelectionFormula = selectionFormula;
                ShowReport();
            }
        }

        /// <summary>The report's own record selection formula.</summary>
        public string SelectionFormula
        {
            get
            {
                var report = reportSource as ReportDocument;
                return report != null ? report.RecordSelectionFormula : selectionFormula;
            }
            set
            {
                selectionFormula = value ?? "";
                var report = reportSource as ReportDocument;
                if (report != null)
                {
                    report.RecordSelectionFormula = selectionFormula;
                    ShowReport();
                }
            }
        }

        /// <summary>A further record filter applied while viewing.</summary>
        public string ViewTimeSelectionFormula
        {
            get { return viewTimeSelectionFormula; }
            set
            {
                viewTimeSelectionFormula = value ?? "";
                ShowReport();
            }
        }

        /// <summary>
        /// These settings are only stored in this stub and change nothing on screen, unlike the
        /// Crystal Reports viewer, which shows or hides its toolbar buttons, logo, drill-down and
        /// group tree or parameter panel by them.
        /// </summary>
        public int ActiveViewIndex { get; set; } = -1;
        public bool EnableDrillDown { get; set; } = true;
        public bool ShowCloseButton { get; set; } = true;
        public bool ShowGroupTreeButton { get; set; } = true;
        public bool ShowLogo { get; set; } = true;
        public bool ShowParameterPanelButton { get; set; } = true;
        public bool ShowRefreshButton { get; set; } = true;
        public ToolPanelViewType ToolPanelView { get; set; } = ToolPanelViewType.GroupTree;
        public int ToolPanelWidth { get; set; } = 200;

        /// <summary>Asks for a printer and page range, then prints the report there.</summary>
        public void PrintReport()
        {
            var report = reportSource as ReportDocument;
            if (report == null) return;
            using (var dialog = new PrintDialog())
            {
                dialog.AllowSomePages = true;
                dialog.UseEXDialog = true;
                if (dialog.ShowDialog(FindForm()) != DialogResult.OK) return;
                var settings = dialog.PrinterSettings;
                report.PrintOptions.PrinterName = settings.PrinterName;
                bool some = settings.PrintRange == System.Drawing.Printing.PrintRange.SomePages;
                report.PrintToPrinter(settings.Copies, settings.Collate, some ? settings.FromPage : 0, some ? settings.ToPage : 0);
            }
        }

        /// <summary>Asks for a file and writes the report to it (CSV, tab separated or plain text).</summary>
        public void ExportReport()
        {
            var report = reportSource as ReportDocument;
            if (report == null) return;
            using (var dialog = new SaveFileDialog())
            {
                // Only CSV, tab separated and plain text are offered here, whereas the Crystal
                // Reports viewer's export also offers formats such as PDF, Word and Excel.
                dialog.Filter = "CSV (*.csv)|*.csv|Tab separated text (*.tsv)|*.tsv|Text (*.txt)|*.txt";
                if (dialog.ShowDialog(FindForm()) != DialogResult.OK) return;
                var format = dialog.FilterIndex == 1 ? ExportFormatType.CharacterSeparatedValues
                    : dialog.FilterIndex == 2 ? ExportFormatType.TabSeperatedText : ExportFormatType.Text;
                report.ExportToDisk(format, dialog.FileName);
            }
        }

        private void ShowReport()
        {
            var report = reportSource as ReportDocument;
            printButton.Enabled = exportButton.Enabled = report != null;
            if (report == null)
            {
                titleLabel.Text = "";
                parametersLabel.Text = "";
                parametersLabel.Height = 0;
                grid.DataSource = null;
                return;
            }
            ReportContent content;
            try
            {
                content = ReportContent.Of(report, viewTimeSelectionFormula);
            }
            catch (Exception ex)
            {
                // As a report's formula error would: the message instead of the rows.
                titleLabel.Text = report.ReportName;
                parametersLabel.Text = ex.Message;
                parametersLabel.Height = 60;
                grid.DataSource = null;
                return;
            }
            titleLabel.Text = content.Title;
            parametersLabel.Text = string.Join("    ", content.ShownParameters().Select(p => p.Key + ": " + p.Value));
            FitParameters();
            grid.DataSource = content.Rows;
        }

        /// <summary>Column headers from the columns' captions.</summary>
        private void CaptionHeaders()
        {
            var view = grid.DataSource as System.Data.DataView;
            if (view == null) return;
            foreach (DataGridViewColumn c in grid.Columns)
            {
                var column = view.Table.Columns[c.DataPropertyName];
                if (column != null) c.HeaderText = column.Caption;
            }
        }

        /// <summary>Makes the parameter label as tall as its wrapped text.</summary>
        private void FitParameters()
        {
            if (parametersLabel.Text.Length == 0)
            {
                parametersLabel.Height = 0;
                return;
            }
            var size = TextRenderer.MeasureText(parametersLabel.Text, parametersLabel.Font, new Size(Math.Max(100, ClientSize.Width - 8), int.MaxValue), TextFormatFlags.WordBreak);
            parametersLabel.Height = size.Height + 10;
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            FitParameters();
        }
    }
}
