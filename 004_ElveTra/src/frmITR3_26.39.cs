/*
 * Copies the ITR-3 print rows for one assessee and assessment year from the form's in-memory
 * DataTables into the MySQL table IT_TablePrint. The single method first deletes the earlier ITR-3
 * rows for the key held in TPITRMod1. It then walks eighteen DataTables in a fixed order and
 * inserts one IT_TablePrint row per DataRow. Each table maps to Description plus two, three, six
 * or ten numbered Col fields, copied as strings from DataRow columns of the same names. The method
 * shares state through TPITRMod1 (the SQL text field, the assessee number, the year and the
 * connection) and through the form's member i. Every DataTable must already be filled, with
 * AssesseeNo, AY, Description, ITRType and the Col columns it needs, before this is called.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// The delete and all the inserts run one after another on the calling thread, with no
        /// transaction and no exception handling here. If any statement throws, the work done so
        /// far stays in the database and the exception reaches the caller. For example, a DataTable
        /// that lacks a Col column makes the DataRow indexer throw ArgumentException.
        /// </summary>
        public void SaveITRDetailsMySQL()
        {
            // Clearing first means a repeated save does not double the print rows: a table with 3
            // rows saved twice still leaves 3. The delete matches only rows whose AssesseeNo, AY
            // and ITRType equal this key. The inserts below take those three values from each
            // DataRow rather than from TPITRMod1, so a row whose cells hold a different key is not
            // removed by this statement on a later save.
            TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-3'";
            // Connect.RunSql receives the finished statement text. The inserts below do not go
            // through it; they build their own commands on TPITRMod1.cnTPITMysql.
            Connect.RunSql(TPITRMod1.strsql);
            {
                // loopTo is Rows.Count - 1, the last valid row index. For an empty table it is -1,
                // the test 0 <= -1 fails at once, and nothing is inserted for this table. The
                // bound is read once before the loop, so rows added to the table during the loop
                // are not visited.
                var loopTo = (dtLTCG_2dDed.Rows.Count - 1);
                // i is not declared in this method; it is a member of the form. Each block resets
                // it to 0 and leaves it at that table's row count. After the method, i equals the
                // row count of dtPL_44AE, for example 4 for a four-row table, and any other code
                // on the form that reads i sees that value.
                for (i = 0; i <= loopTo; i += 1)
                {
                    // The statement lists only AssesseeNo, AY, Description, Col1, Col2 and
                    // ITRType, so any other IT_TablePrint column takes its table default for these
                    // rows. The text is stored in the shared TPITRMod1.strsql field on every pass.
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    // The shared connection is checked before each row and opened whenever its
                    // State is not Open, for example after some other routine has closed it. This
                    // method never closes it, so it stays open after the method returns.
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    // Each row gets a new MySqlCommand with an empty Parameters collection, so the
                    // names added below never collide with those added for an earlier row.
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    // Every cell is turned into a string with ToString before binding, which
                    // leaves any conversion to the column types to the server. A DBNull cell
                    // becomes an empty string, not NULL.
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                    // One INSERT is sent per DataRow, so a table of n rows costs n round trips to
                    // the server. The affected-row count that ExecuteNonQuery returns is not used.
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtLTCG_10dDed gets the same two-column copy as the block above. If this table
                // lacks a Description, Col1 or Col2 column, the save stops here, after
                // dtLTCG_2dDed has already been written.
                var loopTo1 = (dtLTCG_10dDed.Rows.Count - 1);
                for (i = 0; i <= loopTo1; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtSTCG_6FDed uses the same two-column layout. With 2 rows, loopTo2 is 1 and i
                // takes the values 0 and 1.
                var loopTo2 = (dtSTCG_6FDed.Rows.Count - 1);
                for (i = 0; i <= loopTo2; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // This table and dtLTCG_LandDed in the next block carry a third value, so they
                // bind Col3 as well as Col1 and Col2.
                var loopTo3 = (dtSTCG_LandDed.Rows.Count - 1);
                for (i = 0; i <= loopTo3; i += 1)
                {
                    // Seven fields are listed here. Col3 must exist in dtSTCG_LandDed, or the
                    // DataRow lookup throws before the command runs.
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtLTCG_LandDed follows the same three-column mapping as dtSTCG_LandDed above.
                var loopTo4 = (dtLTCG_LandDed.Rows.Count - 1);
                for (i = 0; i <= loopTo4; i += 1)
                {
                    // MySQL column names are not case sensitive, so col3 in this column list names
                    // the same IT_TablePrint column as Col3 in the block above.
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // The tables dtLTCG_DeemedInc and dtSTCG_DeemedCG use six value columns, Col1 to
                // Col6, bound in order after Description.
                var loopTo5 = (dtLTCG_DeemedInc.Rows.Count - 1);
                for (i = 0; i <= loopTo5; i += 1)
                {
                    // The ten fields in the column list pair one to one with the ten placeholders
                    // in values(...). Each placeholder needs a value bound below, or
                    // ExecuteNonQuery fails for this row.
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col4", dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col5", dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col6", dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtSTCG_DeemedCG repeats the six-column mapping. If this table is empty, only
                // this loop is skipped and the later tables are still written.
                var loopTo6 = (dtSTCG_DeemedCG.Rows.Count - 1);
                for (i = 0; i <= loopTo6; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col4", dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col5", dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col6", dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // From here the widest layout is used by dtLTCG_Land, dtSTCG_Land, dtPL_OthBadD
                // and dtPL_44AE. Each fills Col1 through Col10, which makes fourteen fields per
                // row with AssesseeNo, AY, Description and ITRType.
                var loopTo7 = (dtLTCG_Land.Rows.Count - 1);
                for (i = 0; i <= loopTo7; i += 1)
                {
                    // All ten Col columns must exist in dtLTCG_Land even when a row leaves some of
                    // them empty; an empty DBNull cell is still bound, as an empty string.
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtLTCG_Land.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtLTCG_Land.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtLTCG_Land.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtLTCG_Land.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtLTCG_Land.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col4", dtLTCG_Land.Rows[i]["Col4"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col5", dtLTCG_Land.Rows[i]["Col5"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col6", dtLTCG_Land.Rows[i]["Col6"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col7", dtLTCG_Land.Rows[i]["Col7"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col8", dtLTCG_Land.Rows[i]["Col8"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col9", dtLTCG_Land.Rows[i]["Col9"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col10", dtLTCG_Land.Rows[i]["Col10"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtLTCG_Land.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtSTCG_Land uses the same ten-column statement as dtLTCG_Land. With 5 rows,
                // loopTo8 is 4 and five INSERTs are sent.
                var loopTo8 = (dtSTCG_Land.Rows.Count - 1);
                for (i = 0; i <= loopTo8; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtSTCG_Land.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtSTCG_Land.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtSTCG_Land.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtSTCG_Land.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtSTCG_Land.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col4", dtSTCG_Land.Rows[i]["Col4"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col5", dtSTCG_Land.Rows[i]["Col5"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col6", dtSTCG_Land.Rows[i]["Col6"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col7", dtSTCG_Land.Rows[i]["Col7"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col8", dtSTCG_Land.Rows[i]["Col8"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col9", dtSTCG_Land.Rows[i]["Col9"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col10", dtSTCG_Land.Rows[i]["Col10"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtSTCG_Land.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // The dtPL_ tables dtPL_TR_OOR, dtPL_TR_ODE, dtPL_AOI, dtPL_OthEx and dtPL_BadD,
                // and then dtBP_Exempt and dtBP_IncCredited, go back to the two-column layout.
                var loopTo9 = (dtPL_TR_OOR.Rows.Count - 1);
                for (i = 0; i <= loopTo9; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtPL_TR_ODE is written right after dtPL_TR_OOR. Both tables write the same
                // fields, so only their DataTable tells their rows apart, and IT_TablePrint gets
                // no field that records it; the rows differ only by their own cell values.
                var loopTo10 = (dtPL_TR_ODE.Rows.Count - 1);
                for (i = 0; i <= loopTo10; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtPL_AOI writes Description, Col1 and Col2. A table whose Col columns are
                // numeric still works, because each value is first turned into its string form.
                var loopTo11 = (dtPL_AOI.Rows.Count - 1);
                for (i = 0; i <= loopTo11; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtPL_AOI.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtPL_AOI.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtPL_AOI.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtPL_AOI.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // The order of the blocks fixes the order in which rows reach IT_TablePrint. The
                // insert writes no ordering field, so dtPL_OthEx rows follow dtPL_AOI rows only in
                // the order they were sent.
                var loopTo12 = (dtPL_OthEx.Rows.Count - 1);
                for (i = 0; i <= loopTo12; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtPL_OthEx.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtPL_OthEx.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtPL_BadD writes only Col1 and Col2, unlike dtPL_OthBadD further down, which
                // fills all ten Col fields.
                var loopTo13 = (dtPL_BadD.Rows.Count - 1);
                for (i = 0; i <= loopTo13; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtPL_BadD.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtPL_BadD.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtPL_BadD.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtPL_BadD.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtBP_Exempt, and dtBP_IncCredited in the next block, use the same six-field
                // statement as the dtPL_ tables above.
                var loopTo14 = (dtBP_Exempt.Rows.Count - 1);
                for (i = 0; i <= loopTo14; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtBP_Exempt.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtBP_Exempt.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtBP_IncCredited is the last two-column table. With 1 row, loopTo15 is 0 and the
                // loop body runs once, with i at 0.
                var loopTo15 = (dtBP_IncCredited.Rows.Count - 1);
                for (i = 0; i <= loopTo15; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtBP_IncCredited.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtBP_IncCredited.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtBP_IncCredited.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtBP_IncCredited.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtPL_OthBadD switches back to the fourteen-field statement, so this table must
                // carry Col1 through Col10.
                var loopTo16 = (dtPL_OthBadD.Rows.Count - 1);
                for (i = 0; i <= loopTo16; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtPL_OthBadD.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtPL_OthBadD.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtPL_OthBadD.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtPL_OthBadD.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtPL_OthBadD.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col4", dtPL_OthBadD.Rows[i]["Col4"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col5", dtPL_OthBadD.Rows[i]["Col5"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col6", dtPL_OthBadD.Rows[i]["Col6"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col7", dtPL_OthBadD.Rows[i]["Col7"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col8", dtPL_OthBadD.Rows[i]["Col8"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col9", dtPL_OthBadD.Rows[i]["Col9"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col10", dtPL_OthBadD.Rows[i]["Col10"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtPL_OthBadD.Rows[i]["ITRType"].ToString());
                    cmdMysql.ExecuteNonQuery();
                }
            }
            {
                // dtPL_44AE is the last table written. If it is empty, TPITRMod1.strsql keeps the
                // text set by the last earlier block that had rows, or the DELETE text if every
                // table was empty.
                var loopTo17 = (dtPL_44AE.Rows.Count - 1);
                for (i = 0; i <= loopTo17; i += 1)
                {
                    TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    var cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    // As in every block, AssesseeNo, AY and ITRType come from the row's own cells,
                    // not from TPITRMod1, so they must already hold the values that the delete at
                    // the start of the method uses.
                    cmdMysql.Parameters.AddWithValue("AssesseeNo", dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
                    cmdMysql.Parameters.AddWithValue("AY", dtPL_44AE.Rows[i]["AY"].ToString());
                    cmdMysql.Parameters.AddWithValue("Description", dtPL_44AE.Rows[i]["Description"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col1", dtPL_44AE.Rows[i]["Col1"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col2", dtPL_44AE.Rows[i]["Col2"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col3", dtPL_44AE.Rows[i]["Col3"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col4", dtPL_44AE.Rows[i]["Col4"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col5", dtPL_44AE.Rows[i]["Col5"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col6", dtPL_44AE.Rows[i]["Col6"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col7", dtPL_44AE.Rows[i]["Col7"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col8", dtPL_44AE.Rows[i]["Col8"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col9", dtPL_44AE.Rows[i]["Col9"].ToString());
                    cmdMysql.Parameters.AddWithValue("Col10", dtPL_44AE.Rows[i]["Col10"].ToString());
                    cmdMysql.Parameters.AddWithValue("ITRType", dtPL_44AE.Rows[i]["ITRType"].ToString());
                    // If this insert throws, every earlier table is already saved, and only this
                    // dtPL_44AE row and the ones after it are missing from IT_TablePrint.
                    cmdMysql.ExecuteNonQuery();
                }
            }
        }
    }
}
