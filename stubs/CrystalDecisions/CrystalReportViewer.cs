// Stand-in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer (a report
// renderer, not rebuilt): a Windows Forms control that shows the report plainly, its labels
// (parameter values, texts) in a list and each data source table in a grid.
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        private readonly ListView labels = new ListView();
        private readonly TabControl tables = new TabControl();
        private object reportSource;

        public CrystalReportViewer()
        {
            labels.Dock = DockStyle.Top;
            labels.Height = 120;
            labels.View = View.Details;
            labels.FullRowSelect = true;
            labels.HeaderStyle = ColumnHeaderStyle.None;
            labels.RightToLeft = RightToLeft.Yes;
            labels.RightToLeftLayout = true;
            labels.Columns.Add("", 200);
            labels.Columns.Add("", 400);
            tables.Dock = DockStyle.Fill;
            tables.RightToLeft = RightToLeft.Yes;
            tables.RightToLeftLayout = true;
            Controls.Add(tables);
            Controls.Add(labels);
        }

        /// <summary>A ReportDocument, or the path of a report file to load.</summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public object ReportSource
        {
            get { return reportSource; }
            set
            {
                var path = value as string;
                if (path != null)
                {
                    var doc = new ReportDocument();
                    doc.Load(path);
                    value = doc;
                }
                reportSource = value;
                ShowReport(value as ReportDocument);
            }
        }

        /// <summary>
        /// ActiveViewIndex and the options below are only stored, and nothing here reads them. In
        /// the Crystal Reports viewer they show or hide the group tree, the status bar and toolbar
        /// buttons, and the selection formula filters the records shown.
        /// </summary>
        public int ActiveViewIndex { get; set; } = -1;
        public bool DisplayGroupTree { get; set; }
        public bool DisplayStatusBar { get; set; }
        public string SelectionFormula { get; set; } = "";
        public string ViewTimeSelectionFormula { get; set; } = "";
        public bool ShowCloseButton { get; set; }
        public bool ShowGotoPageButton { get; set; }
        public bool ShowGroupTreeButton { get; set; }
        public bool ShowRefreshButton { get; set; }
        public bool ShowTextSearchButton { get; set; }

        public void PrintReport()
        {
            var doc = reportSource as ReportDocument;
            if (doc != null) doc.PrintToPrinter(1, false, 0, 0);
        }

        public void RefreshReport()
        {
            ShowReport(reportSource as ReportDocument);
        }

        /// <summary>Values set on the report after it was given are shown once the viewer appears.</summary>
        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            if (Visible) ShowReport(reportSource as ReportDocument);
        }

        private void ShowReport(ReportDocument doc)
        {
            labels.Items.Clear();
            foreach (TabPage p in tables.TabPages) p.Dispose();
            tables.TabPages.Clear();
            if (doc == null) return;
            labels.Items.Add(new ListViewItem(new[] { "", doc.Name }));
            foreach (var l in PlainReport.Labels(doc)) labels.Items.Add(new ListViewItem(new[] { l.Key, l.Value }));
            DataSet rows;
            try
            {
                rows = doc.Rows();
            }
            catch (Exception ex)
            {
                // As the viewer tells that the report's data could not be read.
                labels.Items.Add(new ListViewItem(new[] { "Error", ex.Message }));
                return;
            }
            foreach (DataTable t in rows.Tables)
            {
                var page = new TabPage(t.TableName);
                var grid = new DataGridView
                {
                    Dock = DockStyle.Fill,
                    ReadOnly = true,
                    AllowUserToAddRows = false,
                    AllowUserToDeleteRows = false,
                    AutoGenerateColumns = true,
                    DataSource = t,
                    RightToLeft = RightToLeft.Yes,
                };
                page.Controls.Add(grid);
                tables.TabPages.Add(page);
            }
        }
    }
}
