using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using BaseComponent;
using BusinessLogic;

namespace Braterel.Baohanh
{
    /// <summary>
    /// List screen for job-type catalogue entries; loading, deleting and opening the entry form go
    /// through the ListBase overrides, with data from the Catalog_Job business layer.
    /// </summary>
    public class CatalogJobList : ListBase
    {
        private System.ComponentModel.IContainer components = null;


        public CatalogJobList()
        {
            InitializeComponent();
			VisbleIn = false;
			VisbleInCt = false;
        }

        protected override void ListBase_Load(object sender, EventArgs e)
        {
            // NameClass must be set before base.ListBase_Load runs, since the base load may read
            // it.
            NameClass = GetType().ToString();
            base.ListBase_Load(sender, e);
            base.SetTitle("Danh mục công việc");
        }

        public override DataTable GetDataTable()
        {
            // Only the first table of the returned data set is shown.
            return BrateRelDatabaseFacade.GetCatalog_JobBL().GetDataSet().Tables[0];
        }

        protected override int Delete(DataRow r)
        {
            // The direct cast throws if JobID is DBNull or not a string.
            string id = (string)r["JobID"];
            BrateRelDatabaseFacade.GetCatalog_JobBL().Delete(id);
            // One row is always reported as deleted; a failure only surfaces as an exception from
            // Delete.
            return 1;
        }

        protected override void OpenUI()
        {
            frmUI = new CatalogJobUI();
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Text = "CatalogJobList";
		}

        #endregion
    }
}
