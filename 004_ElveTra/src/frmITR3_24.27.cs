/*
 * Rebuilds the ITR-3 print rows for one assessee and assessment year in the IT_TablePrint table.
 * SaveITRDetailsSQL first deletes the stored ITR-3 rows keyed on TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY. It then walks eighteen DataTables held by the form and inserts each of their
 * rows as one IT_TablePrint record. Every statement runs on the shared connection TPITRMod1.cnTPIT
 * and passes its text through the shared TPITRMod1.strsql string. Each table must exist before the
 * call, because a null table throws at its Rows.Count. Each table must also have AssesseeNo, AY,
 * Description, ITRType and every Col column its loop reads.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf.Interactive;
using Syncfusion.Pdf.Security;
using Syncfusion.DocToPDFConverter;
using Syncfusion.OfficeChart;
namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		#region METHOD 

		/// <summary>
		/// The method replaces rather than appends. Because the delete runs first, saving twice for
		/// the same assessee and year leaves one copy of each row, provided the rows' own
		/// AssesseeNo, AY and ITRType match the delete key. The method opens no transaction, so
		/// each statement takes effect as it runs. If an insert throws, the delete and all earlier
		/// inserts remain in the table, and later rows and tables are not written.
		/// </summary>
		private void SaveITRDetailsSQL()
		{
			// The filter is fixed to ITRType 'ITR-3'. Rows stored under any other ITRType for the
			// same assessee and year are left untouched.
			TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=@AssesseeNo and AY=@AY and ITRType='ITR-3'";
			// The connection is opened only when its state is not Open. The method never closes
			// it, so the connection is still open when the method returns.
			if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
			{
				TPITRMod1.cnTPIT.Open();

			}

			// The delete command is built on the shared connection and exists only for this one
			// statement.
			SqlCommand DelComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
			// The assessee number is sent in its string form, so for example 1045 becomes "1045".
			// The delete is scoped by the module-level assessee number, not by any value in the
			// DataTables.
			DelComm.Parameters.AddWithValue("AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
			// A null strAY is replaced by DBNull.Value, because a parameter whose value is null is
			// treated as not supplied when the command runs. Under the default ANSI_NULLS setting,
			// AY = NULL matches no row, so nothing is deleted in that case.
			DelComm.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY ?? DBNull.Value);
			// The count of affected rows is ignored. Deleting zero rows is the normal outcome on a
			// first save, and the inserts still go ahead.
			DelComm.ExecuteNonQuery();

			// The bound Rows.Count - 1 makes i run over every row. For example, with 3 rows the
			// bound is 2 and i takes 0, 1, 2. An empty table gives -1, so the body never runs. i
			// is not declared in this method, so each loop resets it to 0 and it keeps its final
			// value after the method returns.
			for (i = 0; i <= dtLTCG_2dDed.Rows.Count - 1; i++)
			{
				// The insert text is first stored in the shared TPITRMod1.strsql, overwriting what
				// it held. This statement writes Description plus two value columns, the narrowest
				// row shape in this method.
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				// The open-state check runs again before every row. If the connection was closed
				// between statements, it is reopened before the next insert.
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				// A new command is built for every row, so each row's parameters start empty.
				// Reusing one command would need its Parameters cleared or overwritten on every
				// pass.
				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				// Each value goes through ToString(), so every parameter is a string. A DBNull
				// cell is sent as an empty string, not SQL NULL. A numeric cell is sent as text
				// formatted for the current culture. If a column name is missing from the table,
				// the row indexer throws ArgumentException before the insert runs.
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows[i]["Col2"].ToString());
				// ITRType comes from each row's own cell, not a fixed 'ITR-3'. Only rows whose
				// cell holds 'ITR-3' will be removed by the next save's delete.
				SqlComm.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
				// Each row is a separate round trip. A table of n rows costs n inserts, so 5 rows
				// mean 5 ExecuteNonQuery calls.
				SqlComm.ExecuteNonQuery();

			}
			// dtLTCG_10dDed uses the same two-value-column insert as the previous loop. Its rows
			// are written after all of dtLTCG_2dDed's rows.
			for (i = 0; i <= dtLTCG_10dDed.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtSTCG_6FDed is the third table with the two-column shape. A failure on any of its
			// rows stops the method before the remaining tables are written.
			for (i = 0; i <= dtSTCG_6FDed.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// From this loop the shape widens to three value columns. dtSTCG_LandDed must also
			// have a Col3 column, or its indexer throws.
			for (i = 0; i <= dtSTCG_LandDed.Rows.Count - 1; i++)
			{
				// This insert names Col3 both in the column list and as a parameter. It matches
				// the Col3 value added to this command below.
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows[i]["Col3"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			for (i = 0; i <= dtLTCG_LandDed.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// From this loop each row carries six value columns, Col1 through Col6. Each of the
			// six must exist in dtLTCG_DeemedInc.
			for (i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i++)
			{
				// A six-column row sends ten parameters: AssesseeNo, AY, Description, Col1 through
				// Col6, and ITRType.
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
				SqlComm.Parameters.AddWithValue("Col4", dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
				SqlComm.Parameters.AddWithValue("Col5", dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
				SqlComm.Parameters.AddWithValue("Col6", dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtSTCG_DeemedCG uses the same six-column insert as dtLTCG_DeemedInc. It has the same
			// column requirements and writes each row in its own round trip.
			for (i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
				SqlComm.Parameters.AddWithValue("Col4", dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
				SqlComm.Parameters.AddWithValue("Col5", dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
				SqlComm.Parameters.AddWithValue("Col6", dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// This is the widest shape, with ten value columns. Each row sends fourteen
			// parameters: AssesseeNo, AY, Description, Col1 through Col10, and ITRType. A table
			// missing any of Col1 through Col10 fails at that column's indexer.
			for (i = 0; i <= dtLTCG_Land.Rows.Count - 1; i++)
			{
				// The Col parameters in this text line up with the ten Col values added to the
				// command below, from Col1 through Col10.
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtLTCG_Land.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtLTCG_Land.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtLTCG_Land.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtLTCG_Land.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtLTCG_Land.Rows[i]["Col3"].ToString());
				SqlComm.Parameters.AddWithValue("Col4", dtLTCG_Land.Rows[i]["Col4"].ToString());
				SqlComm.Parameters.AddWithValue("Col5", dtLTCG_Land.Rows[i]["Col5"].ToString());
				SqlComm.Parameters.AddWithValue("Col6", dtLTCG_Land.Rows[i]["Col6"].ToString());
				SqlComm.Parameters.AddWithValue("Col7", dtLTCG_Land.Rows[i]["Col7"].ToString());
				SqlComm.Parameters.AddWithValue("Col8", dtLTCG_Land.Rows[i]["Col8"].ToString());
				SqlComm.Parameters.AddWithValue("Col9", dtLTCG_Land.Rows[i]["Col9"].ToString());
				SqlComm.Parameters.AddWithValue("Col10", dtLTCG_Land.Rows[i]["Col10"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtLTCG_Land.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtSTCG_Land uses the same ten-column insert as dtLTCG_Land. It needs every one of
			// Col1 through Col10.
			for (i = 0; i <= dtSTCG_Land.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtSTCG_Land.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtSTCG_Land.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtSTCG_Land.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtSTCG_Land.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtSTCG_Land.Rows[i]["Col3"].ToString());
				SqlComm.Parameters.AddWithValue("Col4", dtSTCG_Land.Rows[i]["Col4"].ToString());
				SqlComm.Parameters.AddWithValue("Col5", dtSTCG_Land.Rows[i]["Col5"].ToString());
				SqlComm.Parameters.AddWithValue("Col6", dtSTCG_Land.Rows[i]["Col6"].ToString());
				SqlComm.Parameters.AddWithValue("Col7", dtSTCG_Land.Rows[i]["Col7"].ToString());
				SqlComm.Parameters.AddWithValue("Col8", dtSTCG_Land.Rows[i]["Col8"].ToString());
				SqlComm.Parameters.AddWithValue("Col9", dtSTCG_Land.Rows[i]["Col9"].ToString());
				SqlComm.Parameters.AddWithValue("Col10", dtSTCG_Land.Rows[i]["Col10"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtSTCG_Land.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// The method returns to the two-column shape for the next seven tables, from
			// dtPL_TR_OOR through dtBP_IncCredited. These read only Col1 and Col2 from each row.
			for (i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtPL_TR_ODE follows dtPL_TR_OOR in the same two-column form. An empty table here
			// adds nothing, and the method moves on to the next loop.
			for (i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtPL_AOI is written in the same two-column form. Its AssesseeNo and AY cells, not
			// the module values, decide which assessee and year each new row is stored under.
			for (i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtPL_AOI.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtPL_AOI.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtPL_AOI.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtPL_AOI.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtPL_OthEx uses the same two-column insert. Rows from all tables go into the one
			// IT_TablePrint table, and no column written here records which DataTable a row came
			// from.
			for (i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtPL_OthEx.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtPL_OthEx.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtPL_BadD uses the same two-column insert. It is separate from dtPL_OthBadD below,
			// which has the ten-column shape.
			for (i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtPL_BadD.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtPL_BadD.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtPL_BadD.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtPL_BadD.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtBP_Exempt uses the same two-column insert. Like every loop here, it reopens the
			// connection if needed before each row.
			for (i = 0; i <= dtBP_Exempt.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtBP_Exempt.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtBP_Exempt.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtBP_IncCredited is the last two-column table. After it, only the ten-column tables
			// remain.
			for (i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtBP_IncCredited.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtBP_IncCredited.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtBP_IncCredited.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtBP_IncCredited.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtBP_IncCredited.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtPL_OthBadD and dtPL_44AE, the final two tables, both use the ten-column insert.
			// Each must have Col1 through Col10.
			for (i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtPL_OthBadD.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtPL_OthBadD.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtPL_OthBadD.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtPL_OthBadD.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtPL_OthBadD.Rows[i]["Col3"].ToString());
				SqlComm.Parameters.AddWithValue("Col4", dtPL_OthBadD.Rows[i]["Col4"].ToString());
				SqlComm.Parameters.AddWithValue("Col5", dtPL_OthBadD.Rows[i]["Col5"].ToString());
				SqlComm.Parameters.AddWithValue("Col6", dtPL_OthBadD.Rows[i]["Col6"].ToString());
				SqlComm.Parameters.AddWithValue("Col7", dtPL_OthBadD.Rows[i]["Col7"].ToString());
				SqlComm.Parameters.AddWithValue("Col8", dtPL_OthBadD.Rows[i]["Col8"].ToString());
				SqlComm.Parameters.AddWithValue("Col9", dtPL_OthBadD.Rows[i]["Col9"].ToString());
				SqlComm.Parameters.AddWithValue("Col10", dtPL_OthBadD.Rows[i]["Col10"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtPL_OthBadD.Rows[i]["ITRType"].ToString());
				SqlComm.ExecuteNonQuery();

			}
			// dtPL_44AE is the last table written. After the method returns, TPITRMod1.strsql
			// holds the text of the last statement that ran: this ten-column insert if the table
			// had rows, or an earlier statement's text if not.
			for (i = 0; i <= dtPL_44AE.Rows.Count - 1; i++)
			{
				TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
				if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
				{
					TPITRMod1.cnTPIT.Open();

				}

				SqlCommand SqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
				SqlComm.Parameters.AddWithValue("AssesseeNo", dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
				SqlComm.Parameters.AddWithValue("AY", dtPL_44AE.Rows[i]["AY"].ToString());
				SqlComm.Parameters.AddWithValue("Description", dtPL_44AE.Rows[i]["Description"].ToString());
				SqlComm.Parameters.AddWithValue("Col1", dtPL_44AE.Rows[i]["Col1"].ToString());
				SqlComm.Parameters.AddWithValue("Col2", dtPL_44AE.Rows[i]["Col2"].ToString());
				SqlComm.Parameters.AddWithValue("Col3", dtPL_44AE.Rows[i]["Col3"].ToString());
				SqlComm.Parameters.AddWithValue("Col4", dtPL_44AE.Rows[i]["Col4"].ToString());
				SqlComm.Parameters.AddWithValue("Col5", dtPL_44AE.Rows[i]["Col5"].ToString());
				SqlComm.Parameters.AddWithValue("Col6", dtPL_44AE.Rows[i]["Col6"].ToString());
				SqlComm.Parameters.AddWithValue("Col7", dtPL_44AE.Rows[i]["Col7"].ToString());
				SqlComm.Parameters.AddWithValue("Col8", dtPL_44AE.Rows[i]["Col8"].ToString());
				SqlComm.Parameters.AddWithValue("Col9", dtPL_44AE.Rows[i]["Col9"].ToString());
				SqlComm.Parameters.AddWithValue("Col10", dtPL_44AE.Rows[i]["Col10"].ToString());
				SqlComm.Parameters.AddWithValue("ITRType", dtPL_44AE.Rows[i]["ITRType"].ToString());
				// This is the final statement of the method. Once it succeeds for the last row,
				// every table has been written and the connection is still open.
				SqlComm.ExecuteNonQuery();

			}
		}
	}
	#endregion
}
