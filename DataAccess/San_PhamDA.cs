/*
 * Maps product rows between the database and San_Pham objects through stored procedures run by
 * SqlHelper against Data.ConnectionString. Populate turns the current row of an open reader into
 * one entity. GetByID, GetList and GetListPaged open a reader, call Populate on the rows read and
 * dispose the reader before returning. GetDataSet and GetDataSetPaged run the same list procedures
 * but hand back raw DataSets without Populate. Add inserts a row, reads the generated product code
 * from an output parameter, then runs a second procedure with that code, so the two calls must
 * stay in that order.
 */
using BusinessObjects;
using System.Data;
using System.Data.Common;
using System.Collections.Generic; 
namespace DataAccess
{
                    /// <summary>
                    /// Table San_PhamDA
                    /// </summary>
                    public class San_PhamDA
                    {
                         public San_PhamDA()
                        {
                        }


                                  /// <summary>
                        /// This method takes data from the database and populates a San_Pham object with the data.
                        /// </summary>
                        /// <param name="myReader">myReader, a datareader containing the data</param>
                        /// <returns>San_Pham object populated with the data from the database</returns>
                        public San_Pham Populate(IDataReader myReader)
                        {
                            // Every column below is read with a direct cast, so the reader must
                            // expose each named column. A NULL value arrives as DBNull and makes
                            // its cast throw InvalidCastException.
                            San_Pham entity = new San_Pham();
                                
                                      // Unboxing needs the exact stored type: ID must come back
                                      // boxed as a 32-bit int, so a 64-bit value would fail here
                                      // even when it is small.
                                      entity.ID = (int)myReader["ID"];
                                
                                      entity.MaSp = (string)myReader["MaSp"];
                                
                                      entity.Manhom = (string)myReader["Manhom"];
                                
                                      entity.TenSp = (string)myReader["TenSp"];
                                
                                      entity.DonVT = (string)myReader["DonVT"];
                                
                                      entity.Mota = (string)myReader["Mota"];
                                
                                      // Toncuoi, Dongia, Vat and BH are read as strings, so the
                                      // procedure must return them as text, not as numbers.
                                      entity.Toncuoi = (string)myReader["Toncuoi"];
                                
                                      entity.Dongia = (string)myReader["Dongia"];
                                
                                      entity.Vat = (string)myReader["Vat"];
                                
                                      entity.BH = (string)myReader["BH"];
                                
                                      entity.Mahanghoa = (string)myReader["Mahanghoa"];
                                
                                      // Sogoi_thung is unboxed as int like ID, so its column must
                                      // also hold a 32-bit integer.
                                      entity.Sogoi_thung = (int)myReader["Sogoi_thung"];
                                
                                      entity.Mavach = (string)myReader["Mavach"];
                                
                                      // Chietkhau and SL_Toithieu must arrive boxed as double; a
                                      // boxed decimal or single would throw on this unboxing cast.
                                      entity.Chietkhau = (double)myReader["Chietkhau"];
                                
                                      entity.Barcode = (string)myReader["Barcode"];
                                
                                      entity.SL_Toithieu = (double)myReader["SL_Toithieu"];
                                
                            
                            // Any extra columns in the row are ignored; only the sixteen named
                            // above are read.
                            return entity;
                        }
                        
                        
         
                            
                            /// <summary>
                            /// This method returns a San_Pham object from the database based on the primary key(s).
                            /// </summary>
                            /// <param name="id"> id.</param>
                            
