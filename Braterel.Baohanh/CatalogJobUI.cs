/*
 * Edits one Catalog_Job record through the UIBase cycle. The base fills the editors by their Tags,
 * which match the Catalog_Job column names, and this form builds a Catalog_Job from the editors
 * for the business layer. The job code can be edited only while adding. Validation rejects an
 * empty code or name and, for a new record, a code already stored.
 */
using System;
using System.Windows.Forms;
using BaseComponent;
using BusinessLogic;
using BusinessObjects;
using DevExpress.XtraEditors;

namespace Braterel.Baohanh
{
    /// <summary>
    /// Entry form of a repair job type (Catalog_Job): code, name, time, type, cost, fee and notes.
    /// The code can't be changed once saved.
    /// </summary>
    public class CatalogJobUI : UIBase
    {
        private DevExpress.XtraEditors.TextEdit txtJobID;
        private DevExpress.XtraEditors.TextEdit txtJobName;
        private DevExpress.XtraEditors.SpinEdit spinJob_Time;
        private DevExpress.XtraEditors.TextEdit txtJob_Type;
        private DevExpress.XtraEditors.SpinEdit spinJob_Cost;
        private DevExpress.XtraEditors.SpinEdit spinJob_Fee;
        private DevExpress.XtraEditors.MemoEdit txtNotes;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private System.ComponentModel.IContainer components = null;

        public CatalogJobUI()
        {
            InitializeComponent();
            // These run after both InitializeComponent calls, so the base buttons stay hidden.
            visiblePrint = false;
            visibleA1 = false;
            visibleA2 = false;
        }

        protected override void UIBase_Load(object sender, EventArgs e)
        {
            base.UIBase_Load(sender, e);
            // This is set after the base load so it follows the isAddNew the list form passed in.
            txtJobID.Properties.ReadOnly = !isAddNew;
            if (isAddNew)
                txtJobID.Focus();
            else
                txtJobName.Focus();
        }

        private Catalog_Job GetObject()
        {
            Catalog_Job obj = new Catalog_Job();
            obj.JobID = txtJobID.Text.Trim();
            obj.JobName = txtJobName.Text.Trim();
            // The cast drops any fraction, so 2.7 is stored as 2.
            obj.Job_Time = (int)spinJob_Time.Value;
            obj.Job_Type = txtJob_Type.Text;
            obj.Job_Cost = spinJob_Cost.Value;
            obj.Job_Fee = spinJob_Fee.Value;
            obj.Notes = txtNotes.Text;
            return obj;
        }

        protected override int Add()
        {
            // Always returns 1, so Save closes the form. A failure has to surface as an exception,
            // which Save shows as an error.
            BrateRelDatabaseFacade.GetCatalog_JobBL().Add(GetObject());
            return 1;
        }

        protected override int Edit()
        {
            BrateRelDatabaseFacade.GetCatalog_JobBL().Update(GetObject());
            return 1;
        }

        protected override void ResetAllControl()
        {
            base.ResetAllControl();
            // Reset follows save-and-add, which has just set isAddNew, so the code becomes
            // editable again for the next record.
            txtJobID.Properties.ReadOnly = !isAddNew;
        }

