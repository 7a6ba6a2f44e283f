/*
 * Rebuilds the IT_TablePrint rows for one assessee and assessment year from a set of in-memory
 * DataTables held by the form. SaveITRDetailsSQL first deletes the existing rows that match
 * TPITRMod1.intAssesseeNo, TPITRMod1.strAY and ITRType 'ITR-3'. It then walks each DataTable in a
 * fixed order and inserts one table row per DataRow. Every statement goes through the shared
 * connection TPITRMod1.cnTPIT and the shared SQL text field TPITRMod1.strsql, so that module state
 * must be set before the call. The DataTables differ only in how many Col fields they carry: two,
 * three, six or ten.
 */
using BriteRex;
using FarPoint.Win.Spread;
using System.Data;
using System.Linq;
using Microsoft.VisualBasic;
using OpenQA.Selenium;
using Newtonsoft.Json;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25
    {
        /// <summary>
        /// The delete takes AssesseeNo and AY from TPITRMod1, but every insert takes AssesseeNo, AY
        /// and ITRType from the DataRow itself. Each source DataTable must therefore already carry
        /// those three columns, filled for the current return. Every DataTable field used here must
        /// be non-null, and every column named in its loop must exist. Otherwise the Rows access or
        /// the DataRow indexer throws and the method stops at that point. Nothing is returned; the
        /// only effect is on the database.
        /// </summary>
        private void SaveITRDetailsSQL()
        {
            // The delete runs before any insert, so saving again replaces matching rows instead of
            // duplicating them. If it ran after the loops, it would remove the rows just written
            // whenever their ITRType is 'ITR-3'. Only rows with that exact ITRType and the
            // module's AssesseeNo and AY are removed.
            TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=@AssesseeNo and AY=@AY and ITRType='ITR-3'";
            // The connection is shared through TPITRMod1 and may already be open from earlier
            // work. It is opened only when its state is anything other than Open, and this method
            // leaves it open afterwards.
            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
            {
                // This open is what lets the first ExecuteNonQuery run, since
                // SqlCommand.ExecuteNonQuery throws InvalidOperationException on a closed
                // connection.
                TPITRMod1.cnTPIT.Open();
            }
            // No SqlTransaction is assigned to any command in this method, so each statement
            // commits by itself unless the caller wraps the call in one. If an insert throws
            // partway, the old rows are already deleted and only the rows inserted before the
            // failure remain.
            var _with1 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
            // The assessee number is converted with ToString, so it is sent as a string parameter
            // rather than an integer.
            _with1.Parameters.AddWithValue("AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
            _with1.Parameters.AddWithValue("AY", TPITRMod1.strAY);
            // The returned count of deleted rows is ignored. Deleting zero rows, as on a first
            // save, is not treated as an error.
            _with1.ExecuteNonQuery();

            // The loop bound is Count - 1 with an inclusive test. A table of 3 rows gives loopTo 2
            // and visits i = 0, 1 and 2; an empty table gives loopTo -1 and skips the body. The
            // bound is captured once, when the loop starts. Tables are written in the order of
            // these loops, starting with dtLTCG_2dDed and ending with dtPL_44AE.
            for (int i = 0, loopTo = this.dtLTCG_2dDed.Rows.Count - 1; i <= loopTo; i++)
            {
                // The SQL text is reassigned into the shared TPITRMod1.strsql on every pass. After
                // the method returns, that field holds the last statement prepared here: the
                // delete if every table is empty, otherwise the insert of the last loop that had
                // at least one row. This two-column form writes Description, Col1 and Col2 plus
                // the key fields.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                // The state check is repeated before every insert. It costs only a state read when
                // the connection is already open, and reopens it if it has been closed.
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                // A fresh SqlCommand per row starts with an empty Parameters collection, so no
                // value from the previous row can carry over.
                var _with2 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // Each field is copied with ToString, so a DBNull column value arrives as an empty
                // string rather than a SQL NULL. Numbers are converted under the current culture:
                // a decimal 1234.5 becomes "1234.5" where the separator is a dot and "1234,5"
                // where it is a comma.
                _with2.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                // AY is also taken from the row. A row whose AssesseeNo or AY differs from
                // TPITRMod1.intAssesseeNo and strAY is inserted under its own values and is not
                // matched by this method's delete.
                _with2.Parameters.AddWithValue("AY", this.dtLTCG_2dDed.Rows[i]["AY"].ToString());
                _with2.Parameters.AddWithValue("Description", this.dtLTCG_2dDed.Rows[i]["Description"].ToString());
                _with2.Parameters.AddWithValue("Col1", this.dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                _with2.Parameters.AddWithValue("Col2", this.dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                // ITRType comes from the row, not from the 'ITR-3' constant used in the delete. A
                // row carrying another ITRType is still inserted but will not be cleared by the
                // next call's delete.
                _with2.Parameters.AddWithValue("ITRType", this.dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                // Each DataRow costs one round trip: a table of 20 rows sends 20 separate INSERT
                // statements, each committed as it runs.
                _with2.ExecuteNonQuery();
            }
            // Same two-column insert as the loop above, applied to dtLTCG_10dDed. Its rows follow
            // all rows of dtLTCG_2dDed.
            for (int i = 0, loopTo1 = this.dtLTCG_10dDed.Rows.Count - 1; i <= loopTo1; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with3 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with3.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                _with3.Parameters.AddWithValue("AY", this.dtLTCG_10dDed.Rows[i]["AY"].ToString());
                _with3.Parameters.AddWithValue("Description", this.dtLTCG_10dDed.Rows[i]["Description"].ToString());
                _with3.Parameters.AddWithValue("Col1", this.dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                _with3.Parameters.AddWithValue("Col2", this.dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                _with3.Parameters.AddWithValue("ITRType", this.dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                _with3.ExecuteNonQuery();
            }
            // Two-column insert for dtSTCG_6FDed, the last of the first group of two-column
            // tables.
            for (int i = 0, loopTo2 = this.dtSTCG_6FDed.Rows.Count - 1; i <= loopTo2; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with4 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with4.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                _with4.Parameters.AddWithValue("AY", this.dtSTCG_6FDed.Rows[i]["AY"].ToString());
                _with4.Parameters.AddWithValue("Description", this.dtSTCG_6FDed.Rows[i]["Description"].ToString());
                _with4.Parameters.AddWithValue("Col1", this.dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                _with4.Parameters.AddWithValue("Col2", this.dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                _with4.Parameters.AddWithValue("ITRType", this.dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                _with4.ExecuteNonQuery();
            }

            // From here the column count grows. This table supplies Col1 to Col3, so its DataTable
            // must contain a Col3 column or the DataRow indexer throws ArgumentException.
            for (int i = 0, loopTo3 = this.dtSTCG_LandDed.Rows.Count - 1; i <= loopTo3; i++)
            {
                // The statement lists Col3, which the two-column statements leave out. Columns not
                // listed in an insert receive whatever default IT_TablePrint defines for them.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with5 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with5.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                _with5.Parameters.AddWithValue("AY", this.dtSTCG_LandDed.Rows[i]["AY"].ToString());
                _with5.Parameters.AddWithValue("Description", this.dtSTCG_LandDed.Rows[i]["Description"].ToString());
                _with5.Parameters.AddWithValue("Col1", this.dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                _with5.Parameters.AddWithValue("Col2", this.dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                _with5.Parameters.AddWithValue("Col3", this.dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                _with5.Parameters.AddWithValue("ITRType", this.dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                _with5.ExecuteNonQuery();
            }
            // Three-column insert for dtLTCG_LandDed, written after dtSTCG_LandDed.
            for (int i = 0, loopTo4 = this.dtLTCG_LandDed.Rows.Count - 1; i <= loopTo4; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with6 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with6.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                _with6.Parameters.AddWithValue("AY", this.dtLTCG_LandDed.Rows[i]["AY"].ToString());
                _with6.Parameters.AddWithValue("Description", this.dtLTCG_LandDed.Rows[i]["Description"].ToString());
                _with6.Parameters.AddWithValue("Col1", this.dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                _with6.Parameters.AddWithValue("Col2", this.dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                _with6.Parameters.AddWithValue("Col3", this.dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                _with6.Parameters.AddWithValue("ITRType", this.dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                _with6.ExecuteNonQuery();
            }
            // Six-column form: each dtLTCG_DeemedInc row must carry Col1 through Col6, in addition
            // to AssesseeNo, AY, Description and ITRType.
            for (int i = 0, loopTo5 = this.dtLTCG_DeemedInc.Rows.Count - 1; i <= loopTo5; i++)
            {
                // Col7 to Col10 are not named here, so these rows take the table default for them.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with7 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with7.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
                _with7.Parameters.AddWithValue("AY", this.dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
                _with7.Parameters.AddWithValue("Description", this.dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
                _with7.Parameters.AddWithValue("Col1", this.dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
                _with7.Parameters.AddWithValue("Col2", this.dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
                _with7.Parameters.AddWithValue("Col3", this.dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
                _with7.Parameters.AddWithValue("Col4", this.dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
                _with7.Parameters.AddWithValue("Col5", this.dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
                _with7.Parameters.AddWithValue("Col6", this.dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
                _with7.Parameters.AddWithValue("ITRType", this.dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
                _with7.ExecuteNonQuery();
            }

            // Same six-column layout for dtSTCG_DeemedCG, written right after dtLTCG_DeemedInc.
            for (int i = 0, loopTo6 = this.dtSTCG_DeemedCG.Rows.Count - 1; i <= loopTo6; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                // Nine values are bound besides the row keys: Description and Col1 to Col6 from
                // the row, with AssesseeNo, AY and ITRType also read from the row.
                var _with8 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with8.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
                _with8.Parameters.AddWithValue("AY", this.dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
                _with8.Parameters.AddWithValue("Description", this.dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
                _with8.Parameters.AddWithValue("Col1", this.dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
                _with8.Parameters.AddWithValue("Col2", this.dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
                _with8.Parameters.AddWithValue("Col3", this.dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
                _with8.Parameters.AddWithValue("Col4", this.dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
                _with8.Parameters.AddWithValue("Col5", this.dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
                _with8.Parameters.AddWithValue("Col6", this.dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
                _with8.Parameters.AddWithValue("ITRType", this.dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
                _with8.ExecuteNonQuery();
            }

            // Ten-column form, the widest used here. Every dtLTCG_Land row needs Col1 through
            // Col10, and the command carries 14 parameters: the ten Col values plus AssesseeNo,
            // AY, Description and ITRType.
            for (int i = 0, loopTo7 = this.dtLTCG_Land.Rows.Count - 1; i <= loopTo7; i++)
            {
                // The placeholders in the VALUES list match the parameters added below one for
                // one. Adding a column needs both a new placeholder in the statement and a
                // matching AddWithValue call; otherwise SQL Server rejects the command because the
                // variable is not declared.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with9 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with9.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
                _with9.Parameters.AddWithValue("AY", this.dtLTCG_Land.Rows[i]["AY"].ToString());
                _with9.Parameters.AddWithValue("Description", this.dtLTCG_Land.Rows[i]["Description"].ToString());
                _with9.Parameters.AddWithValue("Col1", this.dtLTCG_Land.Rows[i]["Col1"].ToString());
                _with9.Parameters.AddWithValue("Col2", this.dtLTCG_Land.Rows[i]["Col2"].ToString());
                _with9.Parameters.AddWithValue("Col3", this.dtLTCG_Land.Rows[i]["Col3"].ToString());
                _with9.Parameters.AddWithValue("Col4", this.dtLTCG_Land.Rows[i]["Col4"].ToString());
                _with9.Parameters.AddWithValue("Col5", this.dtLTCG_Land.Rows[i]["Col5"].ToString());
                _with9.Parameters.AddWithValue("Col6", this.dtLTCG_Land.Rows[i]["Col6"].ToString());
                _with9.Parameters.AddWithValue("Col7", this.dtLTCG_Land.Rows[i]["Col7"].ToString());
                _with9.Parameters.AddWithValue("Col8", this.dtLTCG_Land.Rows[i]["Col8"].ToString());
                _with9.Parameters.AddWithValue("Col9", this.dtLTCG_Land.Rows[i]["Col9"].ToString());
                _with9.Parameters.AddWithValue("Col10", this.dtLTCG_Land.Rows[i]["Col10"].ToString());
                _with9.Parameters.AddWithValue("ITRType", this.dtLTCG_Land.Rows[i]["ITRType"].ToString());
                _with9.ExecuteNonQuery();
            }

            // Ten-column insert for dtSTCG_Land, following dtLTCG_Land.
            for (int i = 0, loopTo8 = this.dtSTCG_Land.Rows.Count - 1; i <= loopTo8; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with10 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with10.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
                _with10.Parameters.AddWithValue("AY", this.dtSTCG_Land.Rows[i]["AY"].ToString());
                _with10.Parameters.AddWithValue("Description", this.dtSTCG_Land.Rows[i]["Description"].ToString());
                _with10.Parameters.AddWithValue("Col1", this.dtSTCG_Land.Rows[i]["Col1"].ToString());
                _with10.Parameters.AddWithValue("Col2", this.dtSTCG_Land.Rows[i]["Col2"].ToString());
                _with10.Parameters.AddWithValue("Col3", this.dtSTCG_Land.Rows[i]["Col3"].ToString());
                _with10.Parameters.AddWithValue("Col4", this.dtSTCG_Land.Rows[i]["Col4"].ToString());
                _with10.Parameters.AddWithValue("Col5", this.dtSTCG_Land.Rows[i]["Col5"].ToString());
                _with10.Parameters.AddWithValue("Col6", this.dtSTCG_Land.Rows[i]["Col6"].ToString());
                _with10.Parameters.AddWithValue("Col7", this.dtSTCG_Land.Rows[i]["Col7"].ToString());
                _with10.Parameters.AddWithValue("Col8", this.dtSTCG_Land.Rows[i]["Col8"].ToString());
                _with10.Parameters.AddWithValue("Col9", this.dtSTCG_Land.Rows[i]["Col9"].ToString());
                _with10.Parameters.AddWithValue("Col10", this.dtSTCG_Land.Rows[i]["Col10"].ToString());
                _with10.Parameters.AddWithValue("ITRType", this.dtSTCG_Land.Rows[i]["ITRType"].ToString());
                _with10.ExecuteNonQuery();
            }


            // Back to the two-column form for the dtPL_ and dtBP_ tables that follow, up to
            // dtBP_IncCredited.
            for (int i = 0, loopTo9 = this.dtPL_TR_OOR.Rows.Count - 1; i <= loopTo9; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with11 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with11.Parameters.AddWithValue("AssesseeNo", this.dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                _with11.Parameters.AddWithValue("AY", this.dtPL_TR_OOR.Rows[i]["AY"].ToString());
                _with11.Parameters.AddWithValue("Description", this.dtPL_TR_OOR.Rows[i]["Description"].ToString());
                _with11.Parameters.AddWithValue("Col1", this.dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                _with11.Parameters.AddWithValue("Col2", this.dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                _with11.Parameters.AddWithValue("ITRType", this.dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                _with11.ExecuteNonQuery();
            }
            // Two-column insert for dtPL_TR_ODE, written after dtPL_TR_OOR.
            for (int i = 0, loopTo10 = this.dtPL_TR_ODE.Rows.Count - 1; i <= loopTo10; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with12 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with12.Parameters.AddWithValue("AssesseeNo", this.dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                _with12.Parameters.AddWithValue("AY", this.dtPL_TR_ODE.Rows[i]["AY"].ToString());
                _with12.Parameters.AddWithValue("Description", this.dtPL_TR_ODE.Rows[i]["Description"].ToString());
                _with12.Parameters.AddWithValue("Col1", this.dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                _with12.Parameters.AddWithValue("Col2", this.dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                _with12.Parameters.AddWithValue("ITRType", this.dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                _with12.ExecuteNonQuery();
            }
            // Two-column insert for dtPL_AOI.
            for (int i = 0, loopTo11 = this.dtPL_AOI.Rows.Count - 1; i <= loopTo11; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with13 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with13.Parameters.AddWithValue("AssesseeNo", this.dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                _with13.Parameters.AddWithValue("AY", this.dtPL_AOI.Rows[i]["AY"].ToString());
                _with13.Parameters.AddWithValue("Description", this.dtPL_AOI.Rows[i]["Description"].ToString());
                _with13.Parameters.AddWithValue("Col1", this.dtPL_AOI.Rows[i]["Col1"].ToString());
                _with13.Parameters.AddWithValue("Col2", this.dtPL_AOI.Rows[i]["Col2"].ToString());
                _with13.Parameters.AddWithValue("ITRType", this.dtPL_AOI.Rows[i]["ITRType"].ToString());
                _with13.ExecuteNonQuery();
            }
            // Two-column insert for dtPL_OthEx.
            for (int i = 0, loopTo12 = this.dtPL_OthEx.Rows.Count - 1; i <= loopTo12; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with14 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with14.Parameters.AddWithValue("AssesseeNo", this.dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                _with14.Parameters.AddWithValue("AY", this.dtPL_OthEx.Rows[i]["AY"].ToString());
                _with14.Parameters.AddWithValue("Description", this.dtPL_OthEx.Rows[i]["Description"].ToString());
                _with14.Parameters.AddWithValue("Col1", this.dtPL_OthEx.Rows[i]["Col1"].ToString());
                _with14.Parameters.AddWithValue("Col2", this.dtPL_OthEx.Rows[i]["Col2"].ToString());
                _with14.Parameters.AddWithValue("ITRType", this.dtPL_OthEx.Rows[i]["ITRType"].ToString());
                _with14.ExecuteNonQuery();
            }
            // Two-column insert for dtPL_BadD.
            for (int i = 0, loopTo13 = this.dtPL_BadD.Rows.Count - 1; i <= loopTo13; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with15 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with15.Parameters.AddWithValue("AssesseeNo", this.dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                _with15.Parameters.AddWithValue("AY", this.dtPL_BadD.Rows[i]["AY"].ToString());
                _with15.Parameters.AddWithValue("Description", this.dtPL_BadD.Rows[i]["Description"].ToString());
                _with15.Parameters.AddWithValue("Col1", this.dtPL_BadD.Rows[i]["Col1"].ToString());
                _with15.Parameters.AddWithValue("Col2", this.dtPL_BadD.Rows[i]["Col2"].ToString());
                _with15.Parameters.AddWithValue("ITRType", this.dtPL_BadD.Rows[i]["ITRType"].ToString());
                _with15.ExecuteNonQuery();
            }
            // Two-column insert for dtBP_Exempt.
            for (int i = 0, loopTo14 = this.dtBP_Exempt.Rows.Count - 1; i <= loopTo14; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with16 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with16.Parameters.AddWithValue("AssesseeNo", this.dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                _with16.Parameters.AddWithValue("AY", this.dtBP_Exempt.Rows[i]["AY"].ToString());
                _with16.Parameters.AddWithValue("Description", this.dtBP_Exempt.Rows[i]["Description"].ToString());
                _with16.Parameters.AddWithValue("Col1", this.dtBP_Exempt.Rows[i]["Col1"].ToString());
                _with16.Parameters.AddWithValue("Col2", this.dtBP_Exempt.Rows[i]["Col2"].ToString());
                _with16.Parameters.AddWithValue("ITRType", this.dtBP_Exempt.Rows[i]["ITRType"].ToString());
                _with16.ExecuteNonQuery();
            }
            // Two-column insert for dtBP_IncCredited, the last table written in the two-column
            // form.
            for (int i = 0, loopTo15 = this.dtBP_IncCredited.Rows.Count - 1; i <= loopTo15; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with17 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with17.Parameters.AddWithValue("AssesseeNo", this.dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                _with17.Parameters.AddWithValue("AY", this.dtBP_IncCredited.Rows[i]["AY"].ToString());
                _with17.Parameters.AddWithValue("Description", this.dtBP_IncCredited.Rows[i]["Description"].ToString());
                _with17.Parameters.AddWithValue("Col1", this.dtBP_IncCredited.Rows[i]["Col1"].ToString());
                _with17.Parameters.AddWithValue("Col2", this.dtBP_IncCredited.Rows[i]["Col2"].ToString());
                _with17.Parameters.AddWithValue("ITRType", this.dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                _with17.ExecuteNonQuery();
            }
            // dtPL_OthBadD uses the ten-column layout, while the similarly named dtPL_BadD uses
            // two. Its DataTable must therefore hold Col1 to Col10, or the indexer throws at the
            // first missing column.
            for (int i = 0, loopTo16 = this.dtPL_OthBadD.Rows.Count - 1; i <= loopTo16; i++)
            {
                // The statement text is identical to the other ten-column loops, so all four
                // ten-column tables put their values in the same Col positions.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with18 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with18.Parameters.AddWithValue("AssesseeNo", this.dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
                _with18.Parameters.AddWithValue("AY", this.dtPL_OthBadD.Rows[i]["AY"].ToString());
                _with18.Parameters.AddWithValue("Description", this.dtPL_OthBadD.Rows[i]["Description"].ToString());
                _with18.Parameters.AddWithValue("Col1", this.dtPL_OthBadD.Rows[i]["Col1"].ToString());
                _with18.Parameters.AddWithValue("Col2", this.dtPL_OthBadD.Rows[i]["Col2"].ToString());
                _with18.Parameters.AddWithValue("Col3", this.dtPL_OthBadD.Rows[i]["Col3"].ToString());
                _with18.Parameters.AddWithValue("Col4", this.dtPL_OthBadD.Rows[i]["Col4"].ToString());
                _with18.Parameters.AddWithValue("Col5", this.dtPL_OthBadD.Rows[i]["Col5"].ToString());
                _with18.Parameters.AddWithValue("Col6", this.dtPL_OthBadD.Rows[i]["Col6"].ToString());
                _with18.Parameters.AddWithValue("Col7", this.dtPL_OthBadD.Rows[i]["Col7"].ToString());
                _with18.Parameters.AddWithValue("Col8", this.dtPL_OthBadD.Rows[i]["Col8"].ToString());
                _with18.Parameters.AddWithValue("Col9", this.dtPL_OthBadD.Rows[i]["Col9"].ToString());
                _with18.Parameters.AddWithValue("Col10", this.dtPL_OthBadD.Rows[i]["Col10"].ToString());
                _with18.Parameters.AddWithValue("ITRType", this.dtPL_OthBadD.Rows[i]["ITRType"].ToString());
                _with18.ExecuteNonQuery();
            }
            // dtPL_44AE is the last table written, also in the ten-column layout. Its rows end up
            // after every row from the earlier tables.
            for (int i = 0, loopTo17 = this.dtPL_44AE.Rows.Count - 1; i <= loopTo17; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                var _with19 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                _with19.Parameters.AddWithValue("AssesseeNo", this.dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
                _with19.Parameters.AddWithValue("AY", this.dtPL_44AE.Rows[i]["AY"].ToString());
                _with19.Parameters.AddWithValue("Description", this.dtPL_44AE.Rows[i]["Description"].ToString());
                _with19.Parameters.AddWithValue("Col1", this.dtPL_44AE.Rows[i]["Col1"].ToString());
                _with19.Parameters.AddWithValue("Col2", this.dtPL_44AE.Rows[i]["Col2"].ToString());
                _with19.Parameters.AddWithValue("Col3", this.dtPL_44AE.Rows[i]["Col3"].ToString());
                _with19.Parameters.AddWithValue("Col4", this.dtPL_44AE.Rows[i]["Col4"].ToString());
                _with19.Parameters.AddWithValue("Col5", this.dtPL_44AE.Rows[i]["Col5"].ToString());
                _with19.Parameters.AddWithValue("Col6", this.dtPL_44AE.Rows[i]["Col6"].ToString());
                _with19.Parameters.AddWithValue("Col7", this.dtPL_44AE.Rows[i]["Col7"].ToString());
                _with19.Parameters.AddWithValue("Col8", this.dtPL_44AE.Rows[i]["Col8"].ToString());
                _with19.Parameters.AddWithValue("Col9", this.dtPL_44AE.Rows[i]["Col9"].ToString());
                _with19.Parameters.AddWithValue("Col10", this.dtPL_44AE.Rows[i]["Col10"].ToString());
                _with19.Parameters.AddWithValue("ITRType", this.dtPL_44AE.Rows[i]["ITRType"].ToString());
                // After this final insert the method returns with TPITRMod1.cnTPIT still open,
                // ready for whatever the caller runs next on the shared connection.
                _with19.ExecuteNonQuery();
            }
        }
    }
}
