/*
 * Rebuilds one return's stored print rows in the MySQL table IT_TablePrint from DataTables the
 * form already holds in memory. SaveITRDetailsMySQL first deletes the rows that match the
 * TPITRMod1 assessee number and AY with ITRType 'ITR-3'. It then walks eighteen DataTables in a
 * fixed order and inserts each of their rows as one IT_TablePrint row. The TPITRMod1 module holds
 * the shared state: strsql keeps each statement as it is built, and cnTPITMysql is the single
 * connection every insert runs on, opened only when needed. The DataTables must be filled before
 * the call, because the method reads them but never loads, clears or changes them.
 */
using System.Data;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Does one delete and then runs eighteen insert loops in a fixed order. Each row must have
        /// the columns AssesseeNo, AY, Description and ITRType, plus the Col1 to Col10 columns that
        /// its loop's insert names. The tables fall into four widths: 2, 3, 6 or 10 value columns.
        /// The total number of inserts is the sum of the row counts. For example, if dtLTCG_2dDed
        /// has 2 rows, dtPL_AOI has 3 and every other table is empty, there are 5 inserts. The
        /// method returns nothing, and any exception from a row, the connection or the server goes
        /// to the caller.
        /// </summary>
        public void SaveITRDetailsMySQL()
        {
            // Delete existing rows for AssesseeNo and AY
            TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "' and ITRType='ITR-3'";
            // The delete runs through Connect.RunSql, and every insert runs on cnTPITMysql. There
            // is no transaction around the whole sequence, so a failure part way leaves the delete
            // done and the earlier inserts kept. For example, suppose the first table has 5 rows
            // and the third insert of the second table fails. The key then holds 5 + 2 rows. The
            // delete key comes from TPITRMod1, while each insert takes its key from the row
            // itself. A later save replaces these rows only when the DataTables carry the same
            // AssesseeNo, AY and 'ITR-3'.
            Connect.RunSql(TPITRMod1.strsql);
            // The bound is Rows.Count - 1, tested with <=. An empty table gives -1, so the body
            // never runs. A table with 3 rows gives i = 0, 1, 2 and three inserts, in the
            // DataTable's own row order. Every later loop in this method uses the same bound, so
            // each table is written in full or not at all, unless an exception stops it.
            for (i = 0; i <= dtLTCG_2dDed.Rows.Count - 1; i++)
            {
                // Only AssesseeNo, AY, Description, Col1, Col2 and ITRType are listed, so the
                // other columns of IT_TablePrint get whatever the table definition supplies. The
                // text is stored in the shared strsql on every pass. After the method returns,
                // strsql holds the last insert statement, not the delete.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                // This check runs before every row, not once before the loops. A closed connection
                // is opened at the first insert, and it is opened again if it is found closed
                // before any later row. This method never closes the connection, so it stays open
                // after the method returns.
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                // Each row gets a new command bound to the shared connection, so parameters never
                // carry over from one row to the next. The SQL text comes from strsql as it was
                // set just above.
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                // Every value is sent as the string that ToString returns. A DBNull cell becomes
                // an empty string, not SQL NULL. Numeric or date cells are sent in the current
                // culture's text form. If a row lacks a named column, the DataRow indexer throws,
                // and the inserts of that table stop there.
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                // Runs once per row, so a table of n rows makes n round trips to the server. The
                // affected-row count that ExecuteNonQuery returns is not checked.
                cmd.ExecuteNonQuery();
            }

            // Writes dtLTCG_10dDed with the same two value columns as the first loop, so the rows
            // follow straight after it in insert order.
            for (i = 0; i <= dtLTCG_10dDed.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Writes dtSTCG_6FDed with the same two-column layout. Its row shape must match the
            // first two tables, with Description, Col1 and Col2.
            for (i = 0; i <= dtSTCG_6FDed.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // dtSTCG_LandDed is the first table with three value columns. Its rows must also have
            // Col3, or the indexer throws before the command runs.
            for (i = 0; i <= dtSTCG_LandDed.Rows.Count - 1; i++)
            {
                // Lists Col3 in addition to the two-column layout. Col4 to Col10 are still left to
                // the table definition.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtLTCG_LandDed with the same three value columns as dtSTCG_LandDed. Each of
            // its rows must likewise have Col1, Col2 and Col3.
            for (i = 0; i <= dtLTCG_LandDed.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // dtLTCG_DeemedInc uses six value columns, Col1 to Col6. A row of this table missing
            // any of these names makes the indexer throw, and the rows inserted before it stay in
            // IT_TablePrint.
            for (i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i++)
            {
                // The six-column statement leaves out Col7 to Col10, which take the table's
                // defaults.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Writes dtSTCG_DeemedCG with the same six-column statement as dtLTCG_DeemedInc. Its
            // rows need Col1 to Col6 as well.
            for (i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // dtLTCG_Land is the first table written with all ten value columns. For example, 4
            // rows here give 4 inserts, each with Description, Col1 to Col10, and the row's own
            // AssesseeNo, AY and ITRType.
            for (i = 0; i <= dtLTCG_Land.Rows.Count - 1; i++)
            {
                // Names every Col column from Col1 to Col10, so no value column of these rows is
                // left to a table default.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_Land.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_Land.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_Land.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_Land.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtLTCG_Land.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtLTCG_Land.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtLTCG_Land.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtLTCG_Land.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtLTCG_Land.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtLTCG_Land.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtLTCG_Land.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtLTCG_Land.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_Land.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtSTCG_Land with the same ten-column statement, directly after dtLTCG_Land.
            // Each of its rows needs Col1 to Col10.
            for (i = 0; i <= dtSTCG_Land.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_Land.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_Land.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_Land.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_Land.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtSTCG_Land.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtSTCG_Land.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtSTCG_Land.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtSTCG_Land.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtSTCG_Land.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtSTCG_Land.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtSTCG_Land.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtSTCG_Land.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_Land.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // From here the sequence moves to the dtPL_ and dtBP_ tables. Seven loops in a row go
            // back to the two-column statement: dtPL_TR_OOR, dtPL_TR_ODE, dtPL_AOI, dtPL_OthEx,
            // dtPL_BadD, dtBP_Exempt and dtBP_IncCredited.
            for (i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtPL_TR_ODE with two value columns, right after dtPL_TR_OOR.
            for (i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtPL_AOI with two value columns. Its rows need Description, Col1 and Col2
            // like the other tables of this width.
            for (i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_AOI.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_AOI.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_AOI.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_AOI.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtPL_OthEx with the two-column statement.
            for (i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_OthEx.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_OthEx.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtPL_BadD with two value columns. dtPL_OthBadD, written further on, uses the
            // ten-column statement instead.
            for (i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_BadD.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_BadD.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_BadD.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_BadD.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtBP_Exempt, the first dtBP_ table, with the same two-column statement.
            for (i = 0; i <= dtBP_Exempt.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtBP_Exempt.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtBP_Exempt.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Writes dtBP_IncCredited, the last two-column table in the sequence.
            for (i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtBP_IncCredited.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtBP_IncCredited.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtBP_IncCredited.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtBP_IncCredited.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // dtPL_OthBadD goes back to the ten-column statement. Its rows need Col1 to Col10 as
            // well as the key and Description columns.
            for (i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
            {
                // The same ten-column statement as the dtLTCG_Land and dtSTCG_Land loops, so these
                // rows share that width in IT_TablePrint.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_OthBadD.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_OthBadD.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_OthBadD.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_OthBadD.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtPL_OthBadD.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtPL_OthBadD.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtPL_OthBadD.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtPL_OthBadD.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtPL_OthBadD.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtPL_OthBadD.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtPL_OthBadD.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtPL_OthBadD.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_OthBadD.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // dtPL_44AE is written last, with ten value columns. Its rows are therefore the last
            // ones inserted for the key.
            for (i = 0; i <= dtPL_44AE.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_44AE.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_44AE.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_44AE.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_44AE.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtPL_44AE.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtPL_44AE.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtPL_44AE.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtPL_44AE.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtPL_44AE.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtPL_44AE.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtPL_44AE.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtPL_44AE.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_44AE.Rows[i]["ITRType"].ToString());
                // After this final insert, the method returns with cnTPITMysql still open and
                // strsql holding the ten-column insert text. Any later caller that reads strsql
                // sees that text, not the delete statement.
                cmd.ExecuteNonQuery();
            }
        }
    }
}
