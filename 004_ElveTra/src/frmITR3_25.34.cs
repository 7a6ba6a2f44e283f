/*
 * Rebuilds the IT_TablePrint rows for the current assessee, assessment year and ITR-3 form from
 * eighteen DataTables held by the form. It first deletes the existing rows for that scope through
 * Connect.RunSql, then walks the tables in a fixed order and inserts one database row per DataRow
 * over the shared connection TPITRMod1.cnTPIT, opening it when it is not already open. The blocks
 * differ only in how many numbered columns they carry beside AssesseeNo, AY, Description and
 * ITRType: two, three, six or ten. State passes through module members (strsql, cnTPIT,
 * intAssesseeNo, strAY) and the form's counter i, and the delete has to come first so that it does
 * not remove the rows just written.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Replaces the stored ITR-3 print rows with the current contents of the form's tables. It
        /// returns nothing. An exception from the delete or from any insert leaves the method at
        /// that point. Because there is no transaction, the delete and any rows already inserted
        /// stay in the database when a later insert fails. Each table's rows are copied exactly as
        /// they stand, so the tables must be filled, and carry the AssesseeNo, AY, Description,
        /// ITRType and ColN columns each block reads, before this runs.
        /// </summary>
        private void SaveITRDetailsSQL()
        {
            // The delete scope comes from the module's current assessee number and year, not from
            // the rows being inserted. Old rows are removed on the next save only when their
            // AssesseeNo and AY match those module values and their ITRType is exactly 'ITR-3'. A
            // null strAY is treated as an empty string, and each single quote in the year is
            // doubled so it stays inside the SQL literal; for example, a'b becomes a''b. The
            // assessee number is an integer rendered with ToString, so it needs no quoting.
            TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' and ITRType='ITR-3'";

            // Runs before any insert. If it throws, nothing below runs and the table keeps its
            // previous rows.
            Connect.RunSql(TPITRMod1.strsql);

            // 2d LTCG
            int loopTo = checked(this.dtLTCG_2dDed.Rows.Count - 1);
            // i is a member of the form rather than a local, so every block below resets it to
            // zero before its loop. After the method returns, i holds the row count of the last
            // table, dtPL_44AE.
            i = 0;
            // The bound is Count - 1 and the test is inclusive. A table with 3 rows gives loopTo
            // 2, so i takes the values 0, 1 and 2. An empty table gives -1, and the body never
            // runs.
            while (i <= loopTo)
            {
                // The SQL text is written into the shared module field strsql on every pass,
                // replacing the delete statement on the first pass. Any later reader of strsql
                // sees the last insert text.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                // The connection is checked on every row, not once per block. The first row opens
                // it, and a connection that has closed between rows is reopened before the next
                // command. The method leaves it open when it finishes.
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                // A new command is built for each row on the shared connection and is not disposed
                // here. Its parameters are bound by name to the placeholders in strsql.
                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // Every value is passed as the string form of the cell, whatever the DataTable
                // column type. A DBNull cell therefore reaches the database as an empty string,
                // not as SQL NULL, and the server must convert the text for any non-text target
                // column.
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtLTCG_2dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtLTCG_2dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                // ITRType is taken from the row, not fixed to 'ITR-3'. Only rows whose value is
                // 'ITR-3' fall inside the scope the opening delete clears on a later save.
                cmd.Parameters.AddWithValue("ITRType", this.dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                // Each row is written as it is reached. A failure here stops the whole method, and
                // no later row or block is attempted.
                cmd.ExecuteNonQuery();
                // The checked increment raises OverflowException instead of wrapping. With an int
                // row count, this cannot happen before the loop ends.
                i = checked(i + 1);
            }

            // 10d LTCG
            int loopTo1 = checked(this.dtLTCG_10dDed.Rows.Count - 1);
            // Second block. It uses the same two-column shape as the first block and reads
            // dtLTCG_10dDed. Its rows are inserted after all of the dtLTCG_2dDed rows.
            i = 0;
            while (i <= loopTo1)
            {
                // The statement text is identical to the first block's. Only the source table
                // changes.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                // The Col1 and Col2 cells again go through ToString, so empty cells are stored as
                // empty strings.
                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtLTCG_10dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtLTCG_10dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // 6F STCG
            int loopTo2 = checked(this.dtSTCG_6FDed.Rows.Count - 1);
            // Third two-column block, reading dtSTCG_6FDed. It runs after both LTCG deduction
            // tables.
            i = 0;
            while (i <= loopTo2)
            {
                // The column list matches the first two blocks. The table must therefore expose
                // AssesseeNo, AY, Description, Col1, Col2 and ITRType; a missing column makes the
                // row indexer throw.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtSTCG_6FDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtSTCG_6FDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // STCG Land deduction
            int loopTo3 = checked(this.dtSTCG_LandDed.Rows.Count - 1);
            // First of the three-column blocks, reading dtSTCG_LandDed.
            i = 0;
            while (i <= loopTo3)
            {
                // Col3 is added to the column list and to the values. The source table therefore
                // needs a Col3 column as well.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtSTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtSTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                // Col3 is read from the row's own Col3 cell, like Col1 and Col2.
                cmd.Parameters.AddWithValue("Col3", this.dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // LTCG Land deduction
            int loopTo4 = checked(this.dtLTCG_LandDed.Rows.Count - 1);
            // Second three-column block, reading dtLTCG_LandDed. It runs after the STCG land
            // deduction rows.
            i = 0;
            while (i <= loopTo4)
            {
                // It has the same three-column shape as the previous block.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtLTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtLTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", this.dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // LTCG Deemed
            int loopTo5 = checked(this.dtLTCG_DeemedInc.Rows.Count - 1);
            // First six-column block, reading dtLTCG_DeemedInc. Its rows carry Col1 to Col6.
            i = 0;
            while (i <= loopTo5)
            {
                // Six numbered columns are written here. Col7 to Col10 are left out of the
                // statement, so their values in the new row are whatever the database supplies for
                // omitted columns.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", this.dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", this.dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", this.dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
                // Col6 is the last cell read for this shape. The source table needs all six ColN
                // columns present.
                cmd.Parameters.AddWithValue("Col6", this.dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // STCG Deemed
            int loopTo6 = checked(this.dtSTCG_DeemedCG.Rows.Count - 1);
            // Second six-column block, reading dtSTCG_DeemedCG. It follows the LTCG deemed rows.
            i = 0;
            while (i <= loopTo6)
            {
                // The statement is the same six-column insert as the block before.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", this.dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", this.dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", this.dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", this.dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // LTCG Land
            int loopTo7 = checked(this.dtLTCG_Land.Rows.Count - 1);
            // First ten-column block, reading dtLTCG_Land. This is the widest shape used in the
            // method.
            i = 0;
            while (i <= loopTo7)
            {
                // Ten numbered columns plus the four fixed ones make fourteen parameters. Each one
                // must be added below, or the command fails when it executes.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtLTCG_Land.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtLTCG_Land.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtLTCG_Land.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtLTCG_Land.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", this.dtLTCG_Land.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", this.dtLTCG_Land.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", this.dtLTCG_Land.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", this.dtLTCG_Land.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", this.dtLTCG_Land.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", this.dtLTCG_Land.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", this.dtLTCG_Land.Rows[i]["Col9"].ToString());
                // Col10 completes the fourteen parameters named in the statement.
                cmd.Parameters.AddWithValue("Col10", this.dtLTCG_Land.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtLTCG_Land.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // STCG Land
            int loopTo8 = checked(this.dtSTCG_Land.Rows.Count - 1);
            // Second ten-column block, reading dtSTCG_Land. It has the same requirements as the
            // LTCG land block: all of Col1 to Col10 must exist on the table.
            i = 0;
            while (i <= loopTo8)
            {
                // This is the same ten-column insert text as the block above.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtSTCG_Land.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtSTCG_Land.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtSTCG_Land.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtSTCG_Land.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", this.dtSTCG_Land.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", this.dtSTCG_Land.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", this.dtSTCG_Land.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", this.dtSTCG_Land.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", this.dtSTCG_Land.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", this.dtSTCG_Land.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", this.dtSTCG_Land.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", this.dtSTCG_Land.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtSTCG_Land.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // P&L TR OOR
            int loopTo9 = checked(this.dtPL_TR_OOR.Rows.Count - 1);
            // The method returns to the two-column shape for the profit and loss tables, starting
            // with dtPL_TR_OOR.
            i = 0;
            while (i <= loopTo9)
            {
                // Only Col1 and Col2 are written for these rows. This block and the next five
                // share this statement.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtPL_TR_OOR.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtPL_TR_OOR.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // P&L TR ODE
            int loopTo10 = checked(this.dtPL_TR_ODE.Rows.Count - 1);
            // Two-column block for dtPL_TR_ODE. It runs after the OOR rows.
            i = 0;
            while (i <= loopTo10)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtPL_TR_ODE.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtPL_TR_ODE.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // P&L AOI
            int loopTo11 = checked(this.dtPL_AOI.Rows.Count - 1);
            // Two-column block for dtPL_AOI. It uses the same binding pattern, with every cell
            // sent as text.
            i = 0;
            while (i <= loopTo11)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtPL_AOI.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtPL_AOI.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtPL_AOI.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtPL_AOI.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtPL_AOI.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // P&L OthEx
            int loopTo12 = checked(this.dtPL_OthEx.Rows.Count - 1);
            // Two-column block for dtPL_OthEx.
            i = 0;
            while (i <= loopTo12)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtPL_OthEx.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtPL_OthEx.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtPL_OthEx.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtPL_OthEx.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtPL_OthEx.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // P&L BadD
            int loopTo13 = checked(this.dtPL_BadD.Rows.Count - 1);
            // Two-column block for dtPL_BadD. It runs before the business-profession tables.
            i = 0;
            while (i <= loopTo13)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtPL_BadD.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtPL_BadD.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtPL_BadD.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtPL_BadD.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtPL_BadD.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // BP Exempt
            int loopTo14 = checked(this.dtBP_Exempt.Rows.Count - 1);
            // Two-column block for dtBP_Exempt. An empty table contributes no rows and leaves i at
            // zero.
            i = 0;
            while (i <= loopTo14)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtBP_Exempt.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtBP_Exempt.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtBP_Exempt.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtBP_Exempt.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtBP_Exempt.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // BP IncCredited
            int loopTo15 = checked(this.dtBP_IncCredited.Rows.Count - 1);
            // Two-column block for dtBP_IncCredited. It is the last two-column table before the
            // final ten-column pair.
            i = 0;
            while (i <= loopTo15)
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtBP_IncCredited.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtBP_IncCredited.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtBP_IncCredited.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtBP_IncCredited.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // P&L OthBadD
            int loopTo16 = checked(this.dtPL_OthBadD.Rows.Count - 1);
            // Third ten-column block, reading dtPL_OthBadD. The method switches back to the widest
            // shape here.
            i = 0;
            while (i <= loopTo16)
            {
                // This is the same fourteen-parameter statement used for the land tables.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtPL_OthBadD.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtPL_OthBadD.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtPL_OthBadD.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtPL_OthBadD.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", this.dtPL_OthBadD.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", this.dtPL_OthBadD.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", this.dtPL_OthBadD.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", this.dtPL_OthBadD.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", this.dtPL_OthBadD.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", this.dtPL_OthBadD.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", this.dtPL_OthBadD.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", this.dtPL_OthBadD.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtPL_OthBadD.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }

            // P&L 44AE
            int loopTo17 = checked(this.dtPL_44AE.Rows.Count - 1);
            // Last block, reading dtPL_44AE with ten columns. When it ends, the method has written
            // every row of all eighteen tables and left cnTPIT open.
            i = 0;
            while (i <= loopTo17)
            {
                // The ten-column statement is repeated for this final table.
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", this.dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", this.dtPL_44AE.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", this.dtPL_44AE.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", this.dtPL_44AE.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", this.dtPL_44AE.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", this.dtPL_44AE.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", this.dtPL_44AE.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", this.dtPL_44AE.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", this.dtPL_44AE.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", this.dtPL_44AE.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", this.dtPL_44AE.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", this.dtPL_44AE.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", this.dtPL_44AE.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", this.dtPL_44AE.Rows[i]["ITRType"].ToString());
                // If this last insert fails, every earlier block's rows are already stored under
                // the scope that was deleted at the start.
                cmd.ExecuteNonQuery();
                i = checked(i + 1);
            }
        }
    }
}
