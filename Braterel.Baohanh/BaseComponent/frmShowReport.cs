/*
 * Builds a ReportDocument from the .rpt named in the constructor and shows it in a maximized
 * viewer, or prints it straight away through PrintReport. CreateReport runs anew for each show or
 * print. In order, it applies the logon taken from DataAccess.Data.ConnectionString, the DataSet
 * when one is given, and every parameter collected so far. AddParam must therefore be called
 * before the form loads or before PrintReport.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Windows.Forms;

namespace BaseComponent
{
    /// <summary>
    /// Shows a Crystal report chosen by name: loads ReportPath\name.rpt, applies the database logon
    /// of DataAccess.Data.ConnectionString, the parameters given to AddParam and the data of ds.
    /// </summary>
    public class frmShowReport : Form
    {
        /// <summary>Folder of the .rpt files; set by the program's start.</summary>
        public static string ReportPath = Path.Combine(Application.StartupPath, "Reports");

        public DataSet ds;

        private readonly string reportName;
        /// <summary>
        /// Filled by AddParam and applied in insertion order on each CreateReport.
        /// </summary>
        private readonly List<KeyValuePair<string, object>> parameters = new List<KeyValuePair<string, object>>();
        private CrystalReportViewer crvViewer;

        public frmShowReport(string reportName, DataSet ds)
        {
            this.reportName = reportName;
            this.ds = ds;
            InitializeComponent();
        }

        public void AddParam(object value, string paramName)
        {
            parameters.Add(new KeyValuePair<string, object>(paramName, value));
        }

        /// <summary>Prints the report with these parameters without showing the form.</summary>
        public void PrintReport(string[] names, object[] values)
        {
            // values needs at least as many entries as names; extra values are ignored.
            for (int i = 0; i < names.Length; i++)
                AddParam(values[i], names[i]);
            // The viewer exists from the constructor, so this works without the form ever being
            // shown.
            crvViewer.ReportSource = CreateReport();
            crvViewer.PrintReport();
        }

        private ReportDocument CreateReport()
        {
            ReportDocument report = new ReportDocument();
            report.Load(Path.Combine(ReportPath, reportName + ".rpt"));
            // Without a connection string, the logon stored in the .rpt file is left as it is.
            if (!string.IsNullOrEmpty(DataAccess.Data.ConnectionString))
            {
                SqlConnectionStringBuilder cnn = new SqlConnectionStringBuilder(DataAccess.Data.ConnectionString);
                report.SetDatabaseLogon(cnn.UserID, cnn.Password, cnn.DataSource, cnn.InitialCatalog);
            }
            if (ds != null)
                report.SetDataSource(ds);
            foreach (KeyValuePair<string, object> p in parameters)
                report.SetParameterValue(p.Key, p.Value);
            return report;
        }

        private void frmShowReport_Load(object sender, EventArgs e)
        {
            crvViewer.ReportSource = CreateReport();
        }

        private void frmShowReport_KeyDown(object sender, KeyEventArgs e)
        {
            // KeyPreview lets the form see Esc and Ctrl+P before the viewer does.
            if (e.KeyCode == Keys.Escape)
                Close();
            if (e.KeyCode == Keys.P && e.Control)
                crvViewer.PrintReport();
        }

        private void InitializeComponent()
        {
            this.crvViewer = new CrystalReportViewer();
            this.SuspendLayout();
            this.crvViewer.ActiveViewIndex = -1;
            this.crvViewer.BorderStyle = BorderStyle.FixedSingle;
            this.crvViewer.Dock = DockStyle.Fill;
            this.crvViewer.Name = "crvViewer";
            this.BackColor = System.Drawing.Color.AliceBlue;
            this.ClientSize = new System.Drawing.Size(900, 600);
            this.Controls.Add(this.crvViewer);
            this.KeyPreview = true;
            this.Name = "frmShowReport";
            this.Text = reportName;
            this.WindowState = FormWindowState.Maximized;
            this.Load += new EventHandler(this.frmShowReport_Load);
            this.KeyDown += new KeyEventHandler(this.frmShowReport_KeyDown);
            this.ResumeLayout(false);
        }
    }
}
