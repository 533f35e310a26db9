/*
 * Reads and writes tbbaohanhct rows through SqlHelper, using stored procedures and a few inline
 * SQL statements. Populate converts the reader's current row to an entity and is shared by
 * GetByID, GetList and GetListPaged, which dispose their reader before returning. The DataSet
 * methods return rows without Populate, including a RefNo filter written as parameterized SQL and
 * a separate procedure for product data. Writes go through Add, Update and two Delete overloads:
 * one removes a single ID and the other removes every row of a RefNo. No state is kept between
 * calls.
 */
using BusinessObjects;
using System.Data;
using System.Data.Common;
using System.Collections.Generic; 
namespace DataAccess
{
                    /// <summary>
                    /// Table tbbaohanhctDA
                    /// </summary>
                    public class tbbaohanhctDA
                    {
                         public tbbaohanhctDA()
                        {
                        }


                                  /// <summary>
                        /// This method takes data from the database and populates a tbbaohanhct object with the data.
                        /// </summary>
                        /// <param name="myReader">myReader, a datareader containing the data</param>
                        /// <returns>tbbaohanhct object populated with the data from the database</returns>
                        public tbbaohanhct Populate(IDataReader myReader)
                        {
                            // Required columns are read with direct casts and optional text
                            // columns with as string. A NULL therefore throws only in ID, RefNo,
                            // masp, Serial, Repair or Price.
                            tbbaohanhct entity = new tbbaohanhct();
                                
                                      // ID must come back boxed as a 64-bit long; a 32-bit int
                                      // value would make this unboxing cast throw.
                                      entity.ID = (long)myReader["ID"];
                                
                                      // RefNo, masp and Serial are cast directly, so each must be
                                      // a non-NULL string in every row read.
                                      entity.RefNo = (string)myReader["RefNo"];
                                
                                      entity.masp = (string)myReader["masp"];
                                
                                      entity.Serial = (string)myReader["Serial"];
                                
                                      entity.Error_code = myReader["Error_code"] as string;
                                
                                      // Repair must arrive boxed as bool, so its column has to
                                      // hold a true or false value in every row.
                                      entity.Repair = (bool)myReader["Repair"];
                                
                                      entity.SerialNew = myReader["SerialNew"] as string;
                                
                                      // Price must arrive boxed as decimal; a double would fail
                                      // the unboxing cast.
                                      entity.Price = (decimal)myReader["Price"];
                                
                                      entity.RefNo_old = myReader["RefNo_old"] as string;
                                
                                      entity.Notes = myReader["Notes"] as string;
                                
                                      // A NULL in an optional text column, for example an empty
                                      // RefNo_old, arrives as DBNull and is read as a null string.
                                      entity.CustomerName = myReader["CustomerName"] as string;                     
                            return entity;
                        }
                        
                        
         
                            
                            /// <summary>
                            /// This method returns a tbbaohanhct object from the database based on the primary key(s).
                            /// </summary>
                            /// <param name="id"> id.</param>
                            
                            /// <returns>tbbaohanhct object.</returns>
                            
                           
                        public tbbaohanhct GetByID(long id)
                        {
                            
                            
                            // The using block disposes the reader whether a row is found, none is
                            // found or Populate throws.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_GetByID",Data.CreateParameter("ID",id)))
                            {
                                
                                // Only the first row is used, and an unknown ID yields null
                                // instead of an exception.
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
                            /// This method returns a collection of tbbaohanhct objects from the database.
                            /// </summary>
                            /// <returns>A collection of tbbaohanhct objects</returns>
                            
                            public List<tbbaohanhct> GetList()
                            {
                            // Each row is populated before the reader closes at the end of the
                            // block.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_Get"))
                                {
                                    List<tbbaohanhct> Coll = new  List<tbbaohanhct>();
                                    while (myReader.Read())
                                    {
                                        Coll.Add(Populate(myReader));
                                    }
                                    // An empty result gives an empty list, not null.
                                    return Coll;
                                }
                            }

                        public DataSet GetDataSet()
                        {
                            // Runs the same procedure as GetList but returns the raw rows, where a
                            // NULL in any column stays DBNull instead of throwing.
                            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_Get");
                        }
                        /// <summary>
                        /// Get a dataset by reference no
                        /// </summary>
                        /// <returns>tbbaohanhct</returns>
                        public DataSet GetDataSet(string RefNo)
                        {
                            // RefNo is sent as the @RefNo parameter rather than joined into the
                            // SQL text. Every column of all matching rows is returned.
                            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.Text, "select * from tbbaohanhct where RefNo=@RefNo", Data.CreateParameter("RefNo", RefNo));
                        }
                        public DataSet GetsanphamBH(string Ref_type,bool tennhom)
                        {
                            // Ref_type and tennhom are passed straight to proc_sanphambaohanh.
                            // tennhom is sent under the parameter name TenNhom_TenSp, so the
                            // argument name and the parameter name differ.
                            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "proc_sanphambaohanh", Data.CreateParameter("Ref_type", Ref_type), Data.CreateParameter("TenNhom_TenSp", tennhom));
                        }
                        /// <summary>
                        /// This method returns a collection of tbbaohanhct objects from the database.
                        /// </summary>
                        /// <returns>A collection of tbbaohanhct objects</returns>

