/*
 * Shows a customer form that adds or edits one Khach_Hang record, with isAddNew choosing the path.
 * The constructor fills the unit lookup from the Don_vi table. CheckValidField requires a name
 * and, only when adding, rejects a code that already exists through CheckID. Add and Edit then
 * copy the editors into a new Khach_Hang and pass it to the customer business object. After an
 * add, the public makh, tenkh and tel fields let the caller pick up the new customer.
 */
using System;
using System.Collections.Generic;
using System.Data;
using BaseComponent;
using BusinessObjects;
using BusinessLogic;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.DXErrorProvider;
using Braterel.Baohanh;
using System.Drawing;
namespace Braterel.Baohanh
{
    /// <summary>
    /// Customer entry form: unit, name, phone and address; the code field is hidden and filled by
    /// Add.
    /// </summary>
    public class KhachhangUI : UIBase
    {
        private DevExpress.XtraEditors.TextEdit txtten;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.TextEdit txtdiachi;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.TextEdit txtdt;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.TextEdit txtma;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        /// <summary>
        /// Public so callers can reach the unit lookup; the constructor fills it from the Madv and
        /// Tendv columns, and Add and Edit cast its EditValue to the unit code.
        /// </summary>
        public DevExpress.XtraEditors.LookUpEdit cmbdonvi;
        /// <summary>
        /// These start empty and only Add assigns them, so after an Edit they keep their previous
        /// values.
        /// </summary>
        public string makh = "";
        public string tenkh = "";
        public string tel = "";
        private System.ComponentModel.IContainer components = null;

        public KhachhangUI()
        {
            InitializeComponent();
            // Base-form flags: print, the two extra actions, the second save and reset are all
            // switched off for this form.
            visiblePrint = false;
            visibleA1 = false;
            visibleA2 = false;
            visibleSaveAndSave = false;
            visibleReset = false;
            // The unit lookup is filled before load and cleared so no unit is preselected.
            DataTable dt = Data.getTable("select Madv,Tendv from Don_vi");
            Class_bindingdata.Load_Combobox(dt, cmbdonvi, "Madv", "Tendv");
            cmbdonvi.EditValue = null;
        }

        protected override void UIBase_Load(object sender, EventArgs e)
        {
            base.UIBase_Load(sender, e);
            txtma.Focus();
            // An existing customer's code cannot be changed once saved.
            if (!isAddNew)
                txtma.Properties.ReadOnly = true;
        }

        /// <summary>
        /// MaKh is left unset on the new object because the business layer fills makh by reference.
        /// The method returns 1 unconditionally, and an exception from the business layer escapes
        /// to the caller.
        /// </summary>
        protected override int Add()
        {

            Khach_Hang obj = new Khach_Hang();
            obj.TenKh = txtten.Text;
            // A null EditValue stays null here; the direct cast throws if the lookup holds a
            // non-string value.
            obj.Madv = (string)cmbdonvi.EditValue;
            obj.Dia_chi = txtdiachi.Text;
            obj.Tel = txtdt.Text;
            // The business layer writes the new code back through makh.
            BrateRelDatabaseFacade.GetKhachHangBL().Add(obj,ref  makh);
            // Bổ sung them tel và tenkh  - dùng trong các biến kh 
            // nên khai biến kh ra đây
            tenkh = obj.TenKh;
            // Name and phone are kept in public fields alongside makh so the caller can read the
            // new customer after the form closes.
            tel = obj.Tel;
            return 1;
        }

