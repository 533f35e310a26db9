/*
 * Edits one warranty slip: a header with unit, customer, staff, dates and notes, and a grid of
 * product lines taken from existing warranty records. The constructor fills the unit, staff,
 * warehouse and product lookups from XMLCatalog.xml and the database. baohanh4UI_Load then primes
 * the customer popup, clears _IsLoad and reads the print paper setting. Lines enter the grid when
 * a serial is typed and Enter pressed, or when a row in the product search popup is clicked; both
 * copy the warranty record into a new grid row and into the header's customer fields. On save,
 * CheckValidField gates the work, Add or Edit writes the header, and SaveEntry writes the grid's
 * pending changes, all linked by the trimmed text of txtRefNo.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Data.Odbc;
using System.ComponentModel;
using BaseComponent;
using Common;
using BusinessLogic;
using BusinessObjects;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;

namespace Braterel.Baohanh
{
	/// <summary>
	/// The virtual members in the Loai phieu region carry the per-slip settings: slip kind, number
	/// prefix, title, date handling and report layout.
	/// </summary>
	public class baohanh4UI : BaseComponent.UIBase
	{
		private DevExpress.XtraEditors.GroupControl groupControl1;
		private DevExpress.XtraEditors.LabelControl lblTitle;
		private DevExpress.XtraEditors.DateEdit dateEditC_date;
		private DevExpress.XtraEditors.LabelControl labelControl3;
		/// <summary>
		/// Holds the slip number that links the header, its lines and every grid reload. It is
		/// read-only in the designer and is filled by CreateNewID or from rowEdit.
		/// </summary>
		private DevExpress.XtraEditors.TextEdit txtRefNo;
		private DevExpress.XtraEditors.LabelControl labelControl2;
		private DevExpress.XtraEditors.LabelControl labelControl6;
		private DevExpress.XtraEditors.TextEdit txtCustomerAdd;
		private DevExpress.XtraEditors.LabelControl labelControl5;
		private DevExpress.XtraEditors.TextEdit txtCustomerName;
		private DevExpress.XtraEditors.LabelControl labelControl4;
		protected DevExpress.XtraEditors.GroupControl groupControl4;
		private DevExpress.XtraEditors.GroupControl groupControl3;
		private DevExpress.XtraEditors.LabelControl lblCtyAdd;
		private DevExpress.XtraEditors.LabelControl lblCty;
		private DevExpress.XtraEditors.LabelControl lblCtyweb;
		private DevExpress.XtraEditors.LabelControl labelControl13;
		private DevExpress.XtraEditors.LabelControl lblCtyFax;
		private DevExpress.XtraEditors.LabelControl lblCtyTel;
		private DevExpress.XtraEditors.TextEdit txtCustomerEmail;
		private DevExpress.XtraEditors.LabelControl labelControl17;
		private DevExpress.XtraEditors.TextEdit txtCustomerTel;
		private DevExpress.XtraEditors.LabelControl labelControl16;
		private DevExpress.XtraEditors.MemoEdit txtNotes;
		private DevExpress.XtraEditors.LabelControl labelControl9;
		/// <summary>
		/// Its DataSource is the DataTable of the slip's lines. SaveEntry casts it back to
		/// DataTable and replaces it after saving.
		/// </summary>
		private DevExpress.XtraGrid.GridControl gridControl1;
		private DevExpress.XtraGrid.Views.Grid.GridView gridView1;
		/// <summary>
		/// Checked means paid service. The state is saved as Service_type and also toggles the fee
		/// editor's visibility.
		/// </summary>
		private DevExpress.XtraEditors.CheckEdit checkEditService_type;
		private DevExpress.XtraEditors.LabelControl lbltongtien;
		/// <summary>
		/// The fee is saved as tongtien from Value, even while this editor is hidden.
		/// </summary>
		private DevExpress.XtraEditors.SpinEdit spinEdittongtien;
		protected DevExpress.XtraEditors.LabelControl labelControl18;
		private DevExpress.XtraEditors.MemoEdit txtError_Description;
		private DevExpress.XtraEditors.DateEdit dateEditR_date;
		private DevExpress.XtraEditors.LabelControl labelControl7;
		private DevExpress.XtraEditors.LabelControl labelControl21;
		/// <summary>
		/// Slip creator, saved as nhanvien1 and printed as lp.
		/// </summary>
		private DevExpress.XtraEditors.LookUpEdit lookUpEditnhanvien1;
		private DevExpress.XtraEditors.LabelControl labelControl20;
		/// <summary>
		/// Technician, saved as nhanvien2 and printed as kt.
		/// </summary>
		private DevExpress.XtraEditors.LookUpEdit lookUpEditnhanvien2;
		private DevExpress.XtraGrid.Columns.GridColumn colsanpham;
		private DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit repositoryItemSearchLookUpEdit1;
		private DevExpress.XtraGrid.Views.Grid.GridView repositoryItemSearchLookUpEdit1View;
		private DevExpress.XtraGrid.Columns.GridColumn colSerial;
		private DevExpress.XtraGrid.Columns.GridColumn colError_code;
		private DevExpress.XtraGrid.Columns.GridColumn colRepair;
		private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit repositoryItemCheckEdit1;
		private DevExpress.XtraGrid.Columns.GridColumn colPrice;
		private DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit repositoryItemSpinEdit1;
		private DevExpress.XtraGrid.Columns.GridColumn colNotes;
		private DevExpress.XtraGrid.Columns.GridColumn colUnit;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
		private DevExpress.XtraGrid.Columns.GridColumn colmasp;
		private DevExpress.XtraGrid.Columns.GridColumn colsanpham2;
		private DevExpress.XtraGrid.Columns.GridColumn colRefNo;
		private DevExpress.XtraGrid.Columns.GridColumn coldserial;
		private DevExpress.XtraEditors.Repository.RepositoryItemComboBox repositoryItemComboBox1;
		private DevExpress.XtraEditors.GroupControl groupControl2;
		/// <summary>
		/// Product search over the warranty records for RefType, keyed by stt. Picking a row is
		/// handled in searchLookUpEdit1View_RowClick, not through EditValue.
		/// </summary>
		private DevExpress.XtraEditors.SearchLookUpEdit searchLookUpEditsanpham;
		private DevExpress.XtraGrid.Views.Grid.GridView searchLookUpEdit1View;
		/// <summary>
		/// Serial entry box. Pressing Enter looks the serial up among the warranty records.
		/// </summary>
		private DevExpress.XtraEditors.TextEdit txtSerial;
		private DevExpress.XtraEditors.LabelControl labelControl8;
		private DevExpress.XtraGrid.Columns.GridColumn gridColumnmasp;
		private DevExpress.XtraGrid.Columns.GridColumn gridColumnsanpham;
		private DevExpress.XtraGrid.Columns.GridColumn gridColumnSerial;
		private DevExpress.XtraGrid.Columns.GridColumn gridColumnRefNo;
		/// <summary>
		/// Shows the product name for the masp column. repositoryItemLookUpEdit1 shows the unit for
		/// the same key.
		/// </summary>
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEditSanpham;
		private DevExpress.XtraGrid.Columns.GridColumn colserialnew;
		private DevExpress.XtraGrid.Columns.GridColumn gridColumnSerialNew;
		private DevExpress.XtraEditors.LabelControl labelControl1;
		/// <summary>
		/// Hidden in the designer, but its value is still saved as khohang on every save.
		/// </summary>
		private DevExpress.XtraEditors.LookUpEdit lookUpEditkhohang;
		/// <summary>
		/// Unit picker keyed by Madv. Changing it reloads the customer list, and its value is saved
		/// as CustomerID.
		/// </summary>
		private DevExpress.XtraEditors.SearchLookUpEdit lookUpEditCustomer;
		private DevExpress.XtraGrid.Views.Grid.GridView gridView2;
		private DevExpress.XtraGrid.Columns.GridColumn gridColumnCustomer;
		private DevExpress.XtraGrid.Columns.GridColumn colcustomer;
        /// <summary>
        /// Customer picker keyed by Makh. Its rows come from the chosen unit, and its value is
        /// saved as KhachHangId.
        /// </summary>
        private SearchLookUpEdit searchLookUpEditkhachhang;
        private DevExpress.XtraGrid.Views.Grid.GridView searchLookUpEditkhachhang_View;
        private LabelControl labelControl14;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn1;
        /// <summary>
        /// Paper setting for printing, read in baohanh4UI_Load. Until then it is empty, which
        /// selects the default report.
        /// </summary>
        private string _KhoIn=string.Empty;

		#region Loai phieu
		// The slip kind of this screen. baohanh1UI, baohanh2UI and baohanh3UI override these for
		// the slips "IC", "OS" and "IS" and reuse the rest of the screen.
		protected virtual string RefType { get { return "OC"; } }
		/// <summary>
		/// Second part of each new slip number, passed to GetNewRefNo after "BH".
		/// </summary>
		protected virtual string RefPrefix { get { return "P4"; } }
		/// <summary>
		/// Shown in lblTitle unless XMLCatalog.xml supplies the column named by TitleColumn.
		/// </summary>
		protected virtual string SlipTitle { get { return "PHIẾU XUẤT TRẢ BẢO HÀNH"; } }
		/// <summary>
		/// Name of the Company column in XMLCatalog.xml that replaces SlipTitle when the column
		/// exists.
		/// </summary>
		protected virtual string TitleColumn { get { return "Title4"; } }
		// Slips with a due date store R_date from its date editor; the others store C_date.
		protected virtual bool HasReturnDate { get { return false; } }
		/// <summary>
		/// Picks the report layout from the paper setting. "A5" gives the A5 layout, and any other
		/// value gives the default one.
		/// </summary>
		protected virtual string ReportName(string khoIn)
		{
			return khoIn == "A5" ? "rptPhieuXuatBaoHanhKh_A5" : "rptPhieuXuatBaoHanhKh";
		}
		#endregion

		#region Khoi tao
		/// <summary>
		/// Dispose only disposes this when it is not null, and InitializeComponent as shown does
		/// not assign it.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		public baohanh4UI()
		{
			// Must run first, because every control field used below is created here.
			InitializeComponent();
			// Set before the catalog is read, so the title falls back to SlipTitle when the title
			// column is absent.
			this.lblTitle.Text=SlipTitle;
			// For this class HasReturnDate is false, so the due-date editor and its label stay
			// hidden.
			this.dateEditR_date.Visible=HasReturnDate;
			this.labelControl7.Visible=HasReturnDate;
			#region Gan ten CTY va Title
			// Company name, address, phone, website and title are read encrypted from
			// XMLCatalog.xml. The labels keep their designer text when the Company table is
			// missing or empty.
			ClassXml xml=new ClassXml();
			DataSet ds =xml.ReadXmlfiletoDataSet("XMLCatalog.xml");
			DataTable tb=ds.Tables["Company"];
			if(tb!=null && tb.Rows.Count>0)
			{
				if(tb.Columns.Contains(TitleColumn))
					this.lblTitle.Text=CryptorEngine.Decrypt((string)tb.Rows[0][TitleColumn],true);
				// Unlike the title, the Name, Add, Tel and Website columns are read without a
				// check. Each must exist and hold a string for the lookup and cast to succeed.
				this.lblCty.Text=CryptorEngine.Decrypt((string)tb.Rows[0]["Name"],true);
				this.lblCtyAdd.Text=CryptorEngine.Decrypt((string)tb.Rows[0]["Add"],true);
				this.lblCtyTel.Text="Tel: " +CryptorEngine.Decrypt((string)tb.Rows[0]["Tel"],true);
				// The fax label is blanked, so reports receive an empty Fax parameter.
				this.lblCtyFax.Text=String.Empty;
				this.lblCtyweb.Text=CryptorEngine.Decrypt((string)tb.Rows[0]["Website"],true);
			}
			// Entries from the Error table become the choices for the error-code combo in the
			// grid.
			tb=ds.Tables["Error"];
			if(tb!=null)
			foreach(DataRow dr in tb.Rows)
			{
                // Each Name value must be a string for this cast.
                this.repositoryItemComboBox1.Items.Add((string)dr["Name"]);
			}
            // Loads the units. Madv is the stored key and Tendv the shown text.
            DataTable tb1 = Data.getTable("select Madv,Tenvt,Tendv,Tel from don_vi");
            Class_bindingdata.Load_Combobox(tb1, lookUpEditCustomer, "Madv", "Tendv");
            // Cleared so the unit starts unselected instead of showing the designer's placeholder
            // text.
            lookUpEditCustomer.EditValue = null;
		    // One user table feeds both staff lookups, keyed by user name and showing the full
		    // name.
		    DataTable tb2 = Data.getTable("select username,hoten from nguoi_su_dung");
            Class_bindingdata.Load_Combobox(tb2, lookUpEditnhanvien1, "username", "hoten");
            Class_bindingdata.Load_Combobox(tb2, lookUpEditnhanvien2, "username", "hoten");
            // The slip creator defaults to the logged-in user. The technician starts empty.
            lookUpEditnhanvien1.EditValue = CommonLib.manv;
			lookUpEditnhanvien2.EditValue=null;
            // Loads every warehouse. The default is chosen from the user's record below.
            DataTable _kho = Data.getTable("select makho,tenkho from kho_hang");
            Class_bindingdata.Load_Combobox(_kho, lookUpEditkhohang, "makho", "tenkho");
            // The warehouse defaults to the one stored on the current user's record. Quotes in the
            // user name are doubled for the SQL text.
            DataTable _robanhang = Data.getTable(string.Format("select khohang from nguoi_su_dung where [UserName]='{0}'", (CommonLib.manv ?? string.Empty).Replace("'", "''")));
            // A user without one (NULL) starts with none: DBNull would fail the (string) casts of Add and Edit.
            if (_robanhang != null && _robanhang.Rows.Count > 0) lookUpEditkhohang.EditValue = _robanhang.Rows[0]["khohang"] as string;
            else lookUpEditkhohang.EditValue = null;

            // Warranty records available to this slip kind, used by the product search popup. The
            // serial and grid handlers run the same query again each time they are used and do not
            // reuse this table.
            DataTable _spbhIn = BrateRelDatabaseFacade.GettbbaohanhctBL().GetsanphamBH(RefType, CommonLib._TenNhom_TenSp).Tables[0];
            // When _TenNhom_TenSp is set, the product name is prefixed with its group name.
            // tensp_vn is an extra column computed by fLocDauTiengViet.
            DataTable _sanpham = Data.getTable("select *,dbo.fLocDauTiengViet(sanpham)tensp_vn from (select san_pham.masp,san_pham.mahanghoa," + 
                                                (CommonLib._TenNhom_TenSp ? "nhom_sp.tennhom + ' ' +" : string.Empty) + 
                                                "san_pham.tensp sanpham,san_pham.donvt dvt,san_pham.barcode from san_pham,nhom_sp where san_pham.manhom=nhom_sp.manhom)tb order by sanpham");
            
            // Both grid lookups use the same table keyed by masp. This lets the two columns bound
            // to masp show the product name and its unit.
            Class_bindingdata.Load_Combobox(_sanpham, repositoryItemLookUpEditSanpham, "masp", "sanpham");           
            // The warranty-product search is keyed by stt, not masp, because one product can
            // appear under several serials.
            Class_bindingdata.Load_Combobox(_spbhIn, searchLookUpEditsanpham, "stt", "sanpham");
            // Uses the same masp key as the product column but displays dvt, so the unit column
            // follows the product.
            Class_bindingdata.Load_Combobox(_sanpham, repositoryItemLookUpEdit1, "masp", "dvt");

            // Both dates start at the current date. ResetAllControl later replaces them for an
            // existing slip.
            dateEditC_date.EditValue = CommonLib.currentdate;
			dateEditR_date.EditValue=CommonLib.currentdate;
            // Starts with no customer, so the designer's placeholder value is not kept as a key.
            searchLookUpEditkhachhang.EditValue = null;
			#endregion
		}
		#endregion

		#region Override Method
		/// <summary>
		/// The header is saved before its lines, and the lines are linked to it through the RefNo
		/// text. isAddNew is cleared afterwards, so the next save goes through Edit.
		/// </summary>
		protected override int Add()
		{
			// Runs the base behaviour before the header is built.
			base.Add();
			tbbaohanh obj=new tbbaohanh();
			// Unboxing needs a date in the editor; an empty date editor would make this line
			// throw.
			obj.C_date=(DateTime)dateEditC_date.EditValue;
			obj.chinhanh=CommonLib.macn;
			obj.CustomerAdd=this.txtCustomerAdd.Text;
			obj.CustomerEmail=this.txtCustomerEmail.Text;
			// An unchosen unit is stored as an empty string. A chosen one must be the string Madv
			// for the cast.
			obj.CustomerID=(this.lookUpEditCustomer.EditValue==null?string.Empty:(string)this.lookUpEditCustomer.EditValue);
			obj.CustomerName=this.txtCustomerName.Text;
			obj.CustomerTel=this.txtCustomerTel.Text;
			// E_date is stamped with the current date on every save, in Add and Edit alike.
			obj.E_date=CommonLib.currentdate;
			obj.Error_Description=this.txtError_Description.Text;
			// Each save writes huy, look and Payment as false, so these flags are not carried over
			// from the stored row.
			obj.huy=false;
			obj.khohang = (this.lookUpEditkhohang.EditValue == null ? string.Empty : (string)this.lookUpEditkhohang.EditValue);
			obj.look=false;
			obj.nhanvien1=(this.lookUpEditnhanvien1.EditValue==null?string.Empty:(string)this.lookUpEditnhanvien1.EditValue);
			obj.nhanvien2=(this.lookUpEditnhanvien2.EditValue==null?string.Empty:(string)this.lookUpEditnhanvien2.EditValue);
			obj.Notes=this.txtNotes.Text;
			obj.Payment=false;
			// With HasReturnDate false, as here, R_date gets the C_date value. A subclass that
			// returns true stores the due-date editor instead.
			obj.R_date=(DateTime)(HasReturnDate?this.dateEditR_date.EditValue:this.dateEditC_date.EditValue);
			obj.Ref_Status=0;
			obj.Ref_type=RefType;
			obj.RefNo=this.txtRefNo.Text.Trim();
			obj.Service_type=this.checkEditService_type.Checked;
			// The fee is saved from Value whether or not paid service is checked. It stays 0
			// unless it is changed.
			obj.tongtien=this.spinEdittongtien.Value;
            obj.KhachHangId = searchLookUpEditkhachhang.EditValue == null ? string.Empty : searchLookUpEditkhachhang.EditValue.ToString();
			
			// RefNo is trimmed here the same way as in SaveEntry, so the header and its lines
			// carry the same key.
			BrateRelDatabaseFacade.GettbbaohanhBL().Add(obj);
			// Lines are written after the header, so they refer to a slip that already exists.
			SaveEntry();
			MessageEx.Show(Braterel.Baohanh.Properties.Resources.successful,Braterel.Baohanh.Properties.Resources.ConfirmCaption,MessageBoxButtons.OK,MessageBoxIcon.Asterisk);
			// Exceptions from the calls above propagate before isAddNew changes, so a failed save
			// stays in add mode.
			isAddNew=false;
			return 0;
		}
		/// <summary>
		/// Builds the header exactly as Add does, sends it to Update and then saves the lines. A
		/// field added to one method has to be added to the other.
		/// </summary>
		protected override int Edit()
		{
			if(rowEdit!=null)
			{}
			tbbaohanh obj=new tbbaohanh();
			obj.C_date=(DateTime)dateEditC_date.EditValue;
			obj.chinhanh=CommonLib.macn;
			obj.CustomerAdd=this.txtCustomerAdd.Text;
			obj.CustomerEmail=this.txtCustomerEmail.Text;
			obj.CustomerID=(this.lookUpEditCustomer.EditValue==null?string.Empty:(string)this.lookUpEditCustomer.EditValue);
			obj.CustomerName=this.txtCustomerName.Text;
			obj.CustomerTel=this.txtCustomerTel.Text;
			// E_date becomes the current date again, so it records the last save.
			obj.E_date=CommonLib.currentdate;
			obj.Error_Description=this.txtError_Description.Text;
			obj.huy=false;
            obj.khohang = (this.lookUpEditkhohang.EditValue == null ? string.Empty : (string)this.lookUpEditkhohang.EditValue);
			obj.look=false;
			obj.nhanvien1=(this.lookUpEditnhanvien1.EditValue==null?string.Empty:(string)this.lookUpEditnhanvien1.EditValue);
			obj.nhanvien2=(this.lookUpEditnhanvien2.EditValue==null?string.Empty:(string)this.lookUpEditnhanvien2.EditValue);
			obj.Notes=this.txtNotes.Text;
			obj.Payment=false;
			obj.R_date=(DateTime)(HasReturnDate?this.dateEditR_date.EditValue:this.dateEditC_date.EditValue);
			// look is written as false here too, and that is the flag UIBase_Load reads to open a
			// slip read-only.
			obj.Ref_Status=0;
			obj.Ref_type=RefType;
			obj.RefNo=this.txtRefNo.Text.Trim();
			obj.Service_type=this.checkEditService_type.Checked;
			obj.tongtien=this.spinEdittongtien.Value;
            obj.KhachHangId = searchLookUpEditkhachhang.EditValue == null ? string.Empty : searchLookUpEditkhachhang.EditValue.ToString();
			
			BrateRelDatabaseFacade.GettbbaohanhBL().Update(obj);
			// The same SaveEntry as in Add writes the grid changes and reloads the lines.
			SaveEntry();
			MessageEx.Show(Braterel.Baohanh.Properties.Resources.successful,Braterel.Baohanh.Properties.Resources.ConfirmCaption,MessageBoxButtons.OK,MessageBoxIcon.Asterisk);
			isAddNew=false;
			return 0;
		}
		/// <summary>
		/// Called by ResetAllControl for a new slip. Because txtRefNo is read-only, this is how a
		/// new number gets into it.
		/// </summary>
		protected override void CreateNewID()
		{
			try
			{
				// The new number is built from "BH", RefPrefix and the year and month of the current
				// date. For March 2024 the date part is "2403".
				this.txtRefNo.Text=BrateRelDatabaseFacade.GettbbaohanhBL().GetNewRefNo("BH",RefPrefix,string.Format("{0:yyMM}",CommonLib.currentdate));
			}
			catch
			{
				// If getting a number fails, the field is left empty, and CheckValidField then
				// refuses to save.
				this.txtRefNo.Text=string.Empty;
			}
		}
		protected override void UIBase_Load(object sender,EventArgs e)
		{
			// The base load runs first; the checks below then read isAddNew and rowEdit.
			base.UIBase_Load(sender,e);
			// An existing slip whose look flag is set opens read-only.
			if(!isAddNew)
				if(rowEdit["look"]!=System.DBNull.Value && (bool)rowEdit["look"])
					ReadOnly();
			// Loads the lines of the slip with this RefNo. A new number has no lines yet, so the
			// grid starts empty.
			this.gridControl1.DataSource=BrateRelDatabaseFacade.GettbbaohanhctBL().GetDataSet(this.txtRefNo.Text.Trim()).Tables[0];
		}
		protected override void ResetAllControl()
		{
			base.ResetAllControl();
			// An existing slip keeps its stored number and dates. A new slip gets a fresh number.
			if(!isAddNew && rowEdit!=null)
			{
				// rowEdit must carry a non-null RefNo string for this cast.
				this.txtRefNo.Text=(string)rowEdit["RefNo"];
				// The editors' Tag values, C_date and R_date from the designer, are the column
				// names read from rowEdit.
				this.dateEditC_date.EditValue=rowEdit[this.dateEditC_date.Tag.ToString()];
				this.dateEditR_date.EditValue=rowEdit[this.dateEditR_date.Tag.ToString()];
			}
			else
			{
				// For a new slip, CreateNewID fills txtRefNo before the grid reload below uses it.
				CreateNewID();
				this.dateEditC_date.EditValue=CommonLib.currentdate;
				this.dateEditC_date.EditValue=CommonLib.currentdate;
			}
			// Loaded after the number is set, so the lines match the slip shown. Replacing the
			// DataSource also drops any unsaved grid edits.
			this.gridControl1.DataSource=BrateRelDatabaseFacade.GettbbaohanhctBL().GetDataSet(this.txtRefNo.Text.Trim()).Tables[0];
		}
		/// <summary>
		/// Returns true when a slip with this RefNo already exists.
		/// </summary>
		protected override bool CheckID()
		{
			// The number is checked trimmed, matching the trimmed RefNo that Add saves.
			if(Data.ChecIDEixts("tbbaohanh","RefNo",this.txtRefNo.Text.Trim()))
				return true;
			return false;
		}
		protected override bool CheckValidField()
		{
			// Every check runs even after one fails, so several fields can be marked in one pass.
			// kq records whether any check failed.
			bool kq=true;
			// Error marks from the previous attempt are cleared first.
			ClearError();
			if(this.txtRefNo.Text.Trim().Length==0)
			{
				MessageEx.Show(Braterel.Baohanh.Properties.Resources.CodeIsNotEmpty,Braterel.Baohanh.Properties.Resources.ErrorCaption,MessageBoxButtons.OK,MessageBoxIcon.Error);
				this.txtRefNo.Focus();
				SetError(txtRefNo);
				kq=false;
			}
            // A customer value that cannot be found in the popup view's rows fails here, and that
            // includes the null text.
            if (this.searchLookUpEditkhachhang_View.LocateByValue("Makh", searchLookUpEditkhachhang.EditValue) < 0)
            {
                this.searchLookUpEditkhachhang.Focus();
                SetError(searchLookUpEditkhachhang);
                kq = false;
            }
			// The unit must be chosen. Null is the state the constructor leaves it in.
			if (this.lookUpEditCustomer.EditValue == null)
			{
                this.lookUpEditCustomer.Focus();
                SetError(this.lookUpEditCustomer);
                kq = false;
			}
            // The name editor is hidden in the designer, so its text comes from code: a picked
            // product, a picked customer, or the "." placeholder.
            if (this.txtCustomerName.EditValue==null || this.txtCustomerName.Text.Length==0)
			{
                this.txtCustomerName.Focus();
                SetError(this.txtCustomerName);
                kq = false;                			
			}
			// The grid has a new-item row at the bottom, and RowCount includes it. A count of 1 or
			// less therefore means no real line has been entered.
			if(this.gridView1.RowCount<=1)
			{
                MessageEx.Show("Chưa nhập sản phẩm bảo hành", Braterel.Baohanh.Properties.Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
				this.gridView1.Focus();
				kq=false;	
			}
			// The loop stops at RowCount-1 to skip the new-item row. Only the first line with a
			// missing serial is reported. When Repair is checked, SerialNew is also required.
			for(int i=0;i<this.gridView1.RowCount-1;i++)
			{
				// A null, DBNull or empty Serial fails. A serial of spaces passes here and is
				// later stored as a single space.
				if(this.gridView1.GetDataRow(i)["Serial"]==null || this.gridView1.GetDataRow(i)["Serial"]==System.DBNull.Value || ((string)this.gridView1.GetDataRow(i)["Serial"]).Length==0)
				{
					MessageEx.Show("Chưa nhập Serial",Braterel.Baohanh.Properties.Resources.ErrorCaption,MessageBoxButtons.OK,MessageBoxIcon.Error);
					this.gridView1.FocusedRowHandle=i;
					kq=false;
					break;
				}
				// Repair must hold a bool for this cast. InitNewRow and both product pickers set
				// it.
				if((bool)this.gridView1.GetDataRow(i)["Repair"])
				{
					if(this.gridView1.GetDataRow(i)["SerialNew"]==null || this.gridView1.GetDataRow(i)["SerialNew"]==System.DBNull.Value || ((string)this.gridView1.GetDataRow(i)["SerialNew"]).Length==0)
					{
						MessageEx.Show("Chưa nhập Serial",Braterel.Baohanh.Properties.Resources.ErrorCaption,MessageBoxButtons.OK,MessageBoxIcon.Error);
						this.gridView1.FocusedRowHandle=i;
						kq=false;
						break;
					}
				}
			}
			return kq;
		}
		#endregion

		#region Private Method
		private void SaveEntry()
		{
			// Line changes are written in the order modified, deleted, added, and all of them use
			// the header's current RefNo. AcceptChanges only runs after every call returns, so a
			// thrown exception leaves the pending changes in the table.
			DataTable tb=(DataTable)this.gridControl1.DataSource;
			// With no DataSource, nothing is written and the grid is not reloaded.
			if(tb!=null)
			{
				if(tb.GetChanges(DataRowState.Modified)!=null)
				{
					// GetChanges returns a copy holding only the rows in that state, and the
					// entries are written from the copy's rows.
					foreach(DataRow row in tb.GetChanges(DataRowState.Modified).Rows)
					{
						UpdateEntry(row);
					}
				}
				if(tb.GetChanges(DataRowState.Deleted)!=null)
				{
					foreach(DataRow row in tb.GetChanges(DataRowState.Deleted).Rows)
					{
						// Rows in the Deleted copy keep their state, which is why DeleteEntry
						// reads the Original version.
						DeleteEntry(row);
					}
				}
				if(tb.GetChanges(DataRowState.Added)!=null)
				{
					foreach(DataRow row in tb.GetChanges(DataRowState.Added).Rows)
					{
						// Added rows still carry the ID 0 set by InitNewRow or the product
						// pickers.
						AddNewEntry(row);
					}
				}
				// Marks every row unchanged, so the same changes are not sent again before the
				// reload below.
				tb.AcceptChanges();
				// The grid is reloaded from the database after saving, so rows added with ID 0
				// show the IDs they were stored under.
				this.gridControl1.DataSource=BrateRelDatabaseFacade.GettbbaohanhctBL().GetDataSet(this.txtRefNo.Text.Trim()).Tables[0];
			}
			
		}
		/// <summary>
		/// Null or DBNull fields become empty strings, false or 0 before the line is saved.
		/// </summary>
		private void AddNewEntry(DataRow Row)
		{
			// Each field maps one grid column to the stored line. The row's own RefNo column is
			// ignored, and the header's number is used instead.
			tbbaohanhct obj=new tbbaohanhct();
			obj.RefNo=this.txtRefNo.Text.Trim();
			obj.Error_code=(Row["Error_code"]==null || Row["Error_code"]==System.DBNull.Value?string.Empty:(string)Row["Error_code"]);
			// ID is unboxed as long, so the ID column must be of that type.
			obj.ID=(long)Row["ID"];
			obj.masp=(Row["masp"]==null || Row["masp"]==System.DBNull.Value?string.Empty:(string)Row["masp"]);
			obj.Notes=(Row["Notes"]==null || Row["Notes"]==System.DBNull.Value?string.Empty:(string)Row["Notes"]);
			obj.Price=(Row["Price"]==null || Row["Price"]==System.DBNull.Value?0:(decimal)Row["Price"]);
			obj.RefNo_old=(Row["RefNo_old"]==null || Row["RefNo_old"]==System.DBNull.Value?string.Empty:(string)Row["RefNo_old"]);
			obj.Repair=(Row["Repair"]==null || Row["Repair"]==System.DBNull.Value?false:(bool)Row["Repair"]);
			// Serial is trimmed but SerialNew is not. For a serial of two spaces, the trim gives
			// an empty string, and the check below turns it into a single space.
			obj.Serial=(Row["Serial"]==null || Row["Serial"]==System.DBNull.Value?string.Empty:((string)Row["Serial"]).Trim());
			obj.SerialNew=(Row["SerialNew"]==null || Row["SerialNew"]==System.DBNull.Value?string.Empty:(string)Row["SerialNew"]);
			obj.CustomerName=(Row["CustomerName"]==null || Row["CustomerName"]==System.DBNull.Value?string.Empty:(string)Row["CustomerName"]);
			// A blank serial is stored as a single space, not an empty string. UpdateEntry does
			// the same.
			if(obj.Serial.Trim()==string.Empty) obj.Serial=" ";			
			BrateRelDatabaseFacade.GettbbaohanhctBL().Add(obj);
		}
		/// <summary>
		/// Mirrors AddNewEntry field for field but calls Update. A change to one mapping belongs in
		/// the other too.
		/// </summary>
		private void UpdateEntry(DataRow Row)
		{
			tbbaohanhct obj=new tbbaohanhct();
			// The header's current number is written, not the row's RefNo column.
			obj.RefNo=this.txtRefNo.Text.Trim();
			obj.Error_code=(Row["Error_code"]==null || Row["Error_code"]==System.DBNull.Value?string.Empty:(string)Row["Error_code"]);
			// Modified rows were loaded from the database, so ID holds the value they were stored
			// under.
			obj.ID=(long)Row["ID"];
			obj.masp=(Row["masp"]==null || Row["masp"]==System.DBNull.Value?string.Empty:(string)Row["masp"]);
			obj.Notes=(Row["Notes"]==null || Row["Notes"]==System.DBNull.Value?string.Empty:(string)Row["Notes"]);
			obj.Price=(Row["Price"]==null || Row["Price"]==System.DBNull.Value?0:(decimal)Row["Price"]);
			obj.RefNo_old=(Row["RefNo_old"]==null || Row["RefNo_old"]==System.DBNull.Value?string.Empty:(string)Row["RefNo_old"]);
			obj.Repair=(Row["Repair"]==null || Row["Repair"]==System.DBNull.Value?false:(bool)Row["Repair"]);
			obj.Serial=(Row["Serial"]==null || Row["Serial"]==System.DBNull.Value?string.Empty:((string)Row["Serial"]).Trim());
			obj.SerialNew=(Row["SerialNew"]==null || Row["SerialNew"]==System.DBNull.Value?string.Empty:(string)Row["SerialNew"]);
			obj.CustomerName=(Row["CustomerName"]==null || Row["CustomerName"]==System.DBNull.Value?string.Empty:(string)Row["CustomerName"]);
			// Same blank-serial rule as AddNewEntry.
			if(obj.Serial.Trim()==string.Empty) obj.Serial=" ";
			BrateRelDatabaseFacade.GettbbaohanhctBL().Update(obj);
		}
		private void DeleteEntry(DataRow Row)
		{
			// A deleted DataRow throws when its current version is read, so the ID comes from the
			// Original version.
			long ID=(long)Row["ID",DataRowVersion.Original];
			// Only the ID is passed; no other field of the deleted line is read.
			BrateRelDatabaseFacade.GettbbaohanhctBL().Delete(ID);
		}
		#endregion

		/// <summary>
		/// Every new line starts with empty text, Price 0, Repair false and ID 0. ID 0 marks a line
		/// not yet stored.
		/// </summary>
		private void gridView1_InitNewRow(object sender, DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs e)
		{
			// e.RowHandle is the handle of the new row, and GetDataRow maps it to its DataRow.
			DataRow Row=this.gridView1.GetDataRow(e.RowHandle);
			// Filling every column here keeps DBNull out of the casts in CheckValidField and in
			// the entry methods.
			Row["Error_code"]=string.Empty;
			Row["masp"]=string.Empty;
			Row["Price"]=0;
			Row["RefNo_old"]=string.Empty;
			Row["Repair"]=false;
			Row["Notes"]=string.Empty;
			Row["Serial"]=string.Empty;
			Row["SerialNew"]=string.Empty;
			Row["CustomerName"]=string.Empty;
			// RefNo stays empty in the row, because the entry methods take the number from
			// txtRefNo.
			Row["RefNo"]=string.Empty;
			// After SaveEntry reloads the grid, the 0 is replaced by the stored ID.
			Row["ID"]=0;
		}

		private void gridView1_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if(e.KeyCode==System.Windows.Forms.Keys.Delete)
			{
                // The focused row of the view that raised the event is the one deleted through
                // gridView1.
                DevExpress.XtraGrid.Views.Grid.GridView view = sender as DevExpress.XtraGrid.Views.Grid.GridView;
                int row = view.FocusedRowHandle;         
				// The new-item row has a negative handle, so pressing Delete there does nothing.
				if(row>-1)this.gridView1.DeleteRow(row);
			}

		}

		private void checkEditService_type_CheckedChanged(object sender, System.EventArgs e)
		{
			// The fee amount is only shown for paid warranty service.
			this.lbltongtien.Visible=this.checkEditService_type.Checked;
			this.spinEdittongtien.Visible=this.checkEditService_type.Checked;
		}

		private void repositoryItemComboBox1_DoubleClick(object sender, System.EventArgs e)
		{
			// Double-clicking the error combo opens the editor for the Error table in
			// XMLCatalog.xml. The choices already loaded are not refreshed.
			SaveXmlFileUI frm=new SaveXmlFileUI();
			frm.XMLfileName="XMLCatalog.xml";
			frm.TableName="Error";
			// Modal, so the handler returns only after the editor closes.
			frm.ShowDialog();
		}

		private void searchLookUpEdit1View_RowClick(object sender, DevExpress.XtraGrid.Views.Grid.RowClickEventArgs e)
		{
			// GetDataRow gives null when the handle is not a data row. In that case only the
			// current row is committed.
			DataRow Row=this.searchLookUpEdit1View.GetDataRow(e.RowHandle);
			if(Row!=null)
			{
				// A product already on the slip with the same Serial and masp is not added again.
				for(int i=0;i<this.gridView1.RowCount-1;i++)
				{
					// For these casts, the Serial and masp of each line and of the clicked record
					// must be strings.
					if(this.gridView1.GetDataRow(i)["Serial"]!=null &&
						this.gridView1.GetDataRow(i)["Serial"]!=System.DBNull.Value &&
						(string)this.gridView1.GetDataRow(i)["Serial"]==(string)Row["Serial"] &&
						(string)this.gridView1.GetDataRow(i)["masp"]==(string)Row["masp"] ) return;					
				}
				// This captures the data-row count before AddNewRow. After UpdateCurrentRow
				// commits the new row, that same index points to it. For example, with 3 lines
				// RowCount is 4, newrow is 3, and the new line ends up at index 3.
				int newrow=this.gridView1.RowCount-1;
				// AddNewRow raises InitNewRow, which fills the defaults that are overwritten
				// below.
				this.gridView1.AddNewRow();
				// Committing the new row makes it a data row at index newrow.
				this.gridView1.UpdateCurrentRow();
				DataRow r=this.gridView1.GetDataRow(newrow);
				r["Error_code"]=Row["Error_code"];
				r["masp"]=Row["masp"];			
				// Price starts at 0 whatever the source record holds.
				r["Price"]=0;
				// The source record's number goes into RefNo_old and this slip's number into
				// RefNo, so the line keeps its origin.
				r["RefNo_old"]=Row["RefNo"];
				r["Repair"]=Row["Repair"];
				r["Notes"]=Row["Notes"];
				r["Serial"]=Row["Serial"];
				r["SerialNew"]=Row["SerialNew"];
				r["CustomerName"]=Row["CustomerName"];
				r["RefNo"]=this.txtRefNo.Text.Trim();
				r["ID"]=0;				
				// stt ties the line to its warranty record. The serial handler and
				// CellValueChanged match on it.
				r["stt"]=Row["stt"];
				// The serial box shows the picked record's serial.
				this.txtSerial.EditValue = Row["Serial"];
				// Picking a product also fills the unit, customer and contact fields from that
				// warranty record.
				this.lookUpEditCustomer.EditValue=Row["CustomerId"].ToString();
				this.txtCustomerName.Text=Row["CustomerName"].ToString();
				this.txtCustomerAdd.Text=Row["CustomerAdd"].ToString();
				this.txtCustomerTel.Text=Row["CustomerTel"].ToString();
                this.searchLookUpEditkhachhang.EditValue = Row["KhachHangId"].ToString();
			}
			// Commits the current row even when no record was picked.
			this.gridView1.UpdateCurrentRow();
		}

		private void txtSerial_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Only Enter triggers the lookup; other keys pass through.
			if(e.KeyCode==Keys.Return)
			{
                // The warranty records are queried again on each Enter, so records stored since
                // the form opened are found.
                DataTable tb = BrateRelDatabaseFacade.GettbbaohanhctBL().GetsanphamBH(RefType, CommonLib._TenNhom_TenSp).Tables[0];
				// Single quotes are doubled, so a serial that contains one does not break the
				// DataTable.Select filter.
				DataRow[] Row=tb.Select("Serial='" + this.txtSerial.Text.Trim().Replace("'", "''") + "'");
				DataRow r=null;
				// With no match nothing is added, but the current row is still committed below.
				if(Row.Length>0) r=Row[0];
				if(r!=null)
				{
					for(int i=0;i<this.gridView1.RowCount-1;i++)
					{
						// Duplicates are matched by stt here. Only the first warranty record with
						// this serial is used.
						if(this.gridView1.GetDataRow(i)["stt"]!=null &&
                            this.gridView1.GetDataRow(i)["stt"] != System.DBNull.Value &&
                            (string)this.gridView1.GetDataRow(i)["stt"] == (string)r["stt"])
							return;					
					}
					// Same index capture as in searchLookUpEdit1View_RowClick. With 2 lines
					// RowCount is 3, newrow is 2, and the new line lands at index 2.
					int newrow=this.gridView1.RowCount-1;
					this.gridView1.AddNewRow();
					this.gridView1.UpdateCurrentRow();
					DataRow row=this.gridView1.GetDataRow(newrow);
					// The copied fields match those set by a click in the product search.
					row["Error_code"]=r["Error_code"];
					row["masp"]=r["masp"];			
					row["Price"]=0;
					row["RefNo_old"]=r["RefNo"];
					row["Repair"]=r["Repair"];
					row["Notes"]=r["Notes"];
					row["Serial"]=r["Serial"];
					row["SerialNew"]=r["SerialNew"];
					row["CustomerName"]=r["CustomerName"];
					row["RefNo"]=this.txtRefNo.Text.Trim();
					row["ID"]=0;				
					row["stt"]=r["stt"];
					this.txtSerial.EditValue = r["Serial"];
					this.lookUpEditCustomer.EditValue=r["CustomerId"].ToString();
					this.txtCustomerName.Text=r["CustomerName"].ToString();
					this.txtCustomerAdd.Text=r["CustomerAdd"].ToString();
					this.txtCustomerTel.Text=r["CustomerTel"].ToString();
					// Unlike a popup click, Enter also moves the product search to the same
					// record.
					this.searchLookUpEditsanpham.EditValue=r["stt"];
                    this.searchLookUpEditkhachhang.EditValue = r["KhachHangId"].ToString();
				}
				this.gridView1.UpdateCurrentRow();
			}

		}

		/// <summary>
		/// Only edits of the Serial column are acted on; other columns change nothing here.
		/// </summary>
		private void gridView1_CellValueChanged(object sender, DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs e)
		{
            if (e.RowHandle == -1) return;
			if(e.Column==colSerial)
			{
				DataRow Row=this.gridView1.GetDataRow(e.RowHandle);
                // The warranty records are queried again on each Serial change.
                DataTable tb = BrateRelDatabaseFacade.GettbbaohanhctBL().GetsanphamBH(RefType, CommonLib._TenNhom_TenSp).Tables[0];
				DataRow r=null;
				// Refills the line from the warranty record whose stt matches this row. If no
				// record matches, the row is left unchanged.
				DataRow[] arr=tb.Select("stt='" + Row["stt"].ToString() + "'");
				if(arr.Length>0)r=arr[0];
				if(r==null) return;
				// Serial itself is not overwritten, so the edited value stays, and Price is reset
				// to 0.
				Row["Error_code"]=r["Error_code"];
				Row["masp"]=r["masp"];			
				Row["Price"]=0;
				Row["RefNo_old"]=r["RefNo"];
				Row["Repair"]=r["Repair"];
				Row["Notes"]=r["Notes"];
				Row["SerialNew"]=r["SerialNew"];
				Row["CustomerName"]=r["CustomerName"];
			}
		}

		protected override void A1()
		{
			// A slip not yet saved has no stored lines, so there is nothing to preview.
			if(isAddNew) return;
			frmShowReport frm=null;
		    // An A5 paper setting selects the A5 layout. Any other value uses the default report.
		    string _rpt = ReportName(_KhoIn);
            frm = new frmShowReport(_rpt, null);
			// AddParam takes the value first and the parameter name second.
			frm.AddParam(this.lblTitle.Text,"Title");
			frm.AddParam(this.lblCty.Text,"Cty");
			frm.AddParam(this.lblCtyAdd.Text,"Add");
			frm.AddParam(this.lblCtyTel.Text,"Tel");
			frm.AddParam(this.lblCtyFax.Text,"Fax");
			frm.AddParam(this.lblCtyweb.Text,"Web");
			// Text gives the display text of these lookups, the unit name and the staff full
			// names, not their keys.
			frm.AddParam(this.lookUpEditCustomer.Text,"donvi");
			frm.AddParam(this.txtRefNo.Text.Trim(),"RefNo");
			frm.AddParam(this.lookUpEditnhanvien1.Text,"lp");
			frm.AddParam(this.lookUpEditnhanvien2.Text,"kt");
            // The group-name setting goes to the report as TenNhom_TenSp.
            frm.AddParam(CommonLib._TenNhom_TenSp, "TenNhom_TenSp");
			frm.ShowDialog();
		}
		protected override void Print()
		{
		    // Unlike A1, Print has no isAddNew check. It uses the same report choice.
		    string _rpt = ReportName(_KhoIn);
            frmShowReport frm = null;
            frm = new frmShowReport(_rpt, null);
			// The values must stay in the same order as the parameter names in the first array.
			frm.PrintReport(new string[]{"Title","Cty","Add","Tel","Fax","Web","donvi","RefNo","lp","kt","TenNhom_TenSp"},
							new Object[]{this.lblTitle.Text,
											this.lblCty.Text,
											this.lblCtyAdd.Text,
											this.lblCtyTel.Text,
											this.lblCtyFax.Text,
											this.lblCtyweb.Text,
											this.lookUpEditCustomer.Text,
											this.txtRefNo.Text.Trim(),
											this.lookUpEditnhanvien1.Text,
											this.lookUpEditnhanvien2.Text,
                                            CommonLib._TenNhom_TenSp
							});
		}
        

        #region Designer Code
		/// <summary>
		/// Designer-generated layout. It creates the controls, sets the Tag column names, and wires
		/// the event handlers used above, including Load, the grid events and the customer editors'
		/// handlers.
		/// </summary>
		private void InitializeComponent()
		{
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.groupControl1 = new DevExpress.XtraEditors.GroupControl();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.lookUpEditkhohang = new DevExpress.XtraEditors.LookUpEdit();
            this.groupControl2 = new DevExpress.XtraEditors.GroupControl();
            this.searchLookUpEditsanpham = new DevExpress.XtraEditors.SearchLookUpEdit();
            this.searchLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.gridColumnmasp = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumnsanpham = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumnSerial = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumnSerialNew = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumnRefNo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumnCustomer = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumn1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.txtSerial = new DevExpress.XtraEditors.TextEdit();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.lbltongtien = new DevExpress.XtraEditors.LabelControl();
            this.spinEdittongtien = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl18 = new DevExpress.XtraEditors.LabelControl();
            this.txtError_Description = new DevExpress.XtraEditors.MemoEdit();
            this.dateEditR_date = new DevExpress.XtraEditors.DateEdit();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.checkEditService_type = new DevExpress.XtraEditors.CheckEdit();
            this.lblCtyweb = new DevExpress.XtraEditors.LabelControl();
            this.labelControl13 = new DevExpress.XtraEditors.LabelControl();
            this.lblCtyFax = new DevExpress.XtraEditors.LabelControl();
            this.lblCtyTel = new DevExpress.XtraEditors.LabelControl();
            this.lblCtyAdd = new DevExpress.XtraEditors.LabelControl();
            this.lblCty = new DevExpress.XtraEditors.LabelControl();
            this.groupControl4 = new DevExpress.XtraEditors.GroupControl();
            this.searchLookUpEditkhachhang = new DevExpress.XtraEditors.SearchLookUpEdit();
            this.searchLookUpEditkhachhang_View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.labelControl14 = new DevExpress.XtraEditors.LabelControl();
            this.lookUpEditCustomer = new DevExpress.XtraEditors.SearchLookUpEdit();
            this.gridView2 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.txtCustomerEmail = new DevExpress.XtraEditors.TextEdit();
            this.labelControl17 = new DevExpress.XtraEditors.LabelControl();
            this.txtCustomerTel = new DevExpress.XtraEditors.TextEdit();
            this.labelControl16 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.txtCustomerName = new DevExpress.XtraEditors.TextEdit();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.txtCustomerAdd = new DevExpress.XtraEditors.TextEdit();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.dateEditC_date = new DevExpress.XtraEditors.DateEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.txtRefNo = new DevExpress.XtraEditors.TextEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.lblTitle = new DevExpress.XtraEditors.LabelControl();
            this.labelControl21 = new DevExpress.XtraEditors.LabelControl();
            this.lookUpEditnhanvien1 = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl20 = new DevExpress.XtraEditors.LabelControl();
            this.lookUpEditnhanvien2 = new DevExpress.XtraEditors.LookUpEdit();
            this.groupControl3 = new DevExpress.XtraEditors.GroupControl();
            this.gridControl1 = new DevExpress.XtraGrid.GridControl();
            this.gridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colsanpham = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemLookUpEditSanpham = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colUnit = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemLookUpEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colError_code = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.colRepair = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemCheckEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.colSerial = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colserialnew = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemSpinEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit();
            this.colNotes = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colcustomer = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemSearchLookUpEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit();
            this.repositoryItemSearchLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colmasp = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colsanpham2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.coldserial = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRefNo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.txtNotes = new DevExpress.XtraEditors.MemoEdit();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).BeginInit();
            this.groupControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditkhohang.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl2)).BeginInit();
            this.groupControl2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEditsanpham.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSerial.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEdittongtien.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtError_Description.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditR_date.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditR_date.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkEditService_type.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl4)).BeginInit();
            this.groupControl4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEditkhachhang.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEditkhachhang_View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerEmail.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerTel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerAdd.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditC_date.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditC_date.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRefNo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditnhanvien1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditnhanvien2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl3)).BeginInit();
            this.groupControl3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEditSanpham)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemCheckEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSpinEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSearchLookUpEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSearchLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(831, 583);
            this.btnExit.TabIndex = 12;
            // 
            // btnA2
            // 
            this.btnA2.Location = new System.Drawing.Point(492, 583);
            // 
            // btnSave
            // 
            this.btnSave.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnSave.Location = new System.Drawing.Point(328, 583);
            this.btnSave.TabIndex = 7;
            this.btnSave.Text = "&Lưu";
            // 
            // btnA1
            // 
            this.btnA1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnA1.Location = new System.Drawing.Point(639, 583);
            this.btnA1.TabIndex = 10;
            // 
            // btnSave2
            // 
            this.btnSave2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnSave2.Location = new System.Drawing.Point(424, 583);
            this.btnSave2.TabIndex = 8;
            // 
            // btnPrint
            // 
            this.btnPrint.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnPrint.Location = new System.Drawing.Point(735, 583);
            this.btnPrint.TabIndex = 11;
            // 
            // btnReset
            // 
            this.btnReset.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnReset.Location = new System.Drawing.Point(543, 583);
            this.btnReset.TabIndex = 9;
            // 
            // groupControl1
            // 
            this.groupControl1.Controls.Add(this.labelControl1);
            this.groupControl1.Controls.Add(this.lookUpEditkhohang);
            this.groupControl1.Controls.Add(this.groupControl2);
            this.groupControl1.Controls.Add(this.lbltongtien);
            this.groupControl1.Controls.Add(this.spinEdittongtien);
            this.groupControl1.Controls.Add(this.labelControl18);
            this.groupControl1.Controls.Add(this.txtError_Description);
            this.groupControl1.Controls.Add(this.dateEditR_date);
            this.groupControl1.Controls.Add(this.labelControl7);
            this.groupControl1.Controls.Add(this.checkEditService_type);
            this.groupControl1.Controls.Add(this.lblCtyweb);
            this.groupControl1.Controls.Add(this.labelControl13);
            this.groupControl1.Controls.Add(this.lblCtyFax);
            this.groupControl1.Controls.Add(this.lblCtyTel);
            this.groupControl1.Controls.Add(this.lblCtyAdd);
            this.groupControl1.Controls.Add(this.lblCty);
            this.groupControl1.Controls.Add(this.groupControl4);
            this.groupControl1.Controls.Add(this.dateEditC_date);
            this.groupControl1.Controls.Add(this.labelControl3);
            this.groupControl1.Controls.Add(this.txtRefNo);
            this.groupControl1.Controls.Add(this.labelControl2);
            this.groupControl1.Controls.Add(this.lblTitle);
            this.groupControl1.Dock = System.Windows.Forms.DockStyle.Top;
            this.groupControl1.Location = new System.Drawing.Point(0, 0);
            this.groupControl1.Name = "groupControl1";
            this.groupControl1.ShowCaption = false;
            this.groupControl1.Size = new System.Drawing.Size(934, 269);
            this.groupControl1.TabIndex = 22;
            this.groupControl1.Text = "Chi tiết phiếu";
            // 
            // labelControl1
            // 
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl1.Location = new System.Drawing.Point(631, 135);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(21, 13);
            this.labelControl1.TabIndex = 5;
            this.labelControl1.Text = "Kho";
            this.labelControl1.Visible = false;
            // 
            // lookUpEditkhohang
            // 
            this.lookUpEditkhohang.Location = new System.Drawing.Point(663, 131);
            this.lookUpEditkhohang.Name = "lookUpEditkhohang";
            this.lookUpEditkhohang.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookUpEditkhohang.Properties.NullText = "";
            this.lookUpEditkhohang.Size = new System.Drawing.Size(38, 20);
            this.lookUpEditkhohang.TabIndex = 6;
            this.lookUpEditkhohang.Visible = false;
            // 
            // groupControl2
            // 
            this.groupControl2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.groupControl2.AppearanceCaption.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.groupControl2.AppearanceCaption.Options.UseFont = true;
            this.groupControl2.Controls.Add(this.searchLookUpEditsanpham);
            this.groupControl2.Controls.Add(this.txtSerial);
            this.groupControl2.Controls.Add(this.labelControl8);
            this.groupControl2.Location = new System.Drawing.Point(408, 202);
            this.groupControl2.Name = "groupControl2";
            this.groupControl2.Size = new System.Drawing.Size(513, 60);
            this.groupControl2.TabIndex = 15;
            this.groupControl2.Text = "Sản phẩm bảo hành";
            // 
            // searchLookUpEditsanpham
            // 
            this.searchLookUpEditsanpham.Location = new System.Drawing.Point(200, 30);
            this.searchLookUpEditsanpham.Name = "searchLookUpEditsanpham";
            this.searchLookUpEditsanpham.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.searchLookUpEditsanpham.Properties.View = this.searchLookUpEdit1View;
            this.searchLookUpEditsanpham.Size = new System.Drawing.Size(313, 20);
            this.searchLookUpEditsanpham.TabIndex = 2;
            // 
            // searchLookUpEdit1View
            // 
            this.searchLookUpEdit1View.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.gridColumnmasp,
            this.gridColumnsanpham,
            this.gridColumnSerial,
            this.gridColumnSerialNew,
            this.gridColumnRefNo,
            this.gridColumnCustomer,
            this.gridColumn1});
            this.searchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.searchLookUpEdit1View.Name = "searchLookUpEdit1View";
            this.searchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.searchLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            this.searchLookUpEdit1View.RowClick += new DevExpress.XtraGrid.Views.Grid.RowClickEventHandler(this.searchLookUpEdit1View_RowClick);
            // 
            // gridColumnmasp
            // 
            this.gridColumnmasp.Caption = "Mã hàng hóa";
            this.gridColumnmasp.FieldName = "mahanghoa";
            this.gridColumnmasp.Name = "gridColumnmasp";
            this.gridColumnmasp.Visible = true;
            this.gridColumnmasp.VisibleIndex = 0;
            this.gridColumnmasp.Width = 69;
            // 
            // gridColumnsanpham
            // 
            this.gridColumnsanpham.Caption = "Sản phẩm";
            this.gridColumnsanpham.FieldName = "sanpham";
            this.gridColumnsanpham.Name = "gridColumnsanpham";
            this.gridColumnsanpham.Visible = true;
            this.gridColumnsanpham.VisibleIndex = 1;
            this.gridColumnsanpham.Width = 114;
            // 
            // gridColumnSerial
            // 
            this.gridColumnSerial.Caption = "Serial cũ";
            this.gridColumnSerial.FieldName = "Serial";
            this.gridColumnSerial.Name = "gridColumnSerial";
            this.gridColumnSerial.Visible = true;
            this.gridColumnSerial.VisibleIndex = 2;
            this.gridColumnSerial.Width = 91;
            // 
            // gridColumnSerialNew
            // 
            this.gridColumnSerialNew.Caption = "Serial mới";
            this.gridColumnSerialNew.FieldName = "SerialNew";
            this.gridColumnSerialNew.Name = "gridColumnSerialNew";
            this.gridColumnSerialNew.Visible = true;
            this.gridColumnSerialNew.VisibleIndex = 3;
            this.gridColumnSerialNew.Width = 90;
            // 
            // gridColumnRefNo
            // 
            this.gridColumnRefNo.Caption = "Số phiếu BH";
            this.gridColumnRefNo.FieldName = "RefNo";
            this.gridColumnRefNo.Name = "gridColumnRefNo";
            this.gridColumnRefNo.Visible = true;
            this.gridColumnRefNo.VisibleIndex = 4;
            // 
            // gridColumnCustomer
            // 
            this.gridColumnCustomer.Caption = "Khách hàng";
            this.gridColumnCustomer.FieldName = "CustomerName";
            this.gridColumnCustomer.Name = "gridColumnCustomer";
            this.gridColumnCustomer.Visible = true;
            this.gridColumnCustomer.VisibleIndex = 5;
            // 
            // gridColumn1
            // 
            this.gridColumn1.FieldName = "tensp_vn";
            this.gridColumn1.MinWidth = 10;
            this.gridColumn1.Name = "gridColumn1";
            this.gridColumn1.OptionsColumn.FixedWidth = true;
            this.gridColumn1.Visible = true;
            this.gridColumn1.VisibleIndex = 6;
            this.gridColumn1.Width = 10;
            // 
            // txtSerial
            // 
            this.txtSerial.Location = new System.Drawing.Point(48, 30);
            this.txtSerial.Name = "txtSerial";
            this.txtSerial.Size = new System.Drawing.Size(146, 20);
            this.txtSerial.TabIndex = 1;
            this.txtSerial.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtSerial_KeyDown);
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(16, 33);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(26, 13);
            this.labelControl8.TabIndex = 0;
            this.labelControl8.Text = "Serial";
            // 
            // lbltongtien
            // 
            this.lbltongtien.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbltongtien.Location = new System.Drawing.Point(408, 115);
            this.lbltongtien.Name = "lbltongtien";
            this.lbltongtien.Size = new System.Drawing.Size(39, 13);
            this.lbltongtien.TabIndex = 3;
            this.lbltongtien.Text = "Số tiền";
            this.lbltongtien.Visible = false;
            // 
            // spinEdittongtien
            // 
            this.spinEdittongtien.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinEdittongtien.Location = new System.Drawing.Point(470, 112);
            this.spinEdittongtien.Name = "spinEdittongtien";
            this.spinEdittongtien.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinEdittongtien.Properties.DisplayFormat.FormatString = "###,###.00";
            this.spinEdittongtien.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinEdittongtien.Properties.EditFormat.FormatString = "###,###.00";
            this.spinEdittongtien.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinEdittongtien.Size = new System.Drawing.Size(129, 20);
            this.spinEdittongtien.TabIndex = 4;
            this.spinEdittongtien.Tag = "tongtien";
            this.spinEdittongtien.Visible = false;
            // 
            // labelControl18
            // 
            this.labelControl18.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            this.labelControl18.Location = new System.Drawing.Point(408, 137);
            this.labelControl18.Name = "labelControl18";
            this.labelControl18.Size = new System.Drawing.Size(197, 13);
            this.labelControl18.TabIndex = 13;
            this.labelControl18.Text = "Tình trạng sản phẩm sau bảo hành:";
            // 
            // txtError_Description
            // 
            this.txtError_Description.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.txtError_Description.Location = new System.Drawing.Point(408, 156);
            this.txtError_Description.Name = "txtError_Description";
            this.txtError_Description.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtError_Description.Properties.Appearance.Options.UseFont = true;
            this.txtError_Description.Size = new System.Drawing.Size(514, 40);
            this.txtError_Description.TabIndex = 14;
            this.txtError_Description.Tag = "Error_Description";
            // 
            // dateEditR_date
            // 
            this.dateEditR_date.EditValue = null;
            this.dateEditR_date.Location = new System.Drawing.Point(792, 131);
            this.dateEditR_date.Name = "dateEditR_date";
            this.dateEditR_date.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateEditR_date.Properties.DisplayFormat.FormatString = "dd/MM/yyyy";
            this.dateEditR_date.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateEditR_date.Properties.EditFormat.FormatString = "dd/MM/yyyy";
            this.dateEditR_date.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateEditR_date.Properties.Mask.EditMask = "dd/MM/yyyy";
            this.dateEditR_date.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateEditR_date.Size = new System.Drawing.Size(129, 20);
            this.dateEditR_date.TabIndex = 12;
            this.dateEditR_date.Tag = "R_date";
            this.dateEditR_date.Visible = false;
            // 
            // labelControl7
            // 
            this.labelControl7.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl7.Location = new System.Drawing.Point(712, 134);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(72, 13);
            this.labelControl7.TabIndex = 11;
            this.labelControl7.Text = "Ngày hẹn trả";
            this.labelControl7.Visible = false;
            // 
            // checkEditService_type
            // 
            this.checkEditService_type.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.checkEditService_type.Location = new System.Drawing.Point(405, 86);
            this.checkEditService_type.Name = "checkEditService_type";
            this.checkEditService_type.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.checkEditService_type.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            this.checkEditService_type.Properties.Appearance.Options.UseFont = true;
            this.checkEditService_type.Properties.Appearance.Options.UseForeColor = true;
            this.checkEditService_type.Properties.Caption = "Bảo hành thu phí";
            this.checkEditService_type.Size = new System.Drawing.Size(131, 19);
            this.checkEditService_type.TabIndex = 2;
            this.checkEditService_type.Tag = "Service_type";
            this.checkEditService_type.CheckedChanged += new System.EventHandler(this.checkEditService_type_CheckedChanged);
            // 
            // lblCtyweb
            // 
            this.lblCtyweb.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.lblCtyweb.Location = new System.Drawing.Point(21, 73);
            this.lblCtyweb.Name = "lblCtyweb";
            this.lblCtyweb.Size = new System.Drawing.Size(72, 13);
            this.lblCtyweb.TabIndex = 24;
            this.lblCtyweb.Text = "www.company.example";
            this.lblCtyweb.Visible = false;
            // 
            // labelControl13
            // 
            this.labelControl13.Location = new System.Drawing.Point(21, 73);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(43, 13);
            this.labelControl13.TabIndex = 23;
            this.labelControl13.Text = "Website:";
            this.labelControl13.Visible = false;
            // 
            // lblCtyFax
            // 
            this.lblCtyFax.Location = new System.Drawing.Point(127, 54);
            this.lblCtyFax.Name = "lblCtyFax";
            this.lblCtyFax.Size = new System.Drawing.Size(94, 13);
            this.lblCtyFax.TabIndex = 22;
            this.lblCtyFax.Text = "Fax: 000 000 0002";
            this.lblCtyFax.Visible = false;
            // 
            // lblCtyTel
            // 
            this.lblCtyTel.Location = new System.Drawing.Point(21, 54);
            this.lblCtyTel.Name = "lblCtyTel";
            this.lblCtyTel.Size = new System.Drawing.Size(90, 13);
            this.lblCtyTel.TabIndex = 21;
            this.lblCtyTel.Text = "Tel: 000 000 0001";
            this.lblCtyTel.Visible = false;
            // 
            // lblCtyAdd
            // 
            this.lblCtyAdd.Location = new System.Drawing.Point(21, 32);
            this.lblCtyAdd.Name = "lblCtyAdd";
            this.lblCtyAdd.Size = new System.Drawing.Size(186, 13);
            this.lblCtyAdd.TabIndex = 20;
            this.lblCtyAdd.Text = "Địa chỉ: 1 Đường Mẫu";
            this.lblCtyAdd.Visible = false;
            // 
            // lblCty
            // 
            this.lblCty.Appearance.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCty.Location = new System.Drawing.Point(21, 12);
            this.lblCty.Name = "lblCty";
            this.lblCty.Size = new System.Drawing.Size(130, 14);
            this.lblCty.TabIndex = 19;
            this.lblCty.Text = "Công ty TNHH Mẫu";
            this.lblCty.Visible = false;
            // 
            // groupControl4
            // 
            this.groupControl4.Appearance.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.groupControl4.Appearance.Options.UseFont = true;
            this.groupControl4.AppearanceCaption.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.groupControl4.AppearanceCaption.Options.UseFont = true;
            this.groupControl4.Controls.Add(this.searchLookUpEditkhachhang);
            this.groupControl4.Controls.Add(this.labelControl14);
            this.groupControl4.Controls.Add(this.lookUpEditCustomer);
            this.groupControl4.Controls.Add(this.txtCustomerEmail);
            this.groupControl4.Controls.Add(this.labelControl17);
            this.groupControl4.Controls.Add(this.txtCustomerTel);
            this.groupControl4.Controls.Add(this.labelControl16);
            this.groupControl4.Controls.Add(this.labelControl4);
            this.groupControl4.Controls.Add(this.txtCustomerName);
            this.groupControl4.Controls.Add(this.labelControl5);
            this.groupControl4.Controls.Add(this.txtCustomerAdd);
            this.groupControl4.Controls.Add(this.labelControl6);
            this.groupControl4.Location = new System.Drawing.Point(12, 88);
            this.groupControl4.Name = "groupControl4";
            this.groupControl4.Size = new System.Drawing.Size(383, 174);
            this.groupControl4.TabIndex = 1;
            this.groupControl4.Text = "Thông tin nhà cung cấp";
            // 
            // searchLookUpEditkhachhang
            // 
            this.searchLookUpEditkhachhang.EditValue = "Chọn khách hàng";
            this.searchLookUpEditkhachhang.Location = new System.Drawing.Point(111, 60);
            this.searchLookUpEditkhachhang.Name = "searchLookUpEditkhachhang";
            this.searchLookUpEditkhachhang.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "+", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, null, new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.searchLookUpEditkhachhang.Properties.NullText = "Chọn khách hàng";
            this.searchLookUpEditkhachhang.Properties.View = this.searchLookUpEditkhachhang_View;
            this.searchLookUpEditkhachhang.Size = new System.Drawing.Size(256, 20);
            this.searchLookUpEditkhachhang.TabIndex = 3;
            this.searchLookUpEditkhachhang.Tag = "KhachhangId";
            this.searchLookUpEditkhachhang.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.searchLookUpEditkhachhang_ButtonClick);
            this.searchLookUpEditkhachhang.EditValueChanged += new System.EventHandler(this.searchLookUpEditkhachhang_EditValueChanged);
            // 
            // searchLookUpEditkhachhang_View
            // 
            this.searchLookUpEditkhachhang_View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.searchLookUpEditkhachhang_View.Name = "searchLookUpEditkhachhang_View";
            this.searchLookUpEditkhachhang_View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.searchLookUpEditkhachhang_View.OptionsView.ShowGroupPanel = false;
            // 
            // labelControl14
            // 
            this.labelControl14.Location = new System.Drawing.Point(15, 63);
            this.labelControl14.Name = "labelControl14";
            this.labelControl14.Size = new System.Drawing.Size(73, 13);
            this.labelControl14.TabIndex = 2;
            this.labelControl14.Text = "Khách hàng (*)";
            // 
            // lookUpEditCustomer
            // 
            this.lookUpEditCustomer.EditValue = "Chọn đơn vị";
            this.lookUpEditCustomer.Location = new System.Drawing.Point(111, 34);
            this.lookUpEditCustomer.Name = "lookUpEditCustomer";
            this.lookUpEditCustomer.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookUpEditCustomer.Properties.NullText = "Chọn đơn vị";
            this.lookUpEditCustomer.Properties.View = this.gridView2;
            this.lookUpEditCustomer.Size = new System.Drawing.Size(256, 20);
            this.lookUpEditCustomer.TabIndex = 1;
            this.lookUpEditCustomer.Tag = "CustomerID";
            this.lookUpEditCustomer.EditValueChanged += new System.EventHandler(this.lookUpEditCustomer_EditValueChanged);
            // 
            // gridView2
            // 
            this.gridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gridView2.Name = "gridView2";
            this.gridView2.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridView2.OptionsView.ShowGroupPanel = false;
            // 
            // txtCustomerEmail
            // 
            this.txtCustomerEmail.Location = new System.Drawing.Point(111, 138);
            this.txtCustomerEmail.Name = "txtCustomerEmail";
            this.txtCustomerEmail.Size = new System.Drawing.Size(256, 20);
            this.txtCustomerEmail.TabIndex = 9;
            this.txtCustomerEmail.Tag = "CustomerEmail";
            // 
            // labelControl17
            // 
            this.labelControl17.Location = new System.Drawing.Point(15, 141);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(24, 13);
            this.labelControl17.TabIndex = 8;
            this.labelControl17.Text = "Email";
            // 
            // txtCustomerTel
            // 
            this.txtCustomerTel.Location = new System.Drawing.Point(111, 112);
            this.txtCustomerTel.Name = "txtCustomerTel";
            this.txtCustomerTel.Size = new System.Drawing.Size(256, 20);
            this.txtCustomerTel.TabIndex = 7;
            this.txtCustomerTel.Tag = "CustomerTel";
            // 
            // labelControl16
            // 
            this.labelControl16.Location = new System.Drawing.Point(15, 116);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(49, 13);
            this.labelControl16.TabIndex = 6;
            this.labelControl16.Text = "Điện thoại";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(15, 37);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(48, 13);
            this.labelControl4.TabIndex = 0;
            this.labelControl4.Text = "Đơn vị (*)";
            // 
            // txtCustomerName
            // 
            this.txtCustomerName.Location = new System.Drawing.Point(111, 164);
            this.txtCustomerName.Name = "txtCustomerName";
            this.txtCustomerName.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCustomerName.Properties.Appearance.Options.UseFont = true;
            this.txtCustomerName.Size = new System.Drawing.Size(256, 20);
            this.txtCustomerName.TabIndex = 11;
            this.txtCustomerName.Tag = "CustomerName";
            this.txtCustomerName.Visible = false;
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(15, 168);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(90, 13);
            this.labelControl5.TabIndex = 10;
            this.labelControl5.Text = "Người giao dịch (*)";
            this.labelControl5.Visible = false;
            // 
            // txtCustomerAdd
            // 
            this.txtCustomerAdd.Location = new System.Drawing.Point(111, 86);
            this.txtCustomerAdd.Name = "txtCustomerAdd";
            this.txtCustomerAdd.Size = new System.Drawing.Size(256, 20);
            this.txtCustomerAdd.TabIndex = 5;
            this.txtCustomerAdd.Tag = "CustomerAdd";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(15, 90);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(32, 13);
            this.labelControl6.TabIndex = 4;
            this.labelControl6.Text = "Địa chỉ";
            // 
            // dateEditC_date
            // 
            this.dateEditC_date.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.dateEditC_date.EditValue = null;
            this.dateEditC_date.Location = new System.Drawing.Point(792, 108);
            this.dateEditC_date.Name = "dateEditC_date";
            this.dateEditC_date.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateEditC_date.Properties.DisplayFormat.FormatString = "dd/MM/yyyy";
            this.dateEditC_date.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateEditC_date.Properties.EditFormat.FormatString = "dd/MM/yyyy";
            this.dateEditC_date.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateEditC_date.Properties.Mask.EditMask = "dd/MM/yyyy";
            this.dateEditC_date.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateEditC_date.Size = new System.Drawing.Size(129, 20);
            this.dateEditC_date.TabIndex = 10;
            this.dateEditC_date.Tag = "C_date";
            // 
            // labelControl3
            // 
            this.labelControl3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.labelControl3.Location = new System.Drawing.Point(712, 113);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(25, 13);
            this.labelControl3.TabIndex = 9;
            this.labelControl3.Text = "Ngày";
            // 
            // txtRefNo
            // 
            this.txtRefNo.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtRefNo.Location = new System.Drawing.Point(792, 85);
            this.txtRefNo.Name = "txtRefNo";
            this.txtRefNo.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtRefNo.Properties.Appearance.Options.UseFont = true;
            this.txtRefNo.Properties.Appearance.Options.UseTextOptions = true;
            this.txtRefNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.txtRefNo.Properties.ReadOnly = true;
            this.txtRefNo.Size = new System.Drawing.Size(129, 20);
            this.txtRefNo.TabIndex = 8;
            this.txtRefNo.Tag = "RefNo";
            // 
            // labelControl2
            // 
            this.labelControl2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.labelControl2.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl2.Location = new System.Drawing.Point(712, 89);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(48, 13);
            this.labelControl2.TabIndex = 7;
            this.labelControl2.Text = "Số phiếu";
            // 
            // lblTitle
            // 
            this.lblTitle.Appearance.Font = new System.Drawing.Font("Tahoma", 15.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblTitle.Dock = System.Windows.Forms.DockStyle.Top;
            this.lblTitle.Location = new System.Drawing.Point(2, 2);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(930, 77);
            this.lblTitle.TabIndex = 0;
            this.lblTitle.Text = "PHIẾU XUẤT TRẢ BẢO HÀNH";
            // 
            // labelControl21
            // 
            this.labelControl21.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.labelControl21.Location = new System.Drawing.Point(696, 560);
            this.labelControl21.Name = "labelControl21";
            this.labelControl21.Size = new System.Drawing.Size(46, 13);
            this.labelControl21.TabIndex = 5;
            this.labelControl21.Text = "Lập phiếu";
            // 
            // lookUpEditnhanvien1
            // 
            this.lookUpEditnhanvien1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.lookUpEditnhanvien1.Location = new System.Drawing.Point(748, 557);
            this.lookUpEditnhanvien1.Name = "lookUpEditnhanvien1";
            this.lookUpEditnhanvien1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookUpEditnhanvien1.Size = new System.Drawing.Size(173, 20);
            this.lookUpEditnhanvien1.TabIndex = 6;
            this.lookUpEditnhanvien1.Tag = "nhanvien1";
            // 
            // labelControl20
            // 
            this.labelControl20.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.labelControl20.Location = new System.Drawing.Point(696, 534);
            this.labelControl20.Name = "labelControl20";
            this.labelControl20.Size = new System.Drawing.Size(41, 13);
            this.labelControl20.TabIndex = 3;
            this.labelControl20.Text = "Kỹ thuật";
            // 
            // lookUpEditnhanvien2
            // 
            this.lookUpEditnhanvien2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.lookUpEditnhanvien2.Location = new System.Drawing.Point(748, 531);
            this.lookUpEditnhanvien2.Name = "lookUpEditnhanvien2";
            this.lookUpEditnhanvien2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookUpEditnhanvien2.Size = new System.Drawing.Size(173, 20);
            this.lookUpEditnhanvien2.TabIndex = 4;
            this.lookUpEditnhanvien2.Tag = "nhanvien2";
            // 
            // groupControl3
            // 
            this.groupControl3.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.groupControl3.AppearanceCaption.Font = new System.Drawing.Font("Tahoma", 9F, ((System.Drawing.FontStyle)(((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic)))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.groupControl3.AppearanceCaption.Options.UseFont = true;
            this.groupControl3.Controls.Add(this.gridControl1);
            this.groupControl3.Location = new System.Drawing.Point(12, 268);
            this.groupControl3.Name = "groupControl3";
            this.groupControl3.Size = new System.Drawing.Size(909, 254);
            this.groupControl3.TabIndex = 0;
            this.groupControl3.Text = "Thông tin sản phẩm bảo hành";
            // 
            // gridControl1
            // 
            this.gridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridControl1.Location = new System.Drawing.Point(2, 23);
            this.gridControl1.MainView = this.gridView1;
            this.gridControl1.Name = "gridControl1";
            this.gridControl1.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemSearchLookUpEdit1,
            this.repositoryItemCheckEdit1,
            this.repositoryItemSpinEdit1,
            this.repositoryItemLookUpEdit1,
            this.repositoryItemComboBox1,
            this.repositoryItemLookUpEditSanpham});
            this.gridControl1.Size = new System.Drawing.Size(905, 229);
            this.gridControl1.TabIndex = 0;
            this.gridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gridView1});
            // 
            // gridView1
            // 
            this.gridView1.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colsanpham,
            this.colUnit,
            this.colError_code,
            this.colRepair,
            this.colSerial,
            this.colserialnew,
            this.colPrice,
            this.colNotes,
            this.colcustomer});
            this.gridView1.GridControl = this.gridControl1;
            this.gridView1.Name = "gridView1";
            this.gridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom;
            this.gridView1.OptionsView.ShowGroupPanel = false;
            this.gridView1.CellValueChanged += new DevExpress.XtraGrid.Views.Base.CellValueChangedEventHandler(this.gridView1_CellValueChanged);
            this.gridView1.InitNewRow += new DevExpress.XtraGrid.Views.Grid.InitNewRowEventHandler(this.gridView1_InitNewRow);
            this.gridView1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gridView1_KeyDown);
            // 
            // colsanpham
            // 
            this.colsanpham.Caption = "Sản phẩm bảo hành";
            this.colsanpham.ColumnEdit = this.repositoryItemLookUpEditSanpham;
            this.colsanpham.FieldName = "masp";
            this.colsanpham.Name = "colsanpham";
            this.colsanpham.OptionsColumn.AllowEdit = false;
            this.colsanpham.OptionsColumn.AllowFocus = false;
            this.colsanpham.Visible = true;
            this.colsanpham.VisibleIndex = 0;
            this.colsanpham.Width = 244;
            // 
            // repositoryItemLookUpEditSanpham
            // 
            this.repositoryItemLookUpEditSanpham.AutoHeight = false;
            this.repositoryItemLookUpEditSanpham.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEditSanpham.Name = "repositoryItemLookUpEditSanpham";
            // 
            // colUnit
            // 
            this.colUnit.Caption = "Đvt";
            this.colUnit.ColumnEdit = this.repositoryItemLookUpEdit1;
            this.colUnit.FieldName = "masp";
            this.colUnit.Name = "colUnit";
            this.colUnit.OptionsColumn.AllowEdit = false;
            this.colUnit.OptionsColumn.AllowFocus = false;
            this.colUnit.Visible = true;
            this.colUnit.VisibleIndex = 1;
            this.colUnit.Width = 78;
            // 
            // repositoryItemLookUpEdit1
            // 
            this.repositoryItemLookUpEdit1.AutoHeight = false;
            this.repositoryItemLookUpEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1";
            // 
            // colError_code
            // 
            this.colError_code.Caption = "Mã lỗi";
            this.colError_code.ColumnEdit = this.repositoryItemComboBox1;
            this.colError_code.FieldName = "Error_code";
            this.colError_code.Name = "colError_code";
            this.colError_code.Width = 249;
            // 
            // repositoryItemComboBox1
            // 
            this.repositoryItemComboBox1.AutoHeight = false;
            this.repositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemComboBox1.Name = "repositoryItemComboBox1";
            this.repositoryItemComboBox1.DoubleClick += new System.EventHandler(this.repositoryItemComboBox1_DoubleClick);
            // 
            // colRepair
            // 
            this.colRepair.Caption = "Thay mới";
            this.colRepair.ColumnEdit = this.repositoryItemCheckEdit1;
            this.colRepair.FieldName = "Repair";
            this.colRepair.Name = "colRepair";
            this.colRepair.Visible = true;
            this.colRepair.VisibleIndex = 2;
            this.colRepair.Width = 62;
            // 
            // repositoryItemCheckEdit1
            // 
            this.repositoryItemCheckEdit1.AutoHeight = false;
            this.repositoryItemCheckEdit1.Name = "repositoryItemCheckEdit1";
            // 
            // colSerial
            // 
            this.colSerial.Caption = "Serial";
            this.colSerial.FieldName = "Serial";
            this.colSerial.Name = "colSerial";
            this.colSerial.OptionsColumn.AllowEdit = false;
            this.colSerial.OptionsColumn.AllowFocus = false;
            this.colSerial.Visible = true;
            this.colSerial.VisibleIndex = 3;
            this.colSerial.Width = 132;
            // 
            // colserialnew
            // 
            this.colserialnew.Caption = "Serial mới";
            this.colserialnew.FieldName = "SerialNew";
            this.colserialnew.Name = "colserialnew";
            this.colserialnew.Visible = true;
            this.colserialnew.VisibleIndex = 4;
            this.colserialnew.Width = 134;
            // 
            // colPrice
            // 
            this.colPrice.Caption = "Số tiền";
            this.colPrice.ColumnEdit = this.repositoryItemSpinEdit1;
            this.colPrice.DisplayFormat.FormatString = "###,###.00";
            this.colPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colPrice.FieldName = "Price";
            this.colPrice.Name = "colPrice";
            this.colPrice.Width = 101;
            // 
            // repositoryItemSpinEdit1
            // 
            this.repositoryItemSpinEdit1.AutoHeight = false;
            this.repositoryItemSpinEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemSpinEdit1.Name = "repositoryItemSpinEdit1";
            // 
            // colNotes
            // 
            this.colNotes.Caption = "Ghi chú";
            this.colNotes.FieldName = "Notes";
            this.colNotes.Name = "colNotes";
            this.colNotes.Visible = true;
            this.colNotes.VisibleIndex = 5;
            this.colNotes.Width = 152;
            // 
            // colcustomer
            // 
            this.colcustomer.Caption = "Khách hàng";
            this.colcustomer.FieldName = "CustomerName";
            this.colcustomer.Name = "colcustomer";
            this.colcustomer.Width = 111;
            // 
            // repositoryItemSearchLookUpEdit1
            // 
            this.repositoryItemSearchLookUpEdit1.AutoHeight = false;
            this.repositoryItemSearchLookUpEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemSearchLookUpEdit1.Name = "repositoryItemSearchLookUpEdit1";
            this.repositoryItemSearchLookUpEdit1.View = this.repositoryItemSearchLookUpEdit1View;
            // 
            // repositoryItemSearchLookUpEdit1View
            // 
            this.repositoryItemSearchLookUpEdit1View.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colmasp,
            this.colsanpham2,
            this.coldserial,
            this.colRefNo});
            this.repositoryItemSearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.repositoryItemSearchLookUpEdit1View.Name = "repositoryItemSearchLookUpEdit1View";
            this.repositoryItemSearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.repositoryItemSearchLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            // 
            // colmasp
            // 
            this.colmasp.Caption = "Mã hàng";
            this.colmasp.FieldName = "mahanghoa";
            this.colmasp.Name = "colmasp";
            this.colmasp.Visible = true;
            this.colmasp.VisibleIndex = 0;
            // 
            // colsanpham2
            // 
            this.colsanpham2.Caption = "Sản phẩm";
            this.colsanpham2.FieldName = "sanpham";
            this.colsanpham2.Name = "colsanpham2";
            this.colsanpham2.Visible = true;
            this.colsanpham2.VisibleIndex = 1;
            this.colsanpham2.Width = 176;
            // 
            // coldserial
            // 
            this.coldserial.Caption = "Serial";
            this.coldserial.FieldName = "Serial";
            this.coldserial.Name = "coldserial";
            this.coldserial.Visible = true;
            this.coldserial.VisibleIndex = 2;
            this.coldserial.Width = 55;
            // 
            // colRefNo
            // 
            this.colRefNo.Caption = "Số phiếu";
            this.colRefNo.FieldName = "RefNo";
            this.colRefNo.Name = "colRefNo";
            this.colRefNo.Visible = true;
            this.colRefNo.VisibleIndex = 3;
            this.colRefNo.Width = 96;
            // 
            // txtNotes
            // 
            this.txtNotes.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.txtNotes.Location = new System.Drawing.Point(77, 528);
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtNotes.Properties.Appearance.Options.UseFont = true;
            this.txtNotes.Size = new System.Drawing.Size(591, 45);
            this.txtNotes.TabIndex = 2;
            this.txtNotes.Tag = "Notes";
            // 
            // labelControl9
            // 
            this.labelControl9.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.labelControl9.Appearance.Font = new System.Drawing.Font("Tahoma", 9F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl9.Location = new System.Drawing.Point(12, 528);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(48, 14);
            this.labelControl9.TabIndex = 1;
            this.labelControl9.Text = "Ghi chú";
            // 
            // baohanh4UI
            // 
            this.Appearance.BackColor = System.Drawing.Color.Azure;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(934, 612);
            this.Controls.Add(this.groupControl1);
            this.Controls.Add(this.groupControl3);
            this.Controls.Add(this.lookUpEditnhanvien2);
            this.Controls.Add(this.lookUpEditnhanvien1);
            this.Controls.Add(this.labelControl20);
            this.Controls.Add(this.labelControl21);
            this.Controls.Add(this.txtNotes);
            this.Controls.Add(this.labelControl9);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable;
            this.LookAndFeel.SkinName = "Blue";
            this.LookAndFeel.UseDefaultLookAndFeel = false;
            this.Name = "baohanh4UI";
            this.Text = "PHIẾU BẢO HÀNH";
            this.Load += new System.EventHandler(this.baohanh4UI_Load);
            this.Controls.SetChildIndex(this.btnSave2, 0);
            this.Controls.SetChildIndex(this.btnA1, 0);
            this.Controls.SetChildIndex(this.labelControl9, 0);
            this.Controls.SetChildIndex(this.btnPrint, 0);
            this.Controls.SetChildIndex(this.txtNotes, 0);
            this.Controls.SetChildIndex(this.btnReset, 0);
            this.Controls.SetChildIndex(this.labelControl21, 0);
            this.Controls.SetChildIndex(this.labelControl20, 0);
            this.Controls.SetChildIndex(this.lookUpEditnhanvien1, 0);
            this.Controls.SetChildIndex(this.lookUpEditnhanvien2, 0);
            this.Controls.SetChildIndex(this.btnSave, 0);
            this.Controls.SetChildIndex(this.groupControl3, 0);
            this.Controls.SetChildIndex(this.groupControl1, 0);
            this.Controls.SetChildIndex(this.btnA2, 0);
            this.Controls.SetChildIndex(this.btnExit, 0);
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).EndInit();
            this.groupControl1.ResumeLayout(false);
            this.groupControl1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditkhohang.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl2)).EndInit();
            this.groupControl2.ResumeLayout(false);
            this.groupControl2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEditsanpham.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSerial.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEdittongtien.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtError_Description.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditR_date.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditR_date.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkEditService_type.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl4)).EndInit();
            this.groupControl4.ResumeLayout(false);
            this.groupControl4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEditkhachhang.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEditkhachhang_View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerTel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerAdd.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditC_date.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditC_date.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRefNo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditnhanvien1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEditnhanvien2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl3)).EndInit();
            this.groupControl3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridControl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEditSanpham)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemCheckEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSpinEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSearchLookUpEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSearchLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}
		#endregion

        private void lookUpEditCustomer_EditValueChanged(object sender, EventArgs e)
        {
            // A null unit clears the customer instead of loading a list.
            if (this.lookUpEditCustomer.EditValue != null)
            {
                // Lists only the customers of the chosen unit. Quotes in the key are doubled
                // before it goes into the SQL text.
                DataTable tbkh = Data.getTable("select Makh,Tenkh,Tel,Dia_chi  from Khach_hang where madv= '" + this.lookUpEditCustomer.EditValue.ToString().Replace("'", "''") + "'");
                // Rebinding replaces the customer list. A customer from another unit is then not
                // found by LocateByValue in CheckValidField.
                Class_bindingdata.Load_Combobox(tbkh, searchLookUpEditkhachhang, "Makh", "Tenkh");
            }
            else
            { 
                this.searchLookUpEditkhachhang.EditValue = null;
            }        
        }
        private void baohanh4UI_Load(object sender, EventArgs e)
        {
            // Opening and closing the popup once builds the customer view before code reads rows
            // from it.
            searchLookUpEditkhachhang.Select();
            searchLookUpEditkhachhang.ShowPopup();
            searchLookUpEditkhachhang.ClosePopup();
            // _IsLoad is only cleared here, so the customer EditValueChanged handler fills fields
            // only after the form has loaded.
            _IsLoad = false;
            // Read after the form loads. Before that, A1 and Print use the empty value and
            // therefore the default report.
            _KhoIn = CommonLib.KhoInAn();        
        }


        protected override void Dispose(bool disposing)
        {
            // components is disposed only when it exists.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // The base Dispose runs whatever the value of disposing.
            base.Dispose(disposing);
        }

        private void searchLookUpEditkhachhang_EditValueChanged(object sender, EventArgs e)
        {
            // No customer details are filled until loading ends and a unit is chosen.
            if (_IsLoad || this.lookUpEditCustomer.EditValue == null) return;
            if (this.searchLookUpEditkhachhang.EditValue != null)
            {
                DataTable _robkh = searchLookUpEditkhachhang.Properties.DataSource as DataTable;
                // The key's index in the data source is used directly as a row handle of the popup
                // view.
                int i = searchLookUpEditkhachhang.Properties.GetIndexByKeyValue(searchLookUpEditkhachhang.EditValue);
                // GetDataRow returns null for a handle with no row, such as -1 when the key is not
                // found. The fields are then left as they are.
                DataRow r = searchLookUpEditkhachhang_View.GetDataRow(i);
                if (r == null) return;
                // Phone, address and name are copied from the customer row, and the unit picker is
                // not changed.
                txtCustomerTel.Text = r["Tel"].ToString();
                this.txtCustomerAdd.Text = r["Dia_chi"].ToString();
                txtCustomerName.Text = r["Tenkh"].ToString();
            }
            else
            {
                // With no customer chosen, the name becomes "." so the non-empty name check in
                // CheckValidField still passes.
                txtCustomerName.Text = ".";
            }
           
        }

        private void searchLookUpEditkhachhang_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            // Only the "+" glyph button opens the customer form. The combo button keeps its normal
            // behaviour.
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                // Opened modally, so the code after ShowDialog runs once it closes.
                KhachhangUI _kh = new KhachhangUI();
                // The new customer form is pre-set to the current unit when one is chosen.
                if (this.lookUpEditCustomer.EditValue != null && (string)this.lookUpEditCustomer.EditValue!="")
                {
                    _kh.cmbdonvi.EditValue = this.lookUpEditCustomer.EditValue;                    
                }
                _kh.ShowDialog();
                // A non-empty makh means the form produced a customer code to select.
                if (_kh.makh != "")
                {
                    // The unit's customer list is reloaded before the new code is assigned, so the
                    // new key exists in the data source.
                    lookUpEditCustomer_EditValueChanged(null, null);
                    searchLookUpEditkhachhang.EditValue = _kh.makh;
                }
            }
        }

    }


}
