/*
 * Rebuilds the ITR-3 print rows in the MySQL table IT_TablePrint. It first deletes the rows
 * selected by TPITRMod1.intAssesseeNo, TPITRMod1.strAY and ITRType 'ITR-3', then inserts every row
 * of eighteen in-memory DataTables held by the form, one INSERT per row. All statements share the
 * connection TPITRMod1.cnTPITMysql, which is opened on demand and left open, and the text field
 * TPITRMod1.strsql, which each step overwrites before building its command. The loop counter i is
 * a field of the form rather than a local, so calling this method changes it. Before the call, the
 * DataTables must already be filled and carry the column names each insert reads.
 */
using Microsoft.VisualBasic;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25
    {

        /// <summary>
        /// Takes no parameters and returns nothing; everything it reads comes from form fields and
        /// TPITRMod1. Each statement runs as soon as it is built. An exception from any
        /// ExecuteNonQuery therefore stops the method with the delete and all earlier inserts
        /// already applied. Saving twice in a row leaves the same stored rows, as long as each
        /// row's own AssesseeNo, AY and ITRType match the delete filter, because the delete clears
        /// the previous save first.
        /// </summary>
        public void SaveITRDetailsMySQL()
        {


            // The delete must run before any insert, or each save would add a second copy of every
            // print row. Its filter comes from the module values, while the inserts below take
            // AssesseeNo, AY and ITRType from each DataTable row. A stored row whose values differ
            // from the module's is not removed by the next save.
            TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=@AssesseeNo and AY=@AY and ITRType='ITR-3'";
            // Opens the shared connection only when its state is not Open. The same check is
            // repeated before each insert, so a connection that was closed between statements is
            // opened again before the next command uses it.
            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                TPITRMod1.cnTPITMysql.Open();
            MySql.Data.MySqlClient.MySqlCommand cmdDelete = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
            // Parameters are bound by name, so the values never become part of the SQL text. Here
            // the key values come straight from TPITRMod1, while every insert below passes the
            // ToString() text of a DataTable cell.
            cmdDelete.Parameters.AddWithValue("AssesseeNo", TPITRMod1.intAssesseeNo);
            cmdDelete.Parameters.AddWithValue("AY", TPITRMod1.strAY);
            // The count of deleted rows that ExecuteNonQuery returns is ignored. When no rows
            // match, that is not an error, and the inserts still run.
            cmdDelete.ExecuteNonQuery();


            // Each loop walks a table from row 0 up to Rows.Count - 1. For an empty table the
            // upper bound is -1, so the body never runs and nothing is inserted for it. This first
            // table uses the narrow layout with only Col1 and Col2. The same statement shape is
            // repeated for dtLTCG_10dDed, dtSTCG_6FDed, and the dtPL_ and dtBP_ tables further
            // down.
            for (i = 0; i <= dtLTCG_2dDed.Rows.Count - 1; i++)
            {
                // strsql is overwritten with the same text on every pass, and the command is built
                // from it at once. A later change to strsql therefore has no effect on a command
                // already created. Columns this statement omits, Col3 onward, are left to whatever
                // the database table defines for them.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                // A new command is created for each row, so parameters from the previous row never
                // carry over into this one.
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                // Each value is read by column name and turned into a string with ToString(). A
                // DBNull cell becomes an empty string rather than SQL NULL. A table that lacks one
                // of these column names makes the DataRow indexer throw, which stops the save
                // partway.
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                // For example, with two rows in dtLTCG_2dDed and none in dtLTCG_10dDed, this call
                // runs twice and the next loop's body not at all. Those two tables then add two
                // stored rows.
                cmd.ExecuteNonQuery();
            }

            // Same two-value layout as the loop above, reading dtLTCG_10dDed. i is reset to 0
            // here, so the value the previous loop left behind does not matter.
            for (i = 0; i <= dtLTCG_10dDed.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Same two-value layout for dtSTCG_6FDed. The loops run in a fixed sequence, so rows
            // reach IT_TablePrint grouped by source table in the order the loops appear. None of
            // these statements writes a sequence or sort column.
            for (i = 0; i <= dtSTCG_6FDed.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // This loop and the next use a three-value layout, adding Col3 to the insert. The
            // source DataTable must therefore carry a Col3 column as well as the columns the
            // two-value loops read.
            for (i = 0; i <= dtSTCG_LandDed.Rows.Count - 1; i++)
            {
                // The statement text differs from the two-value loops only by the extra Col3
                // column and its parameter. Each row binds seven parameters: AssesseeNo, AY,
                // Description, Col1 to Col3 and ITRType.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // Second three-value loop, for dtLTCG_LandDed. Like every other loop, it adds one
            // stored row per DataTable row and reads the key columns from the row itself.
            for (i = 0; i <= dtLTCG_LandDed.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }
            // The deemed tables use a six-value layout, Col1 through Col6, and dtSTCG_DeemedCG
            // below repeats it. Each row of dtLTCG_DeemedInc becomes one insert with ten
            // parameters: the three keys, Description and the six values.
            for (i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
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

            // Same six-value statement as the loop above, reading dtSTCG_DeemedCG. Col7 and higher
            // are not written for these rows.
            for (i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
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

            // The widest layout, Col1 through Col10, is used here and for dtSTCG_Land,
            // dtPL_OthBadD and dtPL_44AE. Each row binds fourteen parameters, so a table with
            // three rows adds three stored rows and 42 parameter bindings.
            for (i = 0; i <= dtLTCG_Land.Rows.Count - 1; i++)
            {
                // The parameter names in this text must stay in step with the AddWithValue calls
                // below. Adding a column means extending both the column list and the values list,
                // and adding a binding.
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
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

            // Ten-value layout again, for dtSTCG_Land, with the same shape as the dtLTCG_Land loop
            // above. The only change is the source table.
            for (i = 0; i <= dtSTCG_Land.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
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

            // Back to the two-value layout. It is used for dtPL_TR_OOR, dtPL_TR_ODE, dtPL_AOI,
            // dtPL_OthEx and dtPL_BadD, then for dtBP_Exempt and dtBP_IncCredited. These rows
            // leave Col3 and above to the table's own defaults.
            for (i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Two-value insert for dtPL_TR_ODE. Apart from the source table, it matches the
            // dtPL_TR_OOR loop just above.
            for (i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Two-value insert for dtPL_AOI. The connection check inside the loop costs one state
            // read per row and calls Open only when the state is not Open.
            for (i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_AOI.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_AOI.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_AOI.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_AOI.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Two-value insert for dtPL_OthEx, reading the same seven-column set (keys,
            // Description, Col1, Col2) that the other narrow loops read.
            for (i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_OthEx.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_OthEx.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Two-value insert for dtPL_BadD. The similarly named dtPL_OthBadD is saved separately
            // further down, with the ten-value layout.
            for (i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_BadD.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_BadD.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_BadD.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_BadD.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Two-value insert for dtBP_Exempt, first of the two dtBP_ tables. Each of its rows
            // becomes one stored row with Description, Col1 and Col2.
            for (i = 0; i <= dtBP_Exempt.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtBP_Exempt.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtBP_Exempt.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Two-value insert for dtBP_IncCredited. This is the last table saved with the narrow
            // layout.
            for (i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtBP_IncCredited.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtBP_IncCredited.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtBP_IncCredited.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtBP_IncCredited.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            // Ten-value insert for dtPL_OthBadD, so this DataTable must carry Col1 through Col10
            // as well as the key columns and Description.
            for (i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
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

            // Last loop: a ten-value insert for dtPL_44AE, with the same statement text as the
            // dtLTCG_Land, dtSTCG_Land and dtPL_OthBadD loops.
            for (i = 0; i <= dtPL_44AE.Rows.Count - 1; i++)
            {
                TPITRMod1.strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();
                MySql.Data.MySqlClient.MySqlCommand cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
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
                // After this last insert the method returns with the connection still open. i is
                // left at dtPL_44AE.Rows.Count, because the loop ends when i passes Rows.Count -
                // 1, so any code that reads i afterwards sees that count.
                cmd.ExecuteNonQuery();
            }
        }
    }
}