        /// <summary>
        /// True when the code is already in Catalog_Job (after showing an error).
        /// </summary>
        protected override bool CheckID()
        {
            // The code is trimmed as in GetObject, so " J01 " is checked as "J01". An empty code
            // counts as free.
            if (Data.ChecIDEixts("Catalog_Job", "JobID", txtJobID.Text.Trim()))
            {
                MessageEx.Show(Braterel.Baohanh.Properties.Resources.CodeExists, Braterel.Baohanh.Properties.Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtJobID.Focus();
                return true;
            }
            return false;
        }

        protected override bool CheckValidField()
        {
            // Checks run in the order code, name, then existence. The first failure marks its
            // editor, focuses it and stops.
            ClearError();
            if (txtJobID.Text.Trim().Length == 0)
            {
                SetError(txtJobID);
                txtJobID.Focus();
                MessageEx.Show(Braterel.Baohanh.Properties.Resources.CodeIsNotEmpty, Braterel.Baohanh.Properties.Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            if (txtJobName.Text.Trim().Length == 0)
            {
                SetError(txtJobName);
                txtJobName.Focus();
                MessageEx.Show(Braterel.Baohanh.Properties.Resources.NameIsNotEmpty, Braterel.Baohanh.Properties.Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            // Only new records are checked against the table. An edited record keeps its locked
            // code.
            if (isAddNew)
                return !CheckID();
            return true;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Moves the base buttons into this smaller form. Save, save-and-add, reset and close sit
        /// along y = 252 with tab indexes after the seven editors, and the hidden A1, A2 and print
        /// buttons share x = 12. Each editor's Tag is the column UIBase fills it from, and the spin
        /// editors start at 0.
        /// </summary>
        private void InitializeComponent()
        {
            this.txtJobID = new DevExpress.XtraEditors.TextEdit();
            this.txtJobName = new DevExpress.XtraEditors.TextEdit();
            this.spinJob_Time = new DevExpress.XtraEditors.SpinEdit();
            this.txtJob_Type = new DevExpress.XtraEditors.TextEdit();
            this.spinJob_Cost = new DevExpress.XtraEditors.SpinEdit();
            this.spinJob_Fee = new DevExpress.XtraEditors.SpinEdit();
            this.txtNotes = new DevExpress.XtraEditors.MemoEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJob_Time.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJob_Type.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJob_Cost.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJob_Fee.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // btnSave, btnSave2, btnReset, btnExit
            // 
            this.btnSave.Location = new System.Drawing.Point(130, 252);
            this.btnSave.TabIndex = 7;
            this.btnSave2.Location = new System.Drawing.Point(226, 252);
            this.btnSave2.TabIndex = 8;
            this.btnReset.Location = new System.Drawing.Point(322, 252);
            this.btnReset.TabIndex = 9;
            this.btnExit.Location = new System.Drawing.Point(418, 252);
            this.btnExit.TabIndex = 10;
            this.btnA1.Location = new System.Drawing.Point(12, 252);
            this.btnA2.Location = new System.Drawing.Point(12, 252);
            this.btnPrint.Location = new System.Drawing.Point(12, 252);
            // 
            // labels
            // 
            this.labelControl1.Location = new System.Drawing.Point(15, 18);
            this.labelControl1.Size = new System.Drawing.Size(100, 13);
            this.labelControl1.Text = "Mã công việc (*)";
            this.labelControl2.Location = new System.Drawing.Point(15, 48);
            this.labelControl2.Size = new System.Drawing.Size(100, 13);
            this.labelControl2.Text = "Tên công việc (*)";
            this.labelControl3.Location = new System.Drawing.Point(15, 78);
            this.labelControl3.Size = new System.Drawing.Size(100, 13);
            this.labelControl3.Text = "Loại công việc";
            this.labelControl4.Location = new System.Drawing.Point(15, 108);
            this.labelControl4.Size = new System.Drawing.Size(100, 13);
            this.labelControl4.Text = "Thời gian";
            this.labelControl5.Location = new System.Drawing.Point(15, 138);
            this.labelControl5.Size = new System.Drawing.Size(100, 13);
            this.labelControl5.Text = "Chi phí";
            this.labelControl6.Location = new System.Drawing.Point(275, 138);
            this.labelControl6.Size = new System.Drawing.Size(60, 13);
            this.labelControl6.Text = "Tiền công";
            this.labelControl7.Location = new System.Drawing.Point(15, 168);
            this.labelControl7.Size = new System.Drawing.Size(100, 13);
            this.labelControl7.Text = "Ghi chú";
            // 
            // editors
            // 
            this.txtJobID.Location = new System.Drawing.Point(125, 15);
            this.txtJobID.Name = "txtJobID";
            this.txtJobID.Size = new System.Drawing.Size(140, 20);
            this.txtJobID.TabIndex = 0;
            this.txtJobID.Tag = "JobID";
            this.txtJobName.Location = new System.Drawing.Point(125, 45);
            this.txtJobName.Name = "txtJobName";
            this.txtJobName.Size = new System.Drawing.Size(383, 20);
            this.txtJobName.TabIndex = 1;
            this.txtJobName.Tag = "JobName";
            this.txtJob_Type.Location = new System.Drawing.Point(125, 75);
            this.txtJob_Type.Name = "txtJob_Type";
            this.txtJob_Type.Size = new System.Drawing.Size(383, 20);
            this.txtJob_Type.TabIndex = 2;
            this.txtJob_Type.Tag = "Job_Type";
            this.spinJob_Time.EditValue = 0m;
            this.spinJob_Time.Location = new System.Drawing.Point(125, 105);
            this.spinJob_Time.Name = "spinJob_Time";
            this.spinJob_Time.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinJob_Time.Size = new System.Drawing.Size(140, 20);
            this.spinJob_Time.TabIndex = 3;
            this.spinJob_Time.Tag = "Job_Time";
            this.spinJob_Cost.EditValue = 0m;
            this.spinJob_Cost.Location = new System.Drawing.Point(125, 135);
            this.spinJob_Cost.Name = "spinJob_Cost";
            this.spinJob_Cost.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinJob_Cost.Properties.DisplayFormat.FormatString = "###,##0";
            this.spinJob_Cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinJob_Cost.Size = new System.Drawing.Size(140, 20);
            this.spinJob_Cost.TabIndex = 4;
            this.spinJob_Cost.Tag = "Job_Cost";
            this.spinJob_Fee.EditValue = 0m;
            this.spinJob_Fee.Location = new System.Drawing.Point(368, 135);
            this.spinJob_Fee.Name = "spinJob_Fee";
            this.spinJob_Fee.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinJob_Fee.Properties.DisplayFormat.FormatString = "###,##0";
            this.spinJob_Fee.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinJob_Fee.Size = new System.Drawing.Size(140, 20);
            this.spinJob_Fee.TabIndex = 5;
            this.spinJob_Fee.Tag = "Job_Fee";
            this.txtNotes.Location = new System.Drawing.Point(125, 165);
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.Size = new System.Drawing.Size(383, 70);
            this.txtNotes.TabIndex = 6;
            this.txtNotes.Tag = "Notes";
            // 
            // CatalogJobUI
            // 
            this.Appearance.BackColor = System.Drawing.Color.Azure;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(520, 287);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtJobID);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.txtJobName);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.txtJob_Type);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.spinJob_Time);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.spinJob_Cost);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.spinJob_Fee);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.txtNotes);
            this.LookAndFeel.SkinName = "Blue";
            this.LookAndFeel.UseDefaultLookAndFeel = false;
            this.MaximizeBox = false;
            this.Name = "CatalogJobUI";
            this.Text = "CÔNG VIỆC SỬA CHỮA";
            ((System.ComponentModel.ISupportInitialize)(this.txtJobID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJob_Time.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJob_Type.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJob_Cost.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJob_Fee.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
