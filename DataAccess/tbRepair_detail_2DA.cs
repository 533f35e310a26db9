using BusinessObjects;
using System.Data;
using System.Data.Common;
using System.Collections.Generic; 
namespace DataAccess
{
                    /// <summary>
                    /// Table tbRepair_detail_2DA
                    /// </summary>
                    public class tbRepair_detail_2DA
                    {
                         /// <summary>
                         /// The class holds no state, so one instance can serve any number of
                         /// calls; every method opens its own command through SqlHelper with
                         /// Data.ConnectionString.
                         /// </summary>
                         public tbRepair_detail_2DA()
                        {
                        }


                                  /// <summary>
                        /// This method takes data from the database and populates a tbRepair_detail_2 object with the data.
                        /// </summary>
                        /// <param name="myReader">myReader, a datareader containing the data</param>
                        /// <returns>tbRepair_detail_2 object populated with the data from the database</returns>
                        public tbRepair_detail_2 Populate(IDataReader myReader)
                        {
                            tbRepair_detail_2 entity = new tbRepair_detail_2();
                                
                                      // Each value is unboxed with a direct cast, so the column
                                      // types must match exactly: ID must come back as bigint,
                                      // Repair_Time as int and Cost as decimal, or the cast throws
                                      // InvalidCastException.
                                      entity.ID = (long)myReader["ID"];
                                
                                      entity.RepairNo = (string)myReader["RepairNo"];
                                
                                      entity.StaffID = (string)myReader["StaffID"];
                                
                                      entity.Repair_Time = (int)myReader["Repair_Time"];
                                
                                      entity.Cost = (decimal)myReader["Cost"];
                                
                                      // A database NULL in the columns above arrives as DBNull,
                                      // which cannot be cast to string, int or decimal, so
                                      // Populate throws for such a row; a NULL Notes becomes null.
                                      entity.Notes = myReader["Notes"] as string;
                                
                                      entity.Repair_time_N = (int)myReader["Repair_time_N"];
                                
                                      entity.Repair_date = (System.DateTime)myReader["Repair_date"];
                            
                            return entity;
                        }
                        
                        
         
                            
                            /// <summary>
                            /// This method returns a tbRepair_detail_2 object from the database based on the primary key(s).
                            /// </summary>
                            /// <param name="id"> id.</param>
                            
                            /// <returns>tbRepair_detail_2 object.</returns>
                            
                           
                        public tbRepair_detail_2 GetByID(long id)
                        {
                            
                            
                            // The reader is disposed when the using block ends, including on the
                            // early returns below, so the connection it holds is released either
                            // way.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_GetByID",Data.CreateParameter("ID",id)))
                            {
                                
                                // Only the first row is read; if the procedure returns several
                                // rows for one ID, the rest are ignored.
                                if (myReader.Read())
                                {
                                    return Populate(myReader);
                                }
                                else
                                {
                                    // A missing ID gives null rather than an exception, so callers
                                    // must check for null.
                                    return null;
                                }   
                            }
                        }				
							
                            /// <summary>
                            /// This method returns a collection of tbRepair_detail_2 objects from the database.
                            /// </summary>
                            /// <returns>A collection of tbRepair_detail_2 objects</returns>
                            
                            public List<tbRepair_detail_2> GetList()
                            {
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_Get"))
                                {
                                    List<tbRepair_detail_2> Coll = new  List<tbRepair_detail_2>();
                                    while (myReader.Read())
                                    {
                                        Coll.Add(Populate(myReader));
                                    }
                                    return Coll;
                                }
                            }
                            /// <summary>
                            /// Get a dataset by reference no
                            /// </summary>
                            /// <returns>DataSet object</returns>
                            public DataSet GetDataSet(string RefNo)
                            {
                                // This calls the same procedure as GetList but passes a RefNo
                                // parameter, so that procedure must accept RefNo as an optional
                                // parameter for GetList to run without it.
                                return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_Get", Data.CreateParameter("RefNo", RefNo));
                            }
                            
