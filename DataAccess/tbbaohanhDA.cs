using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using BusinessObjects;

namespace DataAccess
{
	
	/// <summary> 
	/// Data Access Class for the 'tbbaohanh' table.
	/// </summary>
	public class tbbaohanhDA
	{
		

		/// <summary>
		/// Create an Object from the current DataReader
		/// </summary>
		public BusinessObjects.tbbaohanh Populate(IDataReader myReader)
		{
			// Every column is read with a direct cast, so a NULL in any of these columns throws
			// InvalidCastException for the whole row, and a missing column throws before the
			// object is returned.
			tbbaohanh myObject = new tbbaohanh();
			
			// Column names must match the names returned by whichever procedure feeds this reader,
			// because GetList, GetList2 and GetListPaged all share this mapping.
			myObject.RefNo = (string) myReader["RefNo"];
			myObject.C_date = (DateTime) myReader["C_date"];
			myObject.R_date = (DateTime) myReader["R_date"];
			myObject.CustomerID = (string) myReader["CustomerID"];
			myObject.CustomerName = (string) myReader["CustomerName"];
			myObject.CustomerTel = (string) myReader["CustomerTel"];
			myObject.CustomerEmail = (string) myReader["CustomerEmail"];
			myObject.CustomerAdd = (string) myReader["CustomerAdd"];
			myObject.Service_type = (bool) myReader["Service_type"];
			myObject.Ref_type = (string) myReader["Ref_type"];
			// Ref_Status must arrive as a 32-bit int; a smallint or tinyint column fails the
			// unboxing cast even though the value would fit.
			myObject.Ref_Status = (int) myReader["Ref_Status"];
			myObject.Error_Description = (string) myReader["Error_Description"];
			// The cast needs a SQL decimal or money column; a float column would box as double and
			// fail here.
			myObject.tongtien = (decimal) myReader["tongtien"];
			myObject.Payment = (bool) myReader["Payment"];
			myObject.chinhanh = (string) myReader["chinhanh"];
			myObject.nhanvien1 = (string) myReader["nhanvien1"];
			myObject.nhanvien2 = (string) myReader["nhanvien2"];
			myObject.khohang = (string) myReader["khohang"];
			myObject.E_date = (DateTime) myReader["E_date"];
			myObject.look = (bool) myReader["look"];
			myObject.huy = (bool) myReader["huy"];
			myObject.Notes = (string) myReader["Notes"];
			return myObject;
		}
		
