using BusinessObjects;
using System.Data;
using System.Data.Common;
using System.Collections.Generic; 
namespace DataAccess
{
                    /// <summary>
                    /// Table tbRepair_detail_1DA
                    /// </summary>
                    public class tbRepair_detail_1DA
                    {
                         /// <summary>
                         /// The class holds no state, so one instance can serve any number of
                         /// calls; every method opens its own command through SqlHelper.
                         /// </summary>
                         public tbRepair_detail_1DA()
                        {
                        }


                                  /// <summary>
                        /// This method takes data from the database and populates a tbRepair_detail_1 object with the data.
                        /// </summary>
                        /// <param name="myReader">myReader, a datareader containing the data</param>
                        /// <returns>tbRepair_detail_1 object populated with the data from the database</returns>
                        public tbRepair_detail_1 Populate(IDataReader myReader)
                        {
                            tbRepair_detail_1 entity = new tbRepair_detail_1();
                                
                                      // Direct casts require exact column types: ID bigint, Price
                                      // decimal and Repair_type bit; any other type throws
                                      // InvalidCastException.
                                      entity.ID = (long)myReader["ID"];
                                
                                      entity.RepairNo = (string)myReader["RepairNo"];
                                
                                      entity.Masp = (string)myReader["Masp"];
                                
                                      entity.Serial = (string)myReader["Serial"];
                                
                                      entity.Price = (decimal)myReader["Price"];
                                
                                      entity.Notes = myReader["Notes"] as string;
                                
                                      entity.Serial_new = myReader["Serial_new"] as string;
                                
                                      // A NULL in the other columns arrives as DBNull and makes its
                                      // cast throw; a NULL Notes, Serial_new or Error_code becomes null.
                                      entity.Error_code = myReader["Error_code"] as string;
                                
                                      entity.Repair_type = (bool)myReader["Repair_type"];
                                
                            
                            return entity;
                        }
                        
                        
         
                            
                            /// <summary>
                            /// This method returns a tbRepair_detail_1 object from the database based on the primary key(s).
                            /// </summary>
                            /// <param name="id"> id.</param>
                            
                            /// <returns>tbRepair_detail_1 object.</returns>
                            
                           
                        public tbRepair_detail_1 GetByID(long id)
                        {
                            
                            
                            // The using block disposes the reader on both returns below, which
                            // frees the connection whether or not a row was found.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_GetByID",Data.CreateParameter("ID",id)))
                            {
                                
                                // Only the first matching row is used; any further rows are
                                // ignored.
                                if (myReader.Read())
                                {
                                    return Populate(myReader);
                                }
                                else
                                {
                                    // An unknown ID gives null, not an exception.
                                    return null;
                                }   
                            }
                        }				
							
                            /// <summary>
                            /// This method returns a collection of tbRepair_detail_1 objects from the database.
                            /// </summary>
                            /// <returns>A collection of tbRepair_detail_1 objects</returns>
                            
                            public List<tbRepair_detail_1> GetList()
                            {
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_Get"))
                                {
                                    List<tbRepair_detail_1> Coll = new  List<tbRepair_detail_1>();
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
                                // This shares a procedure with GetList but adds RefNo, so that
                                // parameter must be optional in the procedure for GetList to work.
                                return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_Get", Data.CreateParameter("RefNo", RefNo));
                            }
                            
                            /// <summary>
                            /// This method returns a collection of tbRepair_detail_1 objects from the database.
                            /// </summary>
                            /// <returns>A collection of tbRepair_detail_1 objects</returns>
                            
                            public List<tbRepair_detail_1> GetListPaged(int recperpage, int pageindex)
                            {
                            // recperpage and pageindex go straight to the procedure with no range
                            // check; the procedure alone decides what an empty or invalid page
                            // returns.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex))) 
                                {
                                    List<tbRepair_detail_1> Coll = new  List<tbRepair_detail_1>();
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
                                return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex));
                            }
                        						
                         /// <summary>
                         /// This method inserts a record into the database.
                         /// </summary>
                         /// <returns>int</returns>
                         /// <param name="obj">obj, a valid tbRepair_detail_1 object</param>     
                         public int Add(tbRepair_detail_1 obj)
                         {
                             // ID is an output parameter, so the key is set by the database;
                             // obj.ID only supplies the initial value.
                             DbParameter param_id = Data.CreateParameter("ID", obj.ID);
                             param_id.Direction = ParameterDirection.Output;
                            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_Add", param_id,
                                       Data.CreateParameter("RepairNo", obj.RepairNo),
                                       Data.CreateParameter("Masp", obj.Masp),
                                       Data.CreateParameter("Serial", obj.Serial),
                                       Data.CreateParameter("Price", obj.Price),
                                       Data.CreateParameter("Notes", obj.Notes),
                                       Data.CreateParameter("Repair_type", obj.Repair_type),
                                       Data.CreateParameter("Error_code", obj.Error_code),
                                       Data.CreateParameter("Serial_new", obj.Serial_new));
                        	 // The generated ID in param_id is copied back to obj; the
                        	 // return value is always 1.
                        	 obj.ID = (long)param_id.Value;
                        	 return 1;                        
                         }
                        
                         /// <summary>
                         /// This method Update a record into the database.
                         /// </summary>
                         /// <param name="obj">obj, a valid tbRepair_detail_1 object</param>
                         public void Update(tbRepair_detail_1 obj)
                         {
                              // All fields are written back from obj, so a partly filled object
                              // overwrites the stored values with its blanks.
                              SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_Update",
                                        Data.CreateParameter("ID", obj.ID),
                                        Data.CreateParameter("RepairNo", obj.RepairNo),
                                        Data.CreateParameter("Masp", obj.Masp),
                                        Data.CreateParameter("Serial", obj.Serial),
                                        Data.CreateParameter("Price", obj.Price),
                                        Data.CreateParameter("Notes", obj.Notes),
                                        Data.CreateParameter("Repair_type", obj.Repair_type),
                                        Data.CreateParameter("Error_code", obj.Error_code),
                                        Data.CreateParameter("Serial_new", obj.Serial_new));
                         }
                        
                        
                         /// <summary>
                         /// This method delete a record into the database.
                         /// </summary>
                         /// <param name="id">id</param>
                         public void Delete(long id)
                         {
                              SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_detail_1_Delete",
                                        Data.CreateParameter("ID", id)); 
                         }
                         /// <summary>
                         /// This method delete the records of a repair no from the database.
                         /// </summary>
                         /// <param name="RefNo">RefNo</param>
                         public void Delete(string RefNo)
                        {
                            // One statement clears all lines for the given repair number; RefNo is
                            // passed as a parameter, and an unknown number affects no rows.
                            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.Text, "Delete from tbRepair_detail_1 where [RepairNo]=@RefNo",Data.CreateParameter("RefNo", RefNo));
                        }
                                                                        
                    } //End Class
                    

                
}
