/*
 * Runs entry forms through one cycle. On load it records the value of every editor whose Tag is a
 * non-empty string, then calls CreateNewID for a new record or fills the editors from rowEdit by
 * matching Tag to column name. Save validates, checks the key for new records, and calls Add or
 * Edit. It then closes with DialogResult.OK, or for save-and-add switches to a new record. Reset
 * and the extra buttons go through Run, so an exception becomes a message box.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Braterel.Baohanh.Properties;

namespace BaseComponent
{
    /// <summary>
    /// Base of the entry screens. Editors whose Tag holds a column name are filled from rowEdit
    /// when an existing record is opened (isAddNew false) and go back to the values the form
    /// opened with on Reset. Save runs CheckValidField, then Add or Edit; a non-zero result
    /// closes the form.
    /// </summary>
    public class UIBase : XtraForm
    {
        protected SimpleButton btnSave;
        protected SimpleButton btnSave2;
        protected SimpleButton btnReset;
        protected SimpleButton btnA1;
        protected SimpleButton btnA2;
        protected SimpleButton btnPrint;
        protected SimpleButton btnExit;

        /// <summary>
        /// The form starts in add mode. The opener sets isAddNew and rowEdit before the form loads,
        /// since UIBase_Load reads them once.
        /// </summary>
        private bool _isAddNew = true;
        private DataRow _rowEdit;
        protected bool _IsLoad = true;

        private readonly ErrorProvider errorProvider = new ErrorProvider();
        /// <summary>
        /// Maps each tagged editor to its value as designed, filled once on load.
        /// </summary>
        private readonly Dictionary<BaseEdit, object> initialValues = new Dictionary<BaseEdit, object>();

        public UIBase()
        {
            InitializeComponent();
            this.Load += new EventHandler(this.UIBase_Load);
        }

        public bool isAddNew
        {
            get { return _isAddNew; }
            set { _isAddNew = value; }
        }

        public DataRow rowEdit
        {
            get { return _rowEdit; }
            set { _rowEdit = value; }
        }

        public bool visiblePrint { set { btnPrint.Visible = value; } }
        public bool visibleA1 { set { btnA1.Visible = value; } }
        public bool visibleA2 { set { btnA2.Visible = value; } }
        public bool visibleSaveAndSave { set { btnSave2.Visible = value; } }
        public bool visibleReset { set { btnReset.Visible = value; } }

        protected virtual void UIBase_Load(object sender, EventArgs e)
        {
            // The capture comes before FillFromRow, so Reset returns to the designed values even
            // on a form opened for an existing record.
            foreach (BaseEdit edit in TaggedEditors(this))
                initialValues[edit] = GetValue(edit);
            if (isAddNew)
                CreateNewID();
            else if (rowEdit != null)
                FillFromRow(rowEdit);
        }

        /// <summary>
        /// By default Add and Edit return 0 and keep the form open, CheckID reports no clash, and
        /// CheckValidField accepts everything.
        /// </summary>
        protected virtual int Add() { return 0; }
        protected virtual int Edit() { return 0; }
        protected virtual bool CheckID() { return false; }
        protected virtual bool CheckValidField() { return true; }
        protected virtual void CreateNewID() { }
        protected virtual void A1() { }
        protected virtual void A2() { }
        protected virtual void Print() { }

        /// <summary>Puts the tagged editors back to the values the form opened with.</summary>
        protected virtual void ResetAllControl()
        {
            ClearError();
            foreach (KeyValuePair<BaseEdit, object> p in initialValues)
                SetValue(p.Key, p.Value);
        }

        /// <summary>Locks the record: editors become read-only and it can't be saved.</summary>
        protected void ReadOnly()
        {
            btnSave.Enabled = false;
            btnSave2.Enabled = false;
            btnReset.Enabled = false;
            // Only editors are locked. Print, close and the other buttons stay usable.
            LockEditors(this);
        }

        protected void ClearError()
        {
            errorProvider.Clear();
        }

        protected void SetError(Control control)
        {
            errorProvider.SetError(control, Resources.InvalidValue);
        }

        private void Save(bool andNew)
        {
            try
            {
                // A failure returns here before any write, so any message comes from
                // CheckValidField itself.
                if (!CheckValidField())
                    return;
                int result;
                if (isAddNew)
                {
                    // Another user may have taken the new number since the form opened.
                    if (CheckID())
                        CreateNewID();
                    result = Add();
                }
                else
                    result = Edit();
                // Save-and-add keeps the form open. It switches to add mode, forgets the edited
                // row and puts the editors back to their opening values.
                if (andNew)
                {
                    isAddNew = true;
                    rowEdit = null;
                    ResetAllControl();
                }
                else if (result != 0)
                {
                    // Setting DialogResult before Close lets a caller of ShowDialog see OK.
                    DialogResult = DialogResult.OK;
                    Close();
                }
            }
            catch (Exception ex)
            {
                // Exceptions from validation, the key check, Add or Edit end here, and the form
                // stays open with its input intact.
                MessageEx.Show(ex.Message, Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void Run(Action action)
        {
            try
            {
                action();
            }
            catch (Exception ex)
            {
                MessageEx.Show(ex.Message, Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void FillFromRow(DataRow row)
        {
            foreach (BaseEdit edit in TaggedEditors(this))
            {
                string column = (string)edit.Tag;
                // Tags that name no column of the row are skipped. DBNull becomes null so that
                // SetValue can apply its defaults.
                if (row.Table.Columns.Contains(column))
                    SetValue(edit, row[column] == DBNull.Value ? null : row[column]);
            }
        }

        /// <summary>
        /// Walks the control tree depth first and yields a tagged editor before anything nested
        /// inside it. Editors with a null, non-string or empty Tag are left out.
        /// </summary>
        private static IEnumerable<BaseEdit> TaggedEditors(Control parent)
        {
            foreach (Control c in parent.Controls)
            {
                BaseEdit edit = c as BaseEdit;
                if (edit != null && edit.Tag is string && ((string)edit.Tag).Length > 0)
                    yield return edit;
                foreach (BaseEdit child in TaggedEditors(c))
                    yield return child;
            }
        }

        private static object GetValue(BaseEdit edit)
        {
            CheckEdit check = edit as CheckEdit;
            if (check != null)
                return check.Checked;
            return edit.EditValue;
        }

        private static void SetValue(BaseEdit edit, object value)
        {
            CheckEdit check = edit as CheckEdit;
            // A CheckEdit is checked only for a boxed true; null or any non-bool clears it. A
            // SpinEdit given null shows 0, so a DBNull cost column loads as 0.
            if (check != null)
                check.Checked = value is bool && (bool)value;
            else if (edit is SpinEdit)
                edit.EditValue = value ?? 0m;
            else
                edit.EditValue = value;
        }

        private static void LockEditors(Control parent)
        {
            // Every BaseEdit becomes read-only, tagged or not. The search only goes into controls
            // that are not editors.
            foreach (Control c in parent.Controls)
            {
                BaseEdit edit = c as BaseEdit;
                if (edit != null)
                    edit.Properties.ReadOnly = true;
                else
                    LockEditors(c);
            }
        }

        /// <summary>
        /// Buttons sit every 96 pixels from x = 12, so the seventh is at 588, along y = 330.
        /// CatalogJobUI moves them in its own InitializeComponent, which runs after this one.
        /// TabIndex from 100 puts them after the form's editors. Captions pair with buttons by
        /// array position.
        /// </summary>
        private void InitializeComponent()
        {
            this.btnSave = new SimpleButton();
            this.btnSave2 = new SimpleButton();
            this.btnReset = new SimpleButton();
            this.btnA1 = new SimpleButton();
            this.btnA2 = new SimpleButton();
            this.btnPrint = new SimpleButton();
            this.btnExit = new SimpleButton();
            this.SuspendLayout();
            SimpleButton[] buttons = { btnSave, btnSave2, btnA2, btnReset, btnA1, btnPrint, btnExit };
            string[] texts = { "&Lưu", "Lưu && &Thêm", "&Khác", "&Nhập lại", "&Xem in", "&In", "Đó&ng" };
            for (int i = 0; i < buttons.Length; i++)
            {
                buttons[i].Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
                buttons[i].Location = new System.Drawing.Point(12 + 96 * i, 330);
                buttons[i].Size = new System.Drawing.Size(90, 23);
                buttons[i].TabIndex = 100 + i;
                buttons[i].Text = texts[i];
                this.Controls.Add(buttons[i]);
            }
            this.btnSave.Name = "btnSave";
            this.btnSave2.Name = "btnSave2";
            this.btnA2.Name = "btnA2";
            this.btnReset.Name = "btnReset";
            this.btnA1.Name = "btnA1";
            this.btnPrint.Name = "btnPrint";
            this.btnExit.Name = "btnExit";
            this.btnA2.Visible = false;
            this.btnSave.Click += delegate { Save(false); };
            this.btnSave2.Click += delegate { Save(true); };
            this.btnReset.Click += delegate { Run(ResetAllControl); };
            this.btnA1.Click += delegate { Run(A1); };
            this.btnA2.Click += delegate { Run(A2); };
            this.btnPrint.Click += delegate { Run(Print); };
            this.btnExit.Click += delegate { Close(); };
            this.ClientSize = new System.Drawing.Size(684, 361);
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Name = "UIBase";
            this.ResumeLayout(false);
        }
    }
}