                            /// <summary>
                            /// This method returns a collection of tbRepair_detail_2 objects from the database.
                            /// </summary>
                            /// <returns>A collection of tbRepair_detail_2 objects</returns>
                            
                            public List<tbRepair_detail_2> GetListPaged(int recperpage, int pageindex)
                            {
                            // Paging is done by the stored procedure; recperpage and pageindex are
                            // passed through unchecked, so what zero, negative or out-of-range
                            // values return depends on the procedure.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex))) 
                                {
                                    List<tbRepair_detail_2> Coll = new  List<tbRepair_detail_2>();
                                    while (myReader.Read())
                                    {
                                        Coll.Add(Populate(myReader));
                                    }
                                    return Coll;
                                }
                            }
                            



                            /// <summary>
                            /// This method returns DataSet object from the database.
                            /// </summary>
                            /// <returns>DataSet object</returns>
                            
                            public DataSet GetDataSetPaged(int recperpage, int pageindex)
                            {
                                return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex));
                            }
                        						
                         /// <summary>
                         /// This method inserts a record into the database.
                         /// </summary>
                         /// <returns>int</returns>
                         /// <param name="obj">obj, a valid tbRepair_detail_2 object</param>     
                         public int Add(tbRepair_detail_2 obj)
                         {
                             // ID is declared as an output parameter, so the value from obj.ID is
                             // only a placeholder and the key is chosen by the database.
                             DbParameter param_id = Data.CreateParameter("ID", obj.ID);
                             param_id.Direction = ParameterDirection.Output;
                            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_Add", param_id,
                                       Data.CreateParameter("RepairNo", obj.RepairNo),
                                       Data.CreateParameter("StaffID", obj.StaffID),
                                       Data.CreateParameter("Repair_Time", obj.Repair_Time),
                                       Data.CreateParameter("Cost", obj.Cost),
                                       Data.CreateParameter("Notes", obj.Notes),
                                       Data.CreateParameter("Repair_time_N", obj.Repair_time_N),
                                       Data.CreateParameter("Repair_date", obj.Repair_date));
                        	 // The new ID in param_id is copied back to obj; the result is always
                        	 // 1, whatever the database did.
                        	 obj.ID = (long)param_id.Value;
                        	 return 1;                        
                         }
                        
                         /// <summary>
                         /// This method Update a record into the database.
                         /// </summary>
                         /// <param name="obj">obj, a valid tbRepair_detail_2 object</param>
                         public void Update(tbRepair_detail_2 obj)
                         {
                              // Every column is overwritten from obj, so obj must be fully loaded
                              // before the call or blank fields will wipe stored values.
                              SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_Update",
                                        Data.CreateParameter("ID", obj.ID),
                                        Data.CreateParameter("RepairNo", obj.RepairNo),
                                        Data.CreateParameter("StaffID", obj.StaffID),
                                        Data.CreateParameter("Repair_Time", obj.Repair_Time),
                                        Data.CreateParameter("Cost", obj.Cost),
                                        Data.CreateParameter("Notes", obj.Notes),
                                        Data.CreateParameter("Repair_time_N", obj.Repair_time_N),
                                        Data.CreateParameter("Repair_date", obj.Repair_date));
                         }
                        
                        
                         /// <summary>
                         /// This method delete a record into the database.
                         /// </summary>
                         /// <param name="id">id</param>
                         public void Delete(long id)
                         {
                              SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_2_Delete",
                                        Data.CreateParameter("ID", id)); 
                         }
                         /// <summary>
                         /// This method delete the records of a repair no from the database.
                         /// </summary>
                         /// <param name="RefNo">RefNo</param>
                         public void Delete(string RefNo)
                        {
                            // This removes every part line with this repair number in one
                            // statement; the value is sent as a parameter rather than pasted into
                            // the SQL text, and a number with no lines simply deletes nothing.
                            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.Text, "Delete from tbRepair_detail_2 where [RepairNo]=@RefNo",Data.CreateParameter("RefNo", RefNo));
                        }
                                                                        
                    } //End Class
                    

                
}
