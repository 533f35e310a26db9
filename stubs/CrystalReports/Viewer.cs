// Stand-in for Crystal Reports, namespace CrystalDecisions.Windows.Forms: the report viewer. Given a
// ReportDocument it shows plainly, on a white page that scrolls, the report's name, its parameters
// with their values and the rows of its data (ReportPage); PrintReport, or its toolbar's Print button,
// prints the same page.
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : Control
    {
        private readonly Panel _scroller;
        private readonly PageControl _page;
        private object _reportSource;

        public CrystalReportViewer()
        {
            _scroller = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.AppWorkspace };
            _page = new PageControl { Location = new Point(0, 0) };
            _scroller.Controls.Add(_page);
            Controls.Add(_scroller);
            // Print is the only button, where the Crystal Reports viewer's toolbar also offers
            // export, page navigation and zoom.
            var bar = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
            bar.Items.Add(new ToolStripButton("Print...", null, (s, e) => PrintReport()));
            Controls.Add(bar);
        }

        /// <summary>
        /// Only stored; this viewer has a single view.
        /// </summary>
        public int ActiveViewIndex { get; set; }

        public BorderStyle BorderStyle
        {
            get => _scroller.BorderStyle;
            set => _scroller.BorderStyle = value;
        }

        /// <summary>
        /// Kept but never read, like ViewTimeSelectionFormula: every row of the data is shown,
        /// unlike Crystal Reports, where a selection formula filters the report's records.
        /// </summary>
        public string SelectionFormula { get; set; } = "";

        public string ViewTimeSelectionFormula { get; set; } = "";

        /// <summary>
        /// Only stored; there is no group tree panel to show or hide.
        /// </summary>
        public bool DisplayGroupTree { get; set; } = true;

        public object ReportSource
        {
            get => _reportSource;
            set
            {
                _reportSource = value;
                ShowReport();
            }
        }

        // Shows the report again, with what was set on it since.
        public override void Refresh()
        {
            ShowReport();
            base.Refresh();
        }

        public void PrintReport()
        {
            var report = _reportSource as ReportDocument;
            if (report == null)
                return;
            if (PrinterSettings.InstalledPrinters.Count == 0)
            {
                MessageBox.Show(FindForm(), "No printer is installed.", report.ReportName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            using (var document = ReportPage.From(report).CreatePrintDocument())
            using (var dialog = new PrintDialog { Document = document, UseEXDialog = true })
            {
                if (dialog.ShowDialog(FindForm()) == DialogResult.OK)
                    document.Print();
            }
        }

        private void ShowReport()
        {
            var report = _reportSource as ReportDocument;
            _page.Show(report == null ? null : ReportPage.From(report));
        }

        private sealed class PageControl : Control
        {
            private ReportPage _content;
            private ReportPage.Layout _layout;

            public PageControl()
            {
                DoubleBuffered = true;
                BackColor = Color.White;
                Visible = false;
            }

            public void Show(ReportPage content)
            {
                _content = content;
                _layout = null;
                Visible = content != null;
                if (content == null)
                    return;
                using (var bitmap = new Bitmap(1, 1))
                using (var g = Graphics.FromImage(bitmap))
                    _layout = content.Measure(g);
                var margin = ReportPage.ScreenMargin;
                Size = new Size((int)Math.Ceiling(_layout.Width) + 2 * margin, (int)Math.Ceiling(_layout.Height) + 2 * margin);
                Invalidate();
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                if (_layout == null)
                    return;
                float y = ReportPage.ScreenMargin;
                foreach (var line in _layout.Lines)
                {
                    var height = _layout.HeightOf(line);
                    if (y + height >= e.ClipRectangle.Top && y <= e.ClipRectangle.Bottom)
                        _layout.Draw(e.Graphics, line, ReportPage.ScreenMargin, y);
                    y += height;
                }
            }
        }
    }
}
