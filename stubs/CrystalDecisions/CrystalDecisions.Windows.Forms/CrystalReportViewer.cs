// Stand-in for the outside library CrystalDecisions.Windows.Forms (Crystal Reports), written from
// the program's callers. The viewer renders no layout: it shows each table that the report holds
// in a grid on its own tab, under a toolbar (a ToolStrip among its Controls, which the program
// adds its own buttons to) with print and export buttons.
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportSource;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType
    {
        None,
        GroupTree,
        ParameterPanel
    }

    public class CrystalReportViewer : UserControl
    {
        private readonly ToolStrip _toolbar = new ToolStrip();
        private readonly TabControl _tabs = new TabControl();
        private object _reportSource;
        private ReportDocument _report;

        public CrystalReportViewer()
        {
            _tabs.Dock = DockStyle.Fill;
            _toolbar.Dock = DockStyle.Top;
            _toolbar.Items.Add(new ToolStripButton("Imprimir", null, (s, e) => PrintReport()));
            _toolbar.Items.Add(new ToolStripButton("Exportar", null, (s, e) => ExportWithDialog()));
            // The fill control goes in first so that the toolbar docks above it.
            Controls.Add(_tabs);
            Controls.Add(_toolbar);
            DisplayStatusBar = true;
            ShowCloseButton = true;
            ShowGroupTreeButton = true;
            ShowLogo = true;
            ShowParameterPanelButton = true;
        }

        public int ActiveViewIndex { get; set; }
        public bool DisplayStatusBar { get; set; }
        public bool ShowCloseButton { get; set; }
        public bool ShowGroupTreeButton { get; set; }
        public bool ShowLogo { get; set; }
        public bool ShowParameterPanelButton { get; set; }
        public ToolPanelViewType ToolPanelView { get; set; }

        /// <summary>A report document, or a cached-report component whose report is then made.</summary>
        public object ReportSource
        {
            get { return _reportSource; }
            set
            {
                _reportSource = value;
                ICachedReport cached = value as ICachedReport;
                _report = cached != null ? cached.CreateReport() : value as ReportDocument;
                ShowReport();
            }
        }

        /// <summary>Shows the report's tables again, as they are bound now.</summary>
        public override void Refresh()
        {
            ShowReport();
            base.Refresh();
        }

        /// <summary>Prints the report's text on the default printer; on a machine without a printer
        /// the text is written to a file in the temporary folder instead.</summary>
        public void PrintReport()
        {
            if (_report == null) return;
            string text = _report.ToText();
            if (!HasPrinter())
            {
                string folder = Path.Combine(Path.GetTempPath(), "CrystalDecisions");
                Directory.CreateDirectory(folder);
                string name = Path.GetFileNameWithoutExtension(_report.Title) + "-" + DateTime.Now.ToString("yyyyMMddHHmmssfff") + ".txt";
                File.WriteAllText(Path.Combine(folder, name), text);
                return;
            }
            string[] lines = text.Replace("\r\n", "\n").Split('\n');
            int next = 0;
            using (var font = new Font(FontFamily.GenericMonospace, 8f))
            using (var document = new PrintDocument())
            {
                document.DocumentName = _report.Title;
                document.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top;
                    float height = font.GetHeight(e.Graphics);
                    while (next < lines.Length && y + height <= e.MarginBounds.Bottom)
                    {
                        e.Graphics.DrawString(lines[next].Replace("\t", "    "), font, Brushes.Black, e.MarginBounds.Left, y);
                        y += height;
                        next++;
                    }
                    e.HasMorePages = next < lines.Length;
                };
                document.Print();
            }
        }

        private static bool HasPrinter()
        {
            try
            {
                return PrinterSettings.InstalledPrinters.Count > 0;
            }
            catch (Exception)
            {
                return false;
            }
        }

        private void ExportWithDialog()
        {
            if (_report == null) return;
            using (var dialog = new SaveFileDialog())
            {
                dialog.Filter = "PDF (*.pdf)|*.pdf|Texto (*.txt)|*.txt";
                dialog.FileName = Path.GetFileNameWithoutExtension(_report.Title);
                if (dialog.ShowDialog(this) == DialogResult.OK)
                    _report.ExportToDisk(ExportFormatType.PortableDocFormat, dialog.FileName);
            }
        }

        private void ShowReport()
        {
            while (_tabs.TabPages.Count > 0)
            {
                TabPage old = _tabs.TabPages[0];
                _tabs.TabPages.RemoveAt(0);
                old.Dispose();
            }
            if (_report == null) return;
            foreach (Table table in _report.BoundTables)
            {
                var page = new TabPage(table.Name);
                var grid = new DataGridView
                {
                    Dock = DockStyle.Fill,
                    ReadOnly = true,
                    AllowUserToAddRows = false,
                    AllowUserToDeleteRows = false,
                    DataSource = table.Data
                };
                page.Controls.Add(grid);
                _tabs.TabPages.Add(page);
            }
        }
    }
}
