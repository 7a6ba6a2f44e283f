// Stand-in for Crystal Reports' viewer control (CrystalDecisions.Windows.Forms, a renderer not to be had here):
// shows the report handed in as ReportSource (its text objects and data rows) as plain read-only text; print and
// export go to the report's own PrintToPrinter and ExportToDisk.
using System;
using System.Drawing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportSource;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        readonly TextBox text = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false, Dock = DockStyle.Fill, Font = new Font(FontFamily.GenericMonospace, 9), BackColor = Color.White };
        object source;
        public CrystalReportViewer() { Controls.Add(text); }

        public object ReportSource { get => source; set { source = value; RefreshReport(); } }
        ReportDocument Report => source as ReportDocument ?? (source as ICachedReport)?.CreateReport();

        public int ActiveViewIndex { get; set; }
        public bool DisplayGroupTree { get; set; }
        public bool ShowGroupTreeButton { get; set; }
        public bool ShowPrintButton { get; set; }
        public bool ShowExportButton { get; set; }
        public bool ShowRefreshButton { get; set; }
        public bool EnableDrillDown { get; set; }
        public bool EnableToolTips { get; set; }
        public string SelectionFormula { get; set; } = "";
        public string ViewTimeSelectionFormula { get; set; } = "";

        public void RefreshReport() => text.Text = (Report?.ToText() ?? "").Replace("\r\n", "\n").Replace("\n", "\r\n");

        public void PrintReport() => Report?.PrintToPrinter(1, false, 0, 0);

        /// <summary>Asks for a file and exports the report there: a PDF for .pdf, else plain text.</summary>
        public void ExportReport()
        {
            if (Report == null) return;
            using (var dlg = new SaveFileDialog { Filter = "PDF (*.pdf)|*.pdf|Text (*.txt)|*.txt", FileName = Report.Name })
                if (dlg.ShowDialog(this) == DialogResult.OK)
                    Report.ExportToDisk(dlg.FileName.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) ? ExportFormatType.PortableDocFormat : ExportFormatType.Text, dlg.FileName);
        }
    }
}
