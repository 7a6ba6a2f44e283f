/*
 * Runs the toolbar actions of a return form: exporting the return to a JSON file, importing one,
 * validating, and mapping function keys to those actions. Export first passes an assessment-year
 * gate, a database revision count and a license check. It then asks for a path, calls GenerateJson
 * and CheckXMLFileForValidation(1), and cross-checks figures between the grids. Each failed check
 * adds to one warning string, shown once in a critical box only if it is non-empty. Shared state
 * lives in TPITRMod1 statics (strAY, strsql, strITRFile, dtOption, intAssesseeNo) and in the form
 * fields i and dtAssesseeInfo.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR5_24 : Form
	{
		/// <summary>
		/// Export handler; any exception is passed to ClsError with this method's label for logging
		/// and reporting and is not rethrown.
		/// </summary>
		private void PicGenerateXML_Click(object sender, EventArgs e)
		{
			try
			{
				// CompareString is an ordinal text compare, which orders "YYYY-YY" years
				// correctly: "2024-25" is below "2025-26", so OldITRMsg runs only from 2025-26 on,
				// and a true result stops the export.
				if (Operators.CompareString(TPITRMod1.strAY, "2025-26", false) >= 0 && TPITRMod1.OldITRMsg())
				{
					return;
				}

				TPITRMod1.strsql = "Select * from DatabaseVersion";
				// Reads only row 0, so an empty DatabaseVersion table throws here and lands in the
				// catch block; Val takes the leading number, e.g. "7" gives 7.
				int version = (int)Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString()));  // Convert database string to integer
				// Revisions 0 through 10 pass; 11 or more stop the export before any dialog opens.
				if (version > 10)
				{
					MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Northwind Taxware Ltd - 000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
					return;
				}

                // The license check receives the selected return code text; a false result aborts
                // with no further message from this method.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
				{
					return;
				}

				blnSaveReturn = false;
				SaveFileDialog SaveXMLFile = new SaveFileDialog();
				// The stored folder is used only when the options table has an XMLFolder row and
				// that path exists on disk; otherwise the dialog's own default folder applies, and
				// if several rows match the first wins.
				if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
				{
					SaveXMLFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
				}

				SaveXMLFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
				SaveXMLFile.FilterIndex = 0;

                // Suggested name is the trimmed assessee name, "_", the PAN, a type suffix and the
                // first four characters of the year: index 1 gives "5R", 2 gives "5T", 3 gives
                // "5D", anything else plain "5", so AY "2025-26" with index 1 ends in "5R2025".
                if (cboReturnType.SelectedIndex == 1)
				{
					SaveXMLFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5R" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 2)
				{
					SaveXMLFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5T" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 3)
				{
					SaveXMLFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5D" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else
				{
					SaveXMLFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5" + Strings.Left(TPITRMod1.strAY, 4);
				}

				// Cancelling returns before strITRFile is changed or anything is generated.
				if (SaveXMLFile.ShowDialog() == DialogResult.Cancel)
				{
					return;
				}

				// The chosen path is stored in shared module state before generation starts.
				TPITRMod1.strITRFile = SaveXMLFile.FileName;

				this.GenerateJson((SaveXMLFile.FileName));

				// Mode 1 is used after export; the F4 validate action calls the same routine with
				// 0.
				CheckXMLFileForValidation(1);

				// Every check below appends to this one string, so all warnings are collected and
				// shown together at the end.
				string strMess = "";
				short j;
				// Walks the non-empty bank rows; column 3 equal to "Yes" (exact case) marks a
				// refund account, whose number is in column 2.
				for (j = 0; j <= (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); j++)
				{
					if (Operators.CompareString(sprSchBA_Sheet1.Cells[j, 3].Text, "Yes", false) == 0)
					{
						// Backslashes and single quotes are doubled before the account number is
						// placed in the SQL literal; the subquery excludes the current assessee,
						// so only another assessee holding the same account is returned.
						TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[j, 2].Text).Replace("\\", "\\\\").Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
						string VALnew = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
						// An empty result means no other assessee shares the account.
						if (Operators.CompareString(VALnew.ToString(), "", false) != 0)
						{
							strMess = strMess + "*. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + VALnew.ToString() + "'" + " please check.";
						}
					}
				}

				double BalSheet = 0d;
				// The non-short-circuit & evaluates all six cells; the warning fires only when
				// every one of these balance sheet cells in column 7 is zero.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBalanceSheet_Sheet1.Cells[33, 7].Value)) == 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprBalanceSheet_Sheet1.Cells[121, 7].Value)) == 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprBalanceSheet_Sheet1.Cells[124, 7].Value)) == 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprBalanceSheet_Sheet1.Cells[125, 7].Value)) == 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprBalanceSheet_Sheet1.Cells[126, 7].Value)) == 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprBalanceSheet_Sheet1.Cells[127, 7].Value)) == 0d)
				{
					strMess = strMess + "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9)." + Constants.vbCrLf;
				}

				// BalSheet is reused as a scratch total: here it holds only the positive values of
				// profit and loss rows 2 to 12, column 6.
				for (j = 2; j <= 12; j++)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[(int)j, 6].Value)) > 0d)
					{
						BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[(int)j, 6].Value));
					}
				}

				// Warns when that positive total is below Schedule BP rows 4 to 8 plus row 32,
				// provided rows 4 to 8 plus row 33 is above zero; e.g. total 500 against rows 4 to
				// 8 summing to 600 with rows 32 and 33 empty raises it. The text quotes profit and
				// loss row 13 and the row 33 sum.
				if (BalSheet < Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[32, 5].Value)) & (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[33, 5].Value))) > 0d)
				{
					strMess = strMess + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[13, 6].Value)).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[33, 5].Value))).ToString() + Constants.vbCrLf;
				}

				// House property amount deducted in Schedule BP (row 4) must not exceed the total
				// annual letable value.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) > Conversion.Val(txtTotalAnnualLetableValue.Text))
				{
					strMess = strMess + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + Constants.vbCrLf;
				}

				// BalSheet is reset and now collects every capital gains figure that the Schedule
				// BP row 5 amount is compared against.
				BalSheet = 0d;
				{
					var withBlock = sprSTCGLand_Sheet1;
					// Uses the form field i, not a local; sums row 4 from column 4 up to the last
					// non-empty column, so a sheet with four or fewer non-empty columns adds
					// nothing.
					for (i = 4; i <= withBlock.NonEmptyColumnCount - 1; i++)
					{
						BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[4, i].Value));
					}
				}
				{
					var withBlock = sprLTCGLand_Sheet1;
					for (i = 4; i <= withBlock.NonEmptyColumnCount - 1; i++)
					{
						BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[4, i].Value));
					}
				}
				// Fixed cells of the short-term, long-term, DPM and DOA sheets are added in the
				// following lines; cells with no numeric text add 0 through Val.
				BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[16, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[17, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[24, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[40, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[49, 4].Value));
				BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[7, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[18, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[42, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[82, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[97, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[98, 4].Value));
				BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, 4].Value));
				BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, 3].Value));
				BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 7].Value));
				BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 7].Value));

				// Warns only when row 5 is positive and exceeds the collected total; e.g. 1000
				// against 800 raises it, and 0 never does.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) > BalSheet & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) > 0d)
				{
					strMess = strMess + "* Income/Receipts, that have been reduced at Sr.No.3 Capital Gains of schedule BP Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)).ToString() + "  should be fully offered in Schedule CG, Schedule DPM and DOA  Rs. " + BalSheet.ToString() + Constants.vbCrLf;
				}

				// The limit is other gross income plus txtOSTotSI, though the message quotes only
				// other gross income.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
				{
					strMess = strMess + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + Conversion.Val(txtOtherGrossIncome.Text).ToString() + Constants.vbCrLf;
				}

				// The limit is the Schedule EI total minus net agricultural income plus gross
				// agricultural income; the message quotes the EI total alone.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[32, 5].Value)) > Conversion.Val(txtISchEITotal.Text) - Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtGrossAgri.Text))
				{
					strMess = strMess + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[32, 5].Value)).ToString() + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + Constants.vbCrLf;
				}

				// Applies only to an original return whose code starts with "12-" and whose 234F
				// fee field reads zero.
				if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0d)
				{
					strMess = strMess + " * Return Filed after due date and Fee u/s 234F is not paid." + Constants.vbCrLf;
				}

				BalSheet = 0d;

				// AOP/BOI check applies only to the "Any Other AOP/BOI" sub-status; BalSheet is
				// reused for the members' share total from column 5.
				if (Operators.CompareString(cboStatus.Text, "AOP/BOI", false) == 0 & Operators.CompareString(cboSubStatus.Text, "Any Other AOP/BOI", false) == 0)
				{
					// With no member rows the total below stays 0, so the share check also appends
					// its text.
					if (sprMemberInfo_Sheet1.NonEmptyRowCount == 0)
					{
						strMess = strMess + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
					}
					{
						var withBlock = sprMemberInfo_Sheet1;
						for (i = 0; i <= withBlock.NonEmptyRowCount - 1; i++)
						{
							BalSheet = BalSheet + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 5].Value));
						}
					}
					
					// Shares must add up to exactly 100, e.g. 60 and 40; 60 and 30 leaves 90 and
					// adds the warning.
					if (BalSheet != 100d)
					{
						strMess = strMess + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
					}
				}

				// No warnings means a silent return; no success message is shown.
				if (Operators.CompareString(strMess, "", false) == 0)
				{
					return;
				}

				Interaction.MsgBox(strMess, MsgBoxStyle.Critical);
			}
			catch (Exception excep)
			{
				// The label is passed by reference to LogError, so it must be a variable rather
				// than a literal.
				string messageString = "frmITR5 - PicGenerateXML_Click";
				ProjectData.SetProjectError(excep);
				ClsError.LogError(ref messageString);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// Import clears the form only after a file is chosen; cancelling leaves the current data
		/// untouched.
		/// </summary>
		private void PicImportXML_Click(object sender, EventArgs e)
		{
			OpenFileDialog openFileDialog1 = new OpenFileDialog();
			openFileDialog1.DefaultExt = ".json";
			openFileDialog1.Filter = "json File (*.json)|*.json";
			DialogResult result = openFileDialog1.ShowDialog();
			if (result != DialogResult.Cancel)
			{
				// Clearing first ensures imported values replace, rather than merge with, what was
				// on screen.
				this.ClearForm();
				this.ImportFromJson(openFileDialog1.FileName);
				// Marks the data as coming from a JSON file and reveals the button that saves it
				// into the computation.
				lblFillFrom.Text = "Form json File";
				lblFillFrom.ForeColor = Color.Blue;
				btnSaveToComputation.Visible = true;
			}
		}

		/// <summary>
		/// Validates the data in mode 0 without generating a file.
		/// </summary>
		private void PicValidateData_Click(object sender, EventArgs e)
		{
			CheckXMLFileForValidation(0);

		}

		/// <summary>
		/// Opens the JSON validator for return form "5" with an empty second argument.
		/// </summary>
		private void picValidateXML_Click(object sender, EventArgs e)
		{
			JsonValidationSW objJsonValidationSW = new JsonValidationSW();
			objJsonValidationSW.ITRSelection("5", "");
		}

		/// <summary>
		/// Handlers are attached and the working tables created before InitializeComponent; the
		/// form then becomes a child of the main MDI window.
		/// </summary>
		public frmITR5_24()
		{
			Load += new EventHandler(frmITR5_Load);
			FormClosing += new FormClosingEventHandler(frmITR5_FormClosing);
			KeyDown += new KeyEventHandler(frmITR516_KeyDown);
			dtAssesseeInfo = new DataTable();
			dtTaxDetails = new DataTable();
			blnBPSetOff = false;
			blnAutoCalculate = false;
			blnNonAck = false;
			dtLTCG_9dDed = new DataTable();
			dtLTCG_DeemedInc = new DataTable();
			dtLTCG_Land = new DataTable();
			dtLTCG_LandDed = new DataTable();
			dtLTCG_2a = new DataTable();
			dtLTCG_Improve = new DataTable();
			dtSTCG_DeemedCG = new DataTable();
			dtSTCG_6FDed = new DataTable();
			dtSTCG_LandDed = new DataTable();
			dtSTCG_Land = new DataTable();
			dtSTCG_2a = new DataTable();
			dtPL_TR_OOR = new DataTable();
			dtPL_TR_ODE = new DataTable();
			dtPL_AOI = new DataTable();
			dtPL_OthEx = new DataTable();
			dtPL_BadD = new DataTable();
			dtPL_OthBadD = new DataTable();
			dtPL_44AE = new DataTable();
			dtBP_Exempt = new DataTable();
			dtBP_IncCredited = new DataTable();
			intM = 0;
			InitializeComponent();
			MdiParent = ElveTra.My.MyProject.Forms.frmMain;
		}

		/// <summary>
		/// On closing, the file number is read from row 0 of dtAssesseeInfo, so that table must
		/// hold at least one row by then.
		/// </summary>
		private void frmITR5_FormClosing(object sender, FormClosingEventArgs e)
		{
			clsReturnFile objclsReturnFile = new clsReturnFile();

			objclsReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());

		}

		/// <summary>
		/// The JIT neither inlines nor optimizes this handler.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
		private void frmITR516_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F2)
			{
				this.PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F3)
			{
				this.PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F4)
			{
				this.PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F5)
			{
				this.PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F6)
			{
				// F6 runs the full export path, including its license and year checks.
				this.PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F7)
			{
				this.picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F8)
			{
				this.PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F9)
			{
				this.PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F10)
			{
				this.PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			if (e.KeyCode == Keys.F11)
			{
				this.PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}

			// Escape ends the whole application through ProjectData.EndApp, not only this form,
			// and FormClosing logic is not routed through here.
			if (e.KeyCode == Keys.Escape)
			{
				ProjectData.EndApp();
			}
		}
	}
}
