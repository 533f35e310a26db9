/*
 * The caller sets XMLfileName and TableName before the form is shown. Load reads the file, finds
 * or adds the table and binds it to the grid. Save writes the whole DataSet back to the same
 * resolved path and closes, while the Close button drops unsaved edits.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace Common
{
    /// <summary>
    /// Editor of one table (one text column "Name") of an XML catalogue file, e.g. the error list
    /// "Error" of XMLCatalog.xml. The other tables of the file are written back unchanged.
    /// </summary>
    public class SaveXmlFileUI : DevExpress.XtraEditors.XtraForm
    {
        public string XMLfileName;
        public string TableName;

        private DataSet ds;
        private DataGridView grid;
        private DevExpress.XtraEditors.SimpleButton btnSave;
        private DevExpress.XtraEditors.SimpleButton btnExit;

        public SaveXmlFileUI()
        {
            InitializeComponent();
        }

        private void SaveXmlFileUI_Load(object sender, EventArgs e)
        {
            this.Text = TableName + " - " + XMLfileName;
            ds = new ClassXml().ReadXmlfiletoDataSet(XMLfileName);
            // A missing file or table yields a new table with one string column Name, which saving
            // then adds to the file.
            DataTable tb = ds.Tables[TableName];
            if (tb == null)
            {
                tb = ds.Tables.Add(TableName);
                tb.Columns.Add("Name", typeof(string));
            }
            grid.DataSource = tb;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            grid.EndEdit();
            ds.WriteXml(ClassXml.FullPath(XMLfileName));
            Close();
        }

        private void InitializeComponent()
        {
            this.grid = new DataGridView();
            this.btnSave = new DevExpress.XtraEditors.SimpleButton();
            this.btnExit = new DevExpress.XtraEditors.SimpleButton();
            this.SuspendLayout();
            this.grid.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.grid.Location = new System.Drawing.Point(8, 8);
            this.grid.Size = new System.Drawing.Size(384, 250);
            this.grid.AllowUserToAddRows = true;
            this.grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            this.btnSave.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.btnSave.Location = new System.Drawing.Point(206, 266);
            this.btnSave.Size = new System.Drawing.Size(90, 23);
            this.btnSave.Text = "&Lưu";
            this.btnSave.Click += new EventHandler(this.btnSave_Click);
            this.btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.btnExit.Location = new System.Drawing.Point(302, 266);
            this.btnExit.Size = new System.Drawing.Size(90, 23);
            this.btnExit.Text = "Đó&ng";
            this.btnExit.Click += delegate { Close(); };
            this.ClientSize = new System.Drawing.Size(400, 297);
            this.Controls.Add(this.grid);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnExit);
            this.StartPosition = FormStartPosition.CenterParent;
            this.Load += new EventHandler(this.SaveXmlFileUI_Load);
            this.ResumeLayout(false);
        }
    }
}
