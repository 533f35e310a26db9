using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using BusinessObjects;

namespace DataAccess
{
	
	/// <summary> 
	/// Data Access Class for the 'Catalog_Job' table.
	/// </summary>
	public class Catalog_JobDA
	{
		

		/// <summary>
		/// Create an Object from the current DataReader
		/// </summary>
		public BusinessObjects.Catalog_Job Populate(IDataReader myReader)
		{
			// Only Job_Type and Notes are null-tolerant; NULL in any other column makes the direct
			// cast throw.
			Catalog_Job myObject = new Catalog_Job();
			
			myObject.JobID = (string) myReader["JobID"];
			myObject.JobName = (string) myReader["JobName"];
			myObject.Job_Time = (int) myReader["Job_Time"];
			// A NULL Job_Type becomes an empty string, so after a round trip through Update the
			// column holds an empty string instead of NULL.
			myObject.Job_Type = (myReader["Job_Type"]==DBNull.Value)?string.Empty:(string)myReader["Job_Type"];
			// Job_Cost and Job_Fee need decimal or money columns, and Job_Time needs a 32-bit int,
			// or the unboxing casts fail.
			myObject.Job_Cost = (decimal) myReader["Job_Cost"];
			myObject.Job_Fee = (decimal) myReader["Job_Fee"];
			// Notes follows the same rule: NULL reads as an empty string.
			myObject.Notes = (myReader["Notes"]==DBNull.Value)?string.Empty:(string)myReader["Notes"];
			return myObject;
		}
		
		/// <summary>
		/// Create an Object of the 'Catalog_Job' class, that is
		/// populated from the table 'Catalog_Job'
		/// based on its JobID.
		/// </summary>
		public Catalog_Job GetByJobID(string jobid)
		{
			using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, 
							CommandType.StoredProcedure, "sproc_Catalog_Job_GetByJobID", 
							Data.CreateParameter("JobID", jobid)))
			{
				// Only the first matching row is used, and no match returns null.
				if (myReader.Read())
				{
					return Populate(myReader);
				}
				else
				{
					return null;
				}
			}
		}
		
		/// <summary>
		/// Gets all records from the 'Catalog_Job' table.
		/// </summary>
		public List<BusinessObjects.Catalog_Job> GetList()
		{
			using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, 
									CommandType.StoredProcedure, "sproc_Catalog_Job_Get"))
			{
				List<BusinessObjects.Catalog_Job> myCol = new List<BusinessObjects.Catalog_Job>();

				while (myReader.Read())
				{
					myCol.Add(Populate(myReader));
				}
				
				return myCol;
			}
		} 
		
		/// <summary>
		/// Get a dataset of all records in the 'Catalog_Job' table.
		/// </summary>
		public DataSet GetDataSet()
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
								CommandType.StoredProcedure, "sproc_Catalog_Job_Get");
		}
	
		/// <summary>
		/// Get a page of Item objects for the 'Catalog_Job' table.
		/// </summary>
		public List<BusinessObjects.Catalog_Job> GetListPaged(int recperpage, int pageindex)
		{
			// Page size and index are passed straight through; the procedure decides how
			// out-of-range or zero values behave.
			using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString,
						CommandType.StoredProcedure, "sproc_Catalog_Job_GetPaged",
						Data.CreateParameter("recperpage", recperpage),
			Data.CreateParameter("pageindex", pageindex)))
			{
				List<BusinessObjects.Catalog_Job> myCol = new List<BusinessObjects.Catalog_Job>();
			
				while (myReader.Read())
				{
					myCol.Add(Populate(myReader));
				}
			
				return myCol;
			}
		}
		
		
		/// <summary>
		/// Get a paged dataset for the 'Catalog_Job' table.
		/// </summary>
		public DataSet GetDataSetPaged(int recperpage, int pageindex)
		{
			return SqlHelper.ExecuteDataSet(Data.ConnectionString, 
						CommandType.StoredProcedure, "sproc_Catalog_Job_GetPaged",
						Data.CreateParameter("recperpage", recperpage),
			Data.CreateParameter("pageindex", pageindex));
		}
		

		/// <summary>
		/// Inserts a record into the 'Catalog_Job' table.
		/// </summary>
		public int Add(BusinessObjects.Catalog_Job obj)
		{
			 // The procedure's result is discarded and the method always returns 0.
			 SqlHelper.ExecuteNonQuery(Data.ConnectionString,
				CommandType.StoredProcedure, "sproc_Catalog_Job_Add",
						Data.CreateParameter("JobID", obj.JobID),
						Data.CreateParameter("JobName", obj.JobName),
						Data.CreateParameter("Job_Time", obj.Job_Time),
						Data.CreateParameter("Job_Type", obj.Job_Type),
						Data.CreateParameter("Job_Cost", obj.Job_Cost),
						Data.CreateParameter("Job_Fee", obj.Job_Fee),
						Data.CreateParameter("Notes", obj.Notes));
			return 0;
		}

		/// <summary>
		/// Updates a record in the 'Catalog_Job' table.
		/// </summary>
		public void Update(BusinessObjects.Catalog_Job obj)
		{
			// All fields are written from obj, so the object should first be loaded with
			// GetByJobID to avoid blanking columns.
			SqlHelper.ExecuteNonQuery(Data.ConnectionString,
				CommandType.StoredProcedure, "sproc_Catalog_Job_Update",
						Data.CreateParameter("JobID", obj.JobID),
						Data.CreateParameter("JobName", obj.JobName),
						Data.CreateParameter("Job_Time", obj.Job_Time),
						Data.CreateParameter("Job_Type", obj.Job_Type),
						Data.CreateParameter("Job_Cost", obj.Job_Cost),
						Data.CreateParameter("Job_Fee", obj.Job_Fee),
						Data.CreateParameter("Notes", obj.Notes));
		}

		/// <summary>
		/// Deletes a record from the 'Catalog_Job' table.
		/// </summary>
		public void Delete(string jobid)
		{
			SqlHelper.ExecuteNonQuery(Data.ConnectionString,
				CommandType.StoredProcedure, "sproc_Catalog_Job_Delete",
						Data.CreateParameter("JobID", jobid));
		}
		
	}
}