		/// <summary>
		/// Create an Object of the 'tbbaohanh' class, that is
		/// populated from the table 'tbbaohanh'
		/// based on its RefNo.
		/// </summary>
		public tbbaohanh GetByRefNo(string refno)
		{
			// The reader is disposed when the using block ends, including on the early return, so
			// the row must be copied by Populate before returning.
			using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, 
							CommandType.StoredProcedure, "sproc_tbbaohanh_GetByRefNo", 
							Data.CreateParameter("RefNo", refno)))
			{
				// Only the first row is read; if the procedure returns several rows for one RefNo,
				// the rest are ignored.
				if (myReader.Read())
				{
					return Populate(myReader);
				}
				else
				{
					// A missing RefNo gives null rather than an exception, so callers must check
					// the result.
					return null;
				}
			}
		}
		
		/// <summary>
		/// Gets all records from the 'tbbaohanh' table.
		/// </summary>
		public List<BusinessObjects.tbbaohanh> GetList()
		{
			// This calls sproc_tbbaohanh_Get with no parameters, while GetDataSet calls the same
			// procedure with five, so the procedure must accept that call without them.
			using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, 
									CommandType.StoredProcedure, "sproc_tbbaohanh_Get"))
			{
				List<BusinessObjects.tbbaohanh> myCol = new List<BusinessObjects.tbbaohanh>();

				while (myReader.Read())
				{
					myCol.Add(Populate(myReader));
				}
				
				return myCol;
			}
		} 
		
		/// <summary>
		/// Gets the records returned by 'sproc_tbbaohanh2_Get'.
		/// </summary>
		public List<BusinessObjects.tbbaohanh> GetList2()
		{
			using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, 
									CommandType.StoredProcedure, "sproc_tbbaohanh2_Get"))
			{
				List<BusinessObjects.tbbaohanh> myCol = new List<BusinessObjects.tbbaohanh>();

				while (myReader.Read())
				{
					myCol.Add(Populate(myReader));
				}
				
				return myCol;
			}
		}
		/// <summary>
		/// Get a dataset for the 'tbbaohanh' table, filtered by
		/// date range, type, lock flag and user.
		/// </summary>
		public DataSet GetDataSet(DateTime date1, DateTime date2, string Ref_type, bool look, string UserName)
		{
			// Parameters bind by name, so these names must match the procedure's parameters
			// regardless of the order listed.
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
								CommandType.StoredProcedure, "sproc_tbbaohanh_Get",
								Data.CreateParameter("date1", date1),
								Data.CreateParameter("date2", date2),
								Data.CreateParameter("Ref_type", Ref_type),
								Data.CreateParameter("look", look),
								Data.CreateParameter("UserName", UserName));
		}
	
		

		/// <summary>
		/// Get a dataset from 'sproc_tbbaohanh2_Get', filtered by
		/// date range, type, lock flag and user.
		/// </summary>
		public DataSet GetDataSet2(DateTime date1, DateTime date2, string Ref_type, bool look, string UserName)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
								CommandType.StoredProcedure, "sproc_tbbaohanh2_Get",
								Data.CreateParameter("date1", date1),
								Data.CreateParameter("date2", date2),
								Data.CreateParameter("Ref_type", Ref_type),
								Data.CreateParameter("look", look),
								Data.CreateParameter("UserName", UserName));
		}
	
		/// <summary>
		/// Get a dataset from 'sproc_nhantraBH_Get', filtered by
		/// date range and customer.
		/// </summary>
		public DataSet GetDataSet_bh1(DateTime date1, DateTime date2, string Makh)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
								CommandType.StoredProcedure, "sproc_nhantraBH_Get",
								Data.CreateParameter("date1", date1),
								Data.CreateParameter("date2", date2),
								Data.CreateParameter("Makh", Makh));
		}
	
		/// <summary>
		/// Get a dataset from 'sproc_guinhanBH_Get', filtered by
		/// date range and customer.
		/// </summary>
		public DataSet GetDataSet_bh2(DateTime date1, DateTime date2, string Makh)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
								CommandType.StoredProcedure, "sproc_guinhanBH_Get",
								Data.CreateParameter("date1", date1),
								Data.CreateParameter("date2", date2),
								Data.CreateParameter("Makh", Makh));
		}
	
		/// <summary>
		/// Get the stock report dataset for a date range and product.
		/// </summary>
		public DataSet GetDataSet(DateTime date1, DateTime date2, string masp, int P)
		{
			// This overload shares the name GetDataSet with the ticket query but runs the stock
			// report; it is picked by the (string, int) signature.
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
								CommandType.StoredProcedure, "sproc_StockReport",
								Data.CreateParameter("date1", date1),
								Data.CreateParameter("date2", date2),
								Data.CreateParameter("masp", masp),
								Data.CreateParameter("P", P));
		}
		
		/// <summary>
		/// Get a dataset for the 'tbbaohanh' table, using 
		/// just the primary key to filter the results.
		/// </summary>
		public DataSet GetDataSet(string RefNo)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
								CommandType.StoredProcedure, "sproc_tbbaohanh_GetByRefNo",
								Data.CreateParameter("RefNo", RefNo));
		}
		public string GetNewRefNo(string P1, string P2, string mmyy)
		{
			// Tables[0] is read before the null check, so a procedure that returns no result set
			// throws here rather than yielding an empty string.
			DataTable dt = SqlHelper.ExecuteDataSet(Data.ConnectionString,
						CommandType.StoredProcedure, "NewRefNo",
						Data.CreateParameter("P1", P1),
						Data.CreateParameter("P2", P2),
						Data.CreateParameter("yymm",mmyy)).Tables[0];
			// Only the first column of the first row is used; with no rows the result is an empty
			// string, and a DBNull cell also becomes an empty string through ToString.
			if (dt!=null && dt.Rows.Count>0) return dt.Rows[0][0].ToString();
			else return string.Empty;
		}
		/// <summary>
		/// Get a page of Item objects for the 'tbbaohanh' table.
		/// </summary>
		public List<BusinessObjects.tbbaohanh> GetListPaged(int recperpage, int pageindex)
		{
			// The meaning of pageindex, and whether it starts at zero or one, is set by the
			// procedure, not here.
			using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString,
						CommandType.StoredProcedure, "sproc_tbbaohanh_GetPaged",
						Data.CreateParameter("recperpage", recperpage),
			Data.CreateParameter("pageindex", pageindex)))
			{
				List<BusinessObjects.tbbaohanh> myCol = new List<BusinessObjects.tbbaohanh>();
			
				while (myReader.Read())
				{
					myCol.Add(Populate(myReader));
				}
			
				return myCol;
			}
		}
		
		
		/// <summary>
		/// Get a paged dataset for the 'tbbaohanh' table.
		/// </summary>
		public DataSet GetDataSetPaged(int recperpage, int pageindex)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
						CommandType.StoredProcedure, "sproc_tbbaohanh_GetPaged",
						Data.CreateParameter("recperpage", recperpage),
			Data.CreateParameter("pageindex", pageindex));
		}
		/// <summary>
		/// Get a dataset from 'Pro_TonBH1' for a date range and unit.
		/// </summary>
		public DataSet GetDataset_Bhnokhach(DateTime date1, DateTime date2,
			string madv)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString,
				CommandType.StoredProcedure, "Pro_TonBH1",
				Data.CreateParameter("tungay", date1),
				Data.CreateParameter("denngay", date2),
				Data.CreateParameter("madv", madv));
		}
		
		/// <summary>
		/// Get a dataset from 'Pro_TonBH2' for a date range and unit.
		/// </summary>
		public DataSet GetDataset_Bhnccno(DateTime date1, DateTime date2,
			string madv)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString,
			CommandType.StoredProcedure, "Pro_TonBH2",
				Data.CreateParameter("tungay", date1),
				Data.CreateParameter("denngay", date2),
				Data.CreateParameter("madv", madv));
		}

		/// <summary>
		/// Get a dataset of products matching a serial number.
		/// </summary>
		public DataSet GetProductBySerial(string serial)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString,
			CommandType.StoredProcedure, "sp_SearchSerial",
				Data.CreateParameter("Serial", serial));
		}
		/// <summary>
		/// Get a dataset of products matching a serial number,
		/// using 'sp_SearchSerialN'.
		/// </summary>
		public DataSet GetProductBySerialN(string serial)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString,
			CommandType.StoredProcedure, "sp_SearchSerialN",
				Data.CreateParameter("Serial", serial));
		}

		/// <summary>
		/// Inserts a record into the 'tbbaohanh' table.
		/// </summary>
		public int Add(BusinessObjects.tbbaohanh obj)
		{
			 // Any value the procedure returns is discarded and the method always returns 0, so
			 // callers cannot learn the row count or a new key from it.
			 SqlHelper.ExecuteNonQuery(Data.ConnectionString,
				CommandType.StoredProcedure, "sproc_tbbaohanh_Add",
						Data.CreateParameter("RefNo", obj.RefNo),
						Data.CreateParameter("C_date", obj.C_date),
						Data.CreateParameter("R_date", obj.R_date),
						Data.CreateParameter("CustomerID", obj.CustomerID),
						Data.CreateParameter("CustomerName", obj.CustomerName),
						Data.CreateParameter("CustomerTel", obj.CustomerTel),
						Data.CreateParameter("CustomerEmail", obj.CustomerEmail),
						Data.CreateParameter("CustomerAdd", obj.CustomerAdd),
						Data.CreateParameter("Service_type", obj.Service_type),
						Data.CreateParameter("Ref_type", obj.Ref_type),
						Data.CreateParameter("Ref_Status", obj.Ref_Status),
						Data.CreateParameter("Error_Description", obj.Error_Description),
						Data.CreateParameter("tongtien", obj.tongtien),
						Data.CreateParameter("Payment", obj.Payment),
						Data.CreateParameter("chinhanh", obj.chinhanh),
						Data.CreateParameter("nhanvien1", obj.nhanvien1),
						Data.CreateParameter("nhanvien2", obj.nhanvien2),
						Data.CreateParameter("khohang", obj.khohang),
						Data.CreateParameter("E_date", obj.E_date),
						Data.CreateParameter("look", obj.look),
						Data.CreateParameter("huy", obj.huy),
						Data.CreateParameter("Notes", obj.Notes),
						Data.CreateParameter("KhachHangId", obj.KhachHangId));
			return 0;
		}

		/// <summary>
		/// Updates a record in the 'tbbaohanh' table.
		/// </summary>
		public void Update(BusinessObjects.tbbaohanh obj)
		{
			// Every column is sent, so a stale object overwrites all fields of the row, including
			// the huy and look flags.
			SqlHelper.ExecuteNonQuery(Data.ConnectionString,
				CommandType.StoredProcedure, "sproc_tbbaohanh_Update",
						Data.CreateParameter("RefNo", obj.RefNo),
						Data.CreateParameter("C_date", obj.C_date),
						Data.CreateParameter("R_date", obj.R_date),
						Data.CreateParameter("CustomerID", obj.CustomerID),
						Data.CreateParameter("CustomerName", obj.CustomerName),
						Data.CreateParameter("CustomerTel", obj.CustomerTel),
						Data.CreateParameter("CustomerEmail", obj.CustomerEmail),
						Data.CreateParameter("CustomerAdd", obj.CustomerAdd),
						Data.CreateParameter("Service_type", obj.Service_type),
						Data.CreateParameter("Ref_type", obj.Ref_type),
						Data.CreateParameter("Ref_Status", obj.Ref_Status),
						Data.CreateParameter("Error_Description", obj.Error_Description),
						Data.CreateParameter("tongtien", obj.tongtien),
						Data.CreateParameter("Payment", obj.Payment),
						Data.CreateParameter("chinhanh", obj.chinhanh),
						Data.CreateParameter("nhanvien1", obj.nhanvien1),
						Data.CreateParameter("nhanvien2", obj.nhanvien2),
						Data.CreateParameter("khohang", obj.khohang),
						Data.CreateParameter("E_date", obj.E_date),
						Data.CreateParameter("look", obj.look),
						Data.CreateParameter("huy", obj.huy),
						Data.CreateParameter("Notes", obj.Notes),
						Data.CreateParameter("KhachHangId", obj.KhachHangId));
		}

		/// <summary>
		/// Deletes a record from the 'tbbaohanh' table.
		/// </summary>
		public void Delete(string refno)
		{
			// Whether a missing RefNo is an error is up to the procedure; nothing here checks the
			// affected row count.
			SqlHelper.ExecuteNonQuery(Data.ConnectionString,
				CommandType.StoredProcedure, "sproc_tbbaohanh_Delete",
						Data.CreateParameter("RefNo", refno));
		}
		
	}
}
