/*
 * Copies the rows of eighteen in-memory DataTables on the form into the SQL Server table
 * IT_TablePrint. It first deletes the rows already stored there for the current assessee, the
 * current year and the 'ITR-3' type. SaveITRDetailsSQL runs one parameterized DELETE, then walks
 * the tables in a fixed order and issues one INSERT per row. Every command goes over the
 * connection TPITRMod1.cnTPIT, and each statement's text is written into TPITRMod1.strsql. The
 * tables differ only in how many ColN values each row carries: two, three, six or ten. The loop
 * counter i is not declared in the method, so it is a member shared with the rest of the class.
 */
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using SHDocVw;
using mshtml;
using System.Drawing.Imaging;
using System.Data.SqlClient;
using ElvaTec;
using System.Data.OleDb;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.DocIO;

using FarPoint.Win;

using System.Security.Cryptography;
using System.Diagnostics.Contracts;
using Syncfusion.Pdf.Parsing;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        #region Save Data SQL
        /// <summary>
        /// Replaces the stored print rows in one pass: one delete, then one insert per source row.
        /// An empty source table adds nothing. Columns a given INSERT does not list (for example
        /// Col3 to Col10 for the two-value tables) are not set by that statement.
        /// </summary>
        private void SaveITRDetailsSQL()
        {
            // The delete is keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strAY, not by the
            // values inside the DataTables, and it only matches ITRType 'ITR-3'. The inserts below
            // take AssesseeNo, AY and ITRType from each DataRow. So a later save clears an
            // inserted row only when its row values match the module values and its type is
            // 'ITR-3'.
            TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=@AssesseeNo and AY=@AY and ITRType='ITR-3'";
            // Opens the connection only when its state is not Open, so an already-open connection
            // is reused as is. The method never closes it, so it is left open for the caller.
            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                TPITRMod1.cnTPIT.Open();
            SqlCommand cmdDelete = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
            // Parameters are named without the @ prefix, and SqlClient binds them to the
            // @-prefixed placeholders in the text. The assessee number is sent as its string form,
            // so AddWithValue types the parameter as text rather than as an integer.
            cmdDelete.Parameters.AddWithValue("AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
            // Casting to object lets ?? swap a null year for an empty string. A null Value (as
            // opposed to DBNull) would make SqlClient treat the parameter as not supplied, and the
            // command would fail.
            cmdDelete.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY ?? string.Empty);
            // The delete runs before any insert, so if it throws, nothing is written. Each command
            // executes as soon as it is reached: if a later insert throws, this delete and the
            // inserts before it have already been applied.
            cmdDelete.ExecuteNonQuery();
            // The upper bound is Rows.Count - 1 and the loop test is <=. With 3 rows the bound is
            // 2 and i takes 0, 1 and 2. With an empty table the bound is -1 and the body never
            // runs.
            var loopTo = dtLTCG_2dDed.Rows.Count - 1;

            // Because i is a class member, this loop and each one after it overwrite whatever
            // value it held before the call.
            for (i = 0; i <= loopTo; i++)
            {
                // The statement text is kept in TPITRMod1.strsql before the command is built. That
                // member is rewritten on every row and keeps the last INSERT text after the method
                // returns.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                // The open check is repeated for each row, so a connection that has dropped back
                // to Closed between commands is reopened before the next insert.
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                // A new SqlCommand is built per row, with its own parameter collection, so values
                // from one row never carry into the next.
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // Each value is read by column name through the DataRow indexer. The source table
                // must therefore have AssesseeNo, AY, Description, Col1, Col2 and ITRType, or the
                // indexer throws ArgumentException. ToString turns a DBNull cell into an empty
                // string, so missing values are stored as empty text, not as NULL.
                cmd1.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                // Runs one statement per row. A table of n rows therefore costs n round trips to
                // the server.
                cmd1.ExecuteNonQuery();
            }

            // The second table has the same two-value shape as the first. Its rows are appended
            // after the first table's rows, so the insert order follows the order of these loops.
            var loopTo1 = dtLTCG_10dDed.Rows.Count - 1;
            // i restarts at 0 here. After the previous loop it held the previous table's row
            // count.
            for (i = 0; i <= loopTo1; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // As above, every cell is sent as text. A numeric Col1 or Col2 reaches the
                // database in the format ToString gives under the current culture.
                cmd1.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Third table, again two values per row. Description, Col1 and Col2 are copied as text
            // exactly as they stand in the DataTable.
            var loopTo2 = dtSTCG_6FDed.Rows.Count - 1;
            // An empty table skips straight to the next loop, because its bound is -1.
            for (i = 0; i <= loopTo2; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // The next two tables carry three values per row, adding Col3 to the insert list.
            var loopTo3 = dtSTCG_LandDed.Rows.Count - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                // The INSERT text and the parameter list grow together. Any column added here
                // needs a matching AddWithValue below, or the command fails with an unsupplied
                // parameter.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();

                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                // Col3 is read from the row's own Col3 cell. The source table must have that
                // column or the indexer throws.
                cmd1.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Second three-value table. Its rows follow the previous table's rows in the insert
            // order.
            var loopTo4 = dtLTCG_LandDed.Rows.Count - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                // This statement lists the same seven target columns as the three-value insert
                // above.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();

                // As in every loop, the command is bound to the shared connection opened just
                // above.
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                // The Col3 parameter here is filled from the row's Col2 cell, so whatever Col2
                // holds is written into both Col2 and Col3 of the stored row.
                cmd1.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                // Executes one insert per row of this table.
                cmd1.ExecuteNonQuery();
            }

            // The next two tables carry six values per row, Col1 to Col6.
            var loopTo5 = dtLTCG_DeemedInc.Rows.Count - 1;

            // If this table has 4 rows, the bound is 3 and the loop runs four inserts with i = 0,
            // 1, 2 and 3.
            for (i = 0; i <= loopTo5; i++)
            {
                // The six-value form lists Col1 to Col6. Col7 to Col10 are not set by this
                // statement.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();

                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
                // Each of the six ColN cells must exist in the source table, or the indexer throws
                // before the insert runs.
                cmd1.Parameters.AddWithValue("Col1", dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("Col3", dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
                cmd1.Parameters.AddWithValue("Col4", dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
                cmd1.Parameters.AddWithValue("Col5", dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
                cmd1.Parameters.AddWithValue("Col6", dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
                // If this insert throws, the rows already written for this and earlier tables stay
                // applied.
                cmd1.ExecuteNonQuery();
            }

            // Second six-value table. Its rows land after the previous table's rows.
            var loopTo6 = dtSTCG_DeemedCG.Rows.Count - 1;

            for (i = 0; i <= loopTo6; i++)
            {
                // Same column list as the previous six-value insert, so both tables produce rows
                // of identical width.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
                // Values are copied cell for cell: Col1 to Col1 and so on up to Col6.
                cmd1.Parameters.AddWithValue("Col1", dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("Col3", dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
                cmd1.Parameters.AddWithValue("Col4", dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
                cmd1.Parameters.AddWithValue("Col5", dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
                cmd1.Parameters.AddWithValue("Col6", dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // The next two tables are the widest, with ten values per row, Col1 to Col10.
            var loopTo7 = dtLTCG_Land.Rows.Count - 1;
            for (i = 0; i <= loopTo7; i++)
            {
                // The ten-value insert fills every ColN column from Col1 to Col10 in a single
                // statement.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // The source table must define all fourteen named columns read below, or the first
                // missing one throws.
                cmd1.Parameters.AddWithValue("AssesseeNo", dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtLTCG_Land.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtLTCG_Land.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtLTCG_Land.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtLTCG_Land.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("Col3", dtLTCG_Land.Rows[i]["Col3"].ToString());
                cmd1.Parameters.AddWithValue("Col4", dtLTCG_Land.Rows[i]["Col4"].ToString());
                cmd1.Parameters.AddWithValue("Col5", dtLTCG_Land.Rows[i]["Col5"].ToString());
                cmd1.Parameters.AddWithValue("Col6", dtLTCG_Land.Rows[i]["Col6"].ToString());
                cmd1.Parameters.AddWithValue("Col7", dtLTCG_Land.Rows[i]["Col7"].ToString());
                cmd1.Parameters.AddWithValue("Col8", dtLTCG_Land.Rows[i]["Col8"].ToString());
                cmd1.Parameters.AddWithValue("Col9", dtLTCG_Land.Rows[i]["Col9"].ToString());
                // Col10 is the last value. ITRType follows it, as in every other loop.
                cmd1.Parameters.AddWithValue("Col10", dtLTCG_Land.Rows[i]["Col10"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtLTCG_Land.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Second ten-value table. It mirrors the previous loop and reads the same fourteen
            // column names.
            var loopTo8 = dtSTCG_Land.Rows.Count - 1;
            for (i = 0; i <= loopTo8; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                // A new command per row, as before, so parameters never accumulate across rows.
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtSTCG_Land.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtSTCG_Land.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtSTCG_Land.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtSTCG_Land.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("Col3", dtSTCG_Land.Rows[i]["Col3"].ToString());
                cmd1.Parameters.AddWithValue("Col4", dtSTCG_Land.Rows[i]["Col4"].ToString());
                cmd1.Parameters.AddWithValue("Col5", dtSTCG_Land.Rows[i]["Col5"].ToString());
                cmd1.Parameters.AddWithValue("Col6", dtSTCG_Land.Rows[i]["Col6"].ToString());
                cmd1.Parameters.AddWithValue("Col7", dtSTCG_Land.Rows[i]["Col7"].ToString());
                cmd1.Parameters.AddWithValue("Col8", dtSTCG_Land.Rows[i]["Col8"].ToString());
                cmd1.Parameters.AddWithValue("Col9", dtSTCG_Land.Rows[i]["Col9"].ToString());
                cmd1.Parameters.AddWithValue("Col10", dtSTCG_Land.Rows[i]["Col10"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtSTCG_Land.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // From here the tables return to the two-value shape used at the start.
            var loopTo9 = dtPL_TR_OOR.Rows.Count - 1;
            for (i = 0; i <= loopTo9; i++)
            {
                // Same two-value statement as the first three loops. Col3 and beyond are not set
                // by it.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Another two-value table. Its rows are appended after the previous table's rows.
            var loopTo10 = dtPL_TR_ODE.Rows.Count - 1;
            for (i = 0; i <= loopTo10; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                // The command is built only after the open check, so it always runs on an open
                // connection unless opening throws.
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Two-value table. An empty table leaves i at 0 when this loop ends, because the test
            // 0 <= -1 fails at once.
            var loopTo11 = dtPL_AOI.Rows.Count - 1;
            for (i = 0; i <= loopTo11; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // AssesseeNo and AY come from the row, not from the TPITRMod1 values used by the
                // delete.
                cmd1.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtPL_AOI.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtPL_AOI.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtPL_AOI.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtPL_AOI.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Two-value table, handled like the others of that width.
            var loopTo12 = dtPL_OthEx.Rows.Count - 1;
            for (i = 0; i <= loopTo12; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtPL_OthEx.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtPL_OthEx.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Two-value table. Its Description, Col1 and Col2 text is stored unchanged.
            var loopTo13 = dtPL_BadD.Rows.Count - 1;
            for (i = 0; i <= loopTo13; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtPL_BadD.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtPL_BadD.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtPL_BadD.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtPL_BadD.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Two-value table. Its rows come after those of the table above.
            var loopTo14 = dtBP_Exempt.Rows.Count - 1;
            for (i = 0; i <= loopTo14; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtBP_Exempt.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtBP_Exempt.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Last of the two-value tables in this run.
            var loopTo15 = dtBP_IncCredited.Rows.Count - 1;
            for (i = 0; i <= loopTo15; i++)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // ITRType is copied from each row as well. Only rows whose value is 'ITR-3' are
                // covered by the delete that opens the method.
                cmd1.Parameters.AddWithValue("AssesseeNo", dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtBP_IncCredited.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtBP_IncCredited.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtBP_IncCredited.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtBP_IncCredited.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // The final two tables switch back to the ten-value shape.
            var loopTo16 = dtPL_OthBadD.Rows.Count - 1;
            for (i = 0; i <= loopTo16; i++)
            {
                // Same fourteen-column statement as the earlier ten-value inserts.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtPL_OthBadD.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtPL_OthBadD.Rows[i]["Description"].ToString());
                // As in every loop, a DBNull cell becomes an empty string through ToString.
                cmd1.Parameters.AddWithValue("Col1", dtPL_OthBadD.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtPL_OthBadD.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("Col3", dtPL_OthBadD.Rows[i]["Col3"].ToString());
                cmd1.Parameters.AddWithValue("Col4", dtPL_OthBadD.Rows[i]["Col4"].ToString());
                cmd1.Parameters.AddWithValue("Col5", dtPL_OthBadD.Rows[i]["Col5"].ToString());
                cmd1.Parameters.AddWithValue("Col6", dtPL_OthBadD.Rows[i]["Col6"].ToString());
                cmd1.Parameters.AddWithValue("Col7", dtPL_OthBadD.Rows[i]["Col7"].ToString());
                cmd1.Parameters.AddWithValue("Col8", dtPL_OthBadD.Rows[i]["Col8"].ToString());
                cmd1.Parameters.AddWithValue("Col9", dtPL_OthBadD.Rows[i]["Col9"].ToString());
                cmd1.Parameters.AddWithValue("Col10", dtPL_OthBadD.Rows[i]["Col10"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtPL_OthBadD.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            // Last table in the sequence. Its rows are the final ones written.
            var loopTo17 = dtPL_44AE.Rows.Count - 1;
            // When this loop ends, the member i equals this table's row count, for example 5 after
            // a 5-row table, and keeps that value after the method returns.
            for (i = 0; i <= loopTo17; i++)
            {
                // Ten-value insert, the same statement as the two tables before it.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
                SqlCommand cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtPL_44AE.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtPL_44AE.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtPL_44AE.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtPL_44AE.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("Col3", dtPL_44AE.Rows[i]["Col3"].ToString());
                cmd1.Parameters.AddWithValue("Col4", dtPL_44AE.Rows[i]["Col4"].ToString());
                cmd1.Parameters.AddWithValue("Col5", dtPL_44AE.Rows[i]["Col5"].ToString());
                cmd1.Parameters.AddWithValue("Col6", dtPL_44AE.Rows[i]["Col6"].ToString());
                cmd1.Parameters.AddWithValue("Col7", dtPL_44AE.Rows[i]["Col7"].ToString());
                cmd1.Parameters.AddWithValue("Col8", dtPL_44AE.Rows[i]["Col8"].ToString());
                cmd1.Parameters.AddWithValue("Col9", dtPL_44AE.Rows[i]["Col9"].ToString());
                cmd1.Parameters.AddWithValue("Col10", dtPL_44AE.Rows[i]["Col10"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtPL_44AE.Rows[i]["ITRType"].ToString());
                // The method ends after this loop without closing the connection or touching the
                // shared state any further.
                cmd1.ExecuteNonQuery();
            }
        }
        #endregion
    }


}