        /// <summary>
        /// Edit returns 1 unconditionally and leaves makh, tenkh and tel unchanged.
        /// </summary>
        protected override int Edit()
        {
            Khach_Hang obj = new Khach_Hang();
            obj.MaKh = txtma.Text;
            obj.TenKh = txtten.Text;
            obj.Madv = (string)cmbdonvi.EditValue;
            obj.Dia_chi = txtdiachi.Text;
            obj.Tel = txtdt.Text;
            // Unlike Add, the code is taken from the form so the existing record is updated.
            BrateRelDatabaseFacade.GetKhachHangBL().Update(obj);
            return 1;
        }
        //Phương thức Reset các Control
        protected override void ResetAllControl()
        {
            // In edit mode every field is blanked by hand, and the unit lookup gets an empty
            // string rather than null.
            if (isAddNew)
                base.ResetAllControl();
            else
            {
                // The read-only flag set on txtma at load is not undone here.
                txtma.Text = string.Empty;
                txtten.Text = string.Empty;
             
                txtdiachi.Text = string.Empty;
                txtdt.Text = string.Empty;
                cmbdonvi.EditValue = string.Empty;

            }
        }

        /// <summary>
        /// Phương thức kiểm tra xem ID có bị trùng không
        /// Dùng trong trường hợp Add
        /// </summary>
        /// <returns></returns>
        protected override bool CheckID()
        {
            // Compares the trimmed code against Khach_hang.Makh; returns true when the code
            // already exists, after showing an error.
            if (Data.ChecIDEixts("Khach_hang", "Makh", txtma.Text.Trim()))
            {
                // The error is shown first, and focus then goes back to the code editor.
                MessageEx.Show(Braterel.Baohanh.Properties.Resources.CodeExists, Braterel.Baohanh.Properties.Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtma.Focus();
                return true;
            }
            else
                return false;
        }

        // Chèn Check Các trường trước
        protected override bool CheckValidField()
        {
            // A name of only spaces counts as empty.
            bool result = txtten.EditValue != null && txtten.Text.Trim().Length != 0;
            // For example, a name of "   " trims to length 0, so the form refuses to save and
            // focuses the name editor.
            if (!result)
            {
                txtten.Focus();
                MessageEx.Show(Braterel.Baohanh.Properties.Resources.NameIsNotEmpty, Braterel.Baohanh.Properties.Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            // The duplicate-code check only runs when adding; a duplicate makes the whole
            // validation fail.
            if (isAddNew)
                return !CheckID();
            // When editing, a non-empty name is enough to pass.
            return true;
        }

        protected override void Dispose(bool disposing)
        {
            // No designer component ever assigns components, so in practice only the base disposal
            // runs.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The Tag on each editor holds a column name: Madv, Makh, Tenkh, Tel and Diachi. Tab order
        /// runs unit, code, name, phone, address, then Save. The code editor and its label are
        /// created hidden.
        /// </summary>
        private void InitializeComponent()
        {
            this.txtten = new DevExpress.XtraEditors.TextEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.txtdiachi = new DevExpress.XtraEditors.TextEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.txtdt = new DevExpress.XtraEditors.TextEdit();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.txtma = new DevExpress.XtraEditors.TextEdit();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.cmbdonvi = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.txtten.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtdiachi.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtdt.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtma.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbdonvi.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(7, 186);
            this.btnExit.TabIndex = 9;
            this.btnExit.Visible = false;
            // 
            // btnA2
            // 
            this.btnA2.Location = new System.Drawing.Point(557, 223);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(412, 217);
            this.btnSave.TabIndex = 6;
            // 
            // btnA1
            // 
            this.btnA1.Location = new System.Drawing.Point(220, 215);
            this.btnA1.Visible = false;
            // 
            // btnSave2
            // 
            this.btnSave2.Location = new System.Drawing.Point(5, 215);
            this.btnSave2.TabIndex = 7;
            this.btnSave2.Visible = false;
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(316, 215);
            // 
            // btnReset
            // 
            this.btnReset.Location = new System.Drawing.Point(124, 215);
            this.btnReset.TabIndex = 8;
            this.btnReset.Visible = false;
            // 
            // txtten
            // 
            this.txtten.Location = new System.Drawing.Point(113, 72);
            this.txtten.Name = "txtten";
            this.txtten.Size = new System.Drawing.Size(386, 20);
            this.txtten.TabIndex = 2;
            this.txtten.Tag = "Tenkh";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(15, 76);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(93, 13);
            this.labelControl2.TabIndex = 29;
            this.labelControl2.Text = "Tên khách hàng (*)";
            // 
            // txtdiachi
            // 
            this.txtdiachi.Location = new System.Drawing.Point(113, 150);
            this.txtdiachi.Name = "txtdiachi";
            this.txtdiachi.Size = new System.Drawing.Size(386, 20);
            this.txtdiachi.TabIndex = 4;
            this.txtdiachi.Tag = "Diachi";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(15, 154);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(32, 13);
            this.labelControl3.TabIndex = 35;
            this.labelControl3.Text = "Địa chỉ";
            // 
            // txtdt
            // 
            this.txtdt.Location = new System.Drawing.Point(113, 111);
            this.txtdt.Name = "txtdt";
            this.txtdt.Size = new System.Drawing.Size(386, 20);
            this.txtdt.TabIndex = 3;
            this.txtdt.Tag = "Tel";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(15, 115);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(49, 13);
            this.labelControl4.TabIndex = 37;
            this.labelControl4.Text = "Điện thoại";
            // 
            // txtma
            // 
            this.txtma.Location = new System.Drawing.Point(366, 189);
            this.txtma.Name = "txtma";
            this.txtma.Size = new System.Drawing.Size(136, 20);
            this.txtma.TabIndex = 1;
            this.txtma.Tag = "Makh";
            this.txtma.Visible = false;
            // 
            // labelControl5
            // 
            this.labelControl5.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Strikeout);
            this.labelControl5.Location = new System.Drawing.Point(326, 192);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(30, 13);
            this.labelControl5.TabIndex = 39;
            this.labelControl5.Text = "Mã KH";
            this.labelControl5.Visible = false;
            // 
            // cmbdonvi
            // 
            this.cmbdonvi.Location = new System.Drawing.Point(113, 33);
            this.cmbdonvi.Name = "cmbdonvi";
            this.cmbdonvi.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cmbdonvi.Properties.NullText = "";
            this.cmbdonvi.Size = new System.Drawing.Size(386, 20);
            this.cmbdonvi.TabIndex = 0;
            this.cmbdonvi.Tag = "Madv";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(15, 37);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(48, 13);
            this.labelControl6.TabIndex = 41;
            this.labelControl6.Text = "Đơn vị (*)";
            // 
            // KhachhangUI
            // 
            this.Appearance.BackColor = System.Drawing.Color.Azure;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(514, 252);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.cmbdonvi);
            this.Controls.Add(this.txtma);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.txtdt);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.txtdiachi);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.txtten);
            this.Controls.Add(this.labelControl2);
            this.LookAndFeel.SkinName = "Blue";
            this.LookAndFeel.UseDefaultLookAndFeel = false;
            this.MaximizeBox = false;
            this.Name = "KhachhangUI";
            this.Text = "DANH MỤC KHÁCH HÀNG";
            this.Controls.SetChildIndex(this.labelControl2, 0);
            this.Controls.SetChildIndex(this.txtten, 0);
            this.Controls.SetChildIndex(this.btnReset, 0);
            this.Controls.SetChildIndex(this.btnPrint, 0);
            this.Controls.SetChildIndex(this.btnSave2, 0);
            this.Controls.SetChildIndex(this.btnA1, 0);
            this.Controls.SetChildIndex(this.btnSave, 0);
            this.Controls.SetChildIndex(this.btnA2, 0);
            this.Controls.SetChildIndex(this.btnExit, 0);
            this.Controls.SetChildIndex(this.labelControl3, 0);
            this.Controls.SetChildIndex(this.txtdiachi, 0);
            this.Controls.SetChildIndex(this.labelControl4, 0);
            this.Controls.SetChildIndex(this.txtdt, 0);
            this.Controls.SetChildIndex(this.labelControl5, 0);
            this.Controls.SetChildIndex(this.txtma, 0);
            this.Controls.SetChildIndex(this.cmbdonvi, 0);
            this.Controls.SetChildIndex(this.labelControl6, 0);
            ((System.ComponentModel.ISupportInitialize)(this.txtten.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtdiachi.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtdt.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtma.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbdonvi.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