                        public List<tbbaohanhct> GetListPaged(int recperpage, int pageindex)
                            {
                            // recperpage and pageindex pass through unchanged; the procedure alone
                            // decides which rows form a page.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex))) 
                                {
                                    // A page with no rows gives an empty list.
                                    List<tbbaohanhct> Coll = new  List<tbbaohanhct>();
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
                                // Takes the same procedure and arguments as GetListPaged, but
                                // keeps the rows in a DataSet with DBNull values intact.
                                return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex));
                            }
                        						
                         /// <summary>
                         /// This method inserts a record into the database.
                         /// </summary>
                         /// <returns>int</returns>
                         /// <param name="obj">obj, a valid tbbaohanhct object</param>     
                         public int Add(tbbaohanhct obj)
                        {
                            // The parameter starts with obj.ID but is switched to output, so the
                            // value the procedure assigns replaces it inside param_id.
                            DbParameter param_id = Data.CreateParameter("ID", obj.ID);
                            param_id.Direction = ParameterDirection.Output;
                            // All ten data fields are sent, and null strings in the optional
                            // fields are handed to CreateParameter as they are.
                            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_Add", param_id,
                                       Data.CreateParameter("RefNo", obj.RefNo),
                                       Data.CreateParameter("masp", obj.masp),
                                       Data.CreateParameter("Serial", obj.Serial), 
                                       Data.CreateParameter("Error_code", obj.Error_code),
                                       Data.CreateParameter("Repair", obj.Repair),
                                       Data.CreateParameter("SerialNew", obj.SerialNew),
                                       Data.CreateParameter("Price", obj.Price),
                                       Data.CreateParameter("RefNo_old", obj.RefNo_old),
                                       Data.CreateParameter("Notes", obj.Notes),
                                       Data.CreateParameter("CustomerName", obj.CustomerName));
                            // Returns 0 in every case. The ID written to param_id is not copied to
                            // obj, so obj.ID keeps the value it had before the call.
                            return 0;                        
                        }

                        /// <summary>
                        /// This method Update a record into the database.
                        /// </summary>
                        /// <param name="obj">obj, a valid tbbaohanhct object</param>
                        public void Update(tbbaohanhct obj)
                        {
                            // All ten fields are passed along with ID, including null optional
                            // ones, so obj must carry the full row.
                            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_Update",
                                        Data.CreateParameter("ID", obj.ID),
                                        Data.CreateParameter("RefNo", obj.RefNo),
                                        Data.CreateParameter("masp", obj.masp),
                                        Data.CreateParameter("Serial", obj.Serial),
                                        Data.CreateParameter("Error_code", obj.Error_code),
                                        Data.CreateParameter("Repair", obj.Repair),
                                        Data.CreateParameter("SerialNew", obj.SerialNew),
                                        Data.CreateParameter("Price", obj.Price),
                                        Data.CreateParameter("RefNo_old", obj.RefNo_old),
                                        Data.CreateParameter("Notes", obj.Notes),
                                        Data.CreateParameter("CustomerName", obj.CustomerName));
                        }
                        
                         /// <summary>
                         /// This method delete a record into the database.
                         /// </summary>
                         /// <param name="id">id</param>
                         public void Delete(long id)
                         {
                              // Deletes a single row by its ID; calling Delete with a string
                              // instead picks the RefNo overload below.
                              SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbbaohanhct_Delete",
                                        Data.CreateParameter("ID", id)); 
                         }
                        /// <summary>
                        /// This method delete the records of a reference no from the database.
                        /// </summary>
                        /// <param name="RefNo">RefNo</param>
                        public void Delete(string RefNo)
                        {
                            // Removes every row sharing this RefNo in one statement, with RefNo
                            // bound as a parameter. When no row matches, nothing is removed.
                            SqlHelper.ExecuteNonQuery(Data.connectionString, CommandType.Text, "Delete from tbbaohanhct where RefNo=@RefNo",Data.CreateParameter("RefNo", RefNo));
                        }
                                                                        
                    } //End Class
                    

                
}