                            /// <returns>San_Pham object.</returns>
                            
                           
                        public San_Pham GetByID(int id)
                        {
                            
                            
                            // The using block disposes the reader on the found and not-found paths
                            // alike, and also when Populate throws.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_GetByID",Data.CreateParameter("ID",id)))
                            {
                                
                                // Only the first row is read, and any further rows the procedure
                                // returns are ignored. No row gives null rather than an exception.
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
                            /// This method returns a collection of San_Pham objects from the database.
                            /// </summary>
                            /// <returns>A collection of San_Pham objects</returns>
                            
                            public List<San_Pham> GetList()
                            {
                            // Rows are copied into the list while the reader is still open,
                            // because it is disposed when the block exits.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_Get"))
                                {
                                    List<San_Pham> Coll = new  List<San_Pham>();
                                    while (myReader.Read())
                                    {
                                        Coll.Add(Populate(myReader));
                                    }
                                    // With no rows the result is an empty list, never null.
                                    return Coll;
                                }
                            }

                        public DataSet GetDataSet()
                        {
                            // Uses the same procedure as GetList, but the rows stay in a DataSet
                            // untouched by Populate, so NULL values remain DBNull instead of
                            // throwing.
                            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_Get");
                        }

                        /// <summary>
                        /// This method returns a collection of San_Pham objects from the database.
                        /// </summary>
                        /// <returns>A collection of San_Pham objects</returns>

                        public List<San_Pham> GetListPaged(int recperpage, int pageindex)
                            {
                            // recperpage and pageindex go to the procedure unchanged; the
                            // procedure decides how a page is chosen and whether pageindex starts
                            // at zero or one.
                            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex))) 
                                {
                                    List<San_Pham> Coll = new  List<San_Pham>();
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
                                // Takes the same procedure and arguments as GetListPaged, but the
                                // page comes back as a DataSet with DBNull values left in place.
                                return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_GetPaged",
                                        Data.CreateParameter("recperpage", recperpage),
                                        Data.CreateParameter("pageindex", pageindex));
                            }
                        						
                         /// <summary>
                         /// This method inserts a record into the database.
                         /// </summary>
                         /// <returns>int</returns>
                         /// <param name="obj">obj, a valid San_Pham object</param>
                         /// <param name="masp">masp, receives the product code of the new record</param>
                         public int Add(San_Pham obj,ref string masp)
                         {
                             // masp is only the initial value here: the parameter is switched to
                             // output, and the procedure's value replaces it below.
                             DbParameter param_id = Data.CreateParameter("Masp", masp);
                             param_id.Direction = ParameterDirection.Output;
                             // An output string parameter needs a size; 30 limits how many
                             // characters of the returned code come back.
                             param_id.Size = 30;
                            // Only Manhom, TenSp, DonVT, Mota and Mahanghoa are sent. Other
                            // San_Pham fields, such as Dongia or Barcode, are not part of the
                            // insert.
                            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_Add", param_id,
                                      
                                       Data.CreateParameter("Manhom", obj.Manhom),
                                       Data.CreateParameter("TenSp", obj.TenSp),
                                       Data.CreateParameter("DonVT", obj.DonVT),
                                       Data.CreateParameter("Mota", obj.Mota),
                                       Data.CreateParameter("Mahanghoa", obj.Mahanghoa));
                             // The output value can only be read after ExecuteNonQuery has run. It
                             // reaches the caller through the ref argument.
                             masp = param_id.Value.ToString();
                             // Must follow the insert because it is passed the new code from masp.
                             // tondau, toncuoi, Kieu and Check are the same fixed values for every
                             // added product, and the value Check returns is not read.
                             SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "Pro_TinhTonkho2",
                                        Data.CreateParameter("Masp", masp),
                                        Data.CreateParameter("tondau", 0),
                                        Data.CreateParameter("toncuoi", 0),
                                        Data.CreateParameter("Kieu", 1),
                                        Data.CreateParameter("Check", false, ParameterDirection.Output));
                             
                        	 // The return value is 0 in every case; callers get the result through
                        	 // masp.
                        	 return 0;                        
                         }
                        
                         /// <summary>
                         /// This method Update a record into the database.
                         /// </summary>
                         /// <param name="obj">obj, a valid San_Pham object</param>
                         
                         public void Update(San_Pham obj)
                         {
                              // Sends ID and MaSp together with the same five fields Add writes;
                              // the remaining fields that Populate reads are not sent.
                              SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_Update",
                                        Data.CreateParameter("ID", obj.ID),
                                        Data.CreateParameter("MaSp", obj.MaSp),
                                        Data.CreateParameter("Manhom", obj.Manhom),
                                        Data.CreateParameter("TenSp", obj.TenSp),
                                        Data.CreateParameter("DonVT", obj.DonVT),
                                        Data.CreateParameter("Mota", obj.Mota),
                                        Data.CreateParameter("Mahanghoa", obj.Mahanghoa));
                        	}
                        
                        
                         /// <summary>
                         /// This method delete a record into the database.
                         /// </summary>
                         /// <param name="id">id</param>
                         public void Delete(int id)
                         {
                              // Passes only the numeric ID, not the product code.
                              SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_San_Pham_Delete",
                                        Data.CreateParameter("ID", id));
                                					
                         }
                        
                                                                        
                    } //End Class
                    

                
}
