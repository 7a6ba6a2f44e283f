/*
 * Builds the ITR-3 JSON return file from this form, then runs cross-schedule consistency checks on
 * grid cells and text boxes and shows all findings in one message. The click handler first passes
 * three gates: an assessment-year check, a license check and a cap on the stored revision count.
 * It then builds a suggested file name from the PAN, the assessment year and the return type,
 * removes any existing file at the chosen path, and calls GenerateJSon followed by
 * CheckJsonFileForValidation. The checks that follow only read controls and the database, so they
 * never stop or undo the file already written. WriteErrorFile puts one validation text into the
 * first column of the validation grid.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.Interaction;
using Microsoft.VisualBasic.FileIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.DocIO;
using FarPoint.Win;

// This page does update/show field names that are ITR Specific
namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		/// <summary>
		/// Writes strText into column 0 of row IntRowNum in the validation grid. Once the grid
		/// holds 50 or more rows, each call adds one row first, so a RowCount of 50 becomes 51.
		/// Below 50 the row count is left alone, so the caller must pass a row index that already
		/// exists.
		/// </summary>
		private void WriteErrorFile(int IntRowNum, string strText)
		{
			if (sprValidation_Sheet1.RowCount >= 50) {
				sprValidation_Sheet1.RowCount += 1;
			}

			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}

		/// <summary>
		/// Runs the export and the checks in order: gates, save dialog, file generation, then the
		/// checks, which collect their text in strMsg. Any exception from these steps goes to the
		/// catch block, including one raised after the file is written.
		/// </summary>
		private void PicGenerateXML_Click(object sender, EventArgs e)
		{
			const string NoErrMsg = "Kindly check Part A – General-Form 10IEA Details before filing the ITR. Please verify whether Form 10-IEA is correctly reflected on the Income Tax Portal based on the selected Old or New Tax Regime.";
			const string NotPurchased = "You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Vendor Ltd - 0000-0000000 ";
			// Holds the movable-asset total for the Schedule AL check and is later reused for
			// other running figures, so it is reset before each reuse.
			double dblTotal = 0.0d;

			try
			{
				// This is an ordinal-style string comparison of the assessment year, so "2028-29"
				// compares at or above "2027-28". For such years, OldITRMsg returning true ends
				// the handler.
				if (string.Compare(TPITRMod1.strAY, "2027-28") >= 0)
				{
					if (TPITRMod1.OldITRMsg()) { return; }
				}

				if (!Connect.CheckFreeLicense(cboReturnCode.Text)) { return; }

				TPITRMod1.strsql = "Select Revision from DatabaseVersion";

				// The stored revision is rounded and export is allowed only up to 10. Math.Round
				// rounds half to even, so 10.5 becomes 10 and passes, while 11 is blocked with the
				// purchase message.
				if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
				{
					MessageBox.Show(NotPurchased, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
					return;
				}

				// This flag is cleared before any file work starts.
				blnSaveReturn = false;

				SaveFileDialog dlgSaveFile = new SaveFileDialog();

				// The saved XMLFolder option is used as the starting folder only when the option
				// row exists and the directory is present on disk. Otherwise the dialog keeps its
				// default folder.
				if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
				{
					dlgSaveFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
				}

				dlgSaveFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
				dlgSaveFile.FilterIndex = 0;

				// When the ERI box is ticked, the name uses a fixed pattern: PAN, "_ITR-3_", the
				// first four characters of the assessment year, then Y or N from the accountant
				// combo, then "_0001". For example, "2025-26" becomes "2025".
				if (chkERI.Checked)
				{
					if (string.Compare(cboAccountant.Text, "Yes") == 0)
					{
						dlgSaveFile.FileName = txtPAN.Text + "_ITR-3_" + Strings.Left(TPITRMod1.strAY, 4) + "_Y_0001";
					}
					else
					{
						dlgSaveFile.FileName = txtPAN.Text + "_ITR-3_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
					}
				}
				else if (cboReturnType.SelectedIndex == 1)
				{
					// The non-ERI names read the first row of dtAssesseeInfo, so that table must
					// hold at least one row. Return type indexes 1, 2 and 3 add R, T or C before
					// the year.
					dlgSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-3_R_" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 2)
				{
					dlgSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-3_T_" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 3)
				{
					dlgSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-3_C_" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else
				{
					dlgSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-3_" + Strings.Left(TPITRMod1.strAY, 4);
				}

				// Cancelling the dialog ends the handler before any file is deleted or written.
				if (dlgSaveFile.ShowDialog() == DialogResult.Cancel)
				{
					return;
				}

				strFileName = dlgSaveFile.FileName;

				// An existing file at the chosen path is deleted first, so GenerateJSon always
				// starts from a missing file.
				if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
				{
					Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);
				}

				// The JSON is written before any of the checks below run, so those checks only
				// report problems and never block the export.
				GenerateJSon(strFileName);
				CheckJsonFileForValidation(1);

				string strMsg = "";

				// Check If Schedule AL is not filled and Income > 1 cr then display error message
				for (int i = 0; i <= sprSchAlMobable_Sheet1.NonEmptyRowCount - 1; i++)
				{
					// Conversion.Val turns a blank or non-numeric cell into 0, so such rows add
					// nothing to the movable-asset total.
					dblTotal += Conversion.Val(sprSchAlMobable_Sheet1.Cells[i, 1].Value);
				}

				// This uses non-short-circuit & so every term is evaluated. The message appears
				// only when every Schedule AL input is empty or zero and the balance total income
				// is above 10,000,000.
				if (Operators.CompareString(cboScheduleAL.Text, "", false) == 0 & Conversion.Val(txtScheduleAL.Text) == 0.0d & dblTotal == 0.0d & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & sprAOPDetails_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 10000000.0d)
				{
					strMsg = "* Total Income is greater than 1 cr, but Schedule AL is not filled." + Constants.vbCrLf;
				}

				// Check If Account Number in Schedule BA exist in another assessee ---
				for (int i = 0; i <= sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
				{
					// Only Schedule BA rows whose column 3 reads "Yes" are checked. The escaped
					// account number in column 2 is looked up in the Bank table for any assessee
					// number other than the current one.
					if (string.Compare(sprSchBA_Sheet1.Cells[i, 3].Text, "Yes") == 0)
					{
						// Get the AssesseeName from AssseeInfo
						TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + MySqlHelper.EscapeString(Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text)) + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
						var strEx = Connect.Getsqlvalue(TPITRMod1.strsql);

						// A non-empty result means another assessee holds the same account, and
						// that name is appended to the message.
						if (string.Compare(strEx.ToString(), "") != 0)
						{
							strMsg = strMsg + "#. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + strEx.ToString() + "' please check.";
						}
					}
				}

				// To display error instruction in BS 6sr.87,88,89
				dblTotal = 0.0d;

				for (int i = 0; i <= sprBusinessActivity_Sheet1.NonEmptyRowCount - 1; i++)
				{
					// Here dblTotal is used as a flag: it is set to 1 when any business-activity
					// row has code "00001". A set flag suppresses the balance-sheet message below.
					if (string.Compare(sprBusinessActivity_Sheet1.Cells[i, 0].Text, "00001", false) == 0)
					{
						dblTotal = 1.0d;
						break;
					}
				}

				// Condition to check If BS SRno.27, sr 84,87,88,89 all zero
				if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0.0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[84, 6].Value) == 0.0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) == 0.0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) == 0.0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) == 0.0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) == 0.0d & dblTotal == 0.0d)
				{
					// This is reached when balance-sheet column 6 rows 27, 84, 86, 87, 88 and 89
					// are all zero and no "00001" activity row exists.
					strMsg += "* Please ensure that the relevant fields of BS are filled in point no. 6 of ITR if Books of Accounts not maintained.";
				}

				// Checks If P&L SrNo.13 has value and BS 27 is zero then display error msg
				if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0.0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) != 0.0d)
				{
					// These two checks compare P&L row 14 with balance-sheet row 27. Exactly one
					// of them fires when only one of the two is non-zero; none fires when both are
					// zero or both are filled.
					strMsg = strMsg + "* You have filled Profit & Loss a/c but Balance Sheet is not filled." + Constants.vbCrLf;
				}

				if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) != 0.0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) == 0.0d)
				{
					strMsg = strMsg + "* You have filled Balance Sheet  but Profit & Loss a/c is not filled." + Constants.vbCrLf;
				}

				// P&L column 6 row 111 is checked against gross receipts in row 107: first for
				// presence, then for size.
				if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) != 0.0d & Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value) == 0.0d)
				{
					strMsg = strMsg + "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered in SrNo 61." + Constants.vbCrLf;
				}

				if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value))
				{
					strMsg = strMsg + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61." + Constants.vbCrLf;
				}

				// The 6% gross profit in row 109 must not exceed row 104. The 8% gross profit in
				// row 110 must not exceed the sum of rows 105 and 106.
				if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value))
				{
					strMsg = strMsg + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 6%." + Constants.vbCrLf;
				}

				if (Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value))
				{
					strMsg = strMsg + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 8%." + Constants.vbCrLf;
				}

				if (Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) != 0.0d & Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value) == 0.0d)
				{
					strMsg = strMsg + "* Gross Receipts to be entered in the Profit and Loss A/c if Gross Profit entered SrNo 62." + Constants.vbCrLf;
				}

				// Schedule BP column 5 rows 4, 5, 6, 7 and 28 are summed and compared with P&L row
				// 13. For example, with row 13 at 500 and a sum of 800, the message reports both
				// 500 and 800. A sum of zero never triggers it.
				if (Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) & Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) > 0.0d)
				{
					strMsg = strMsg + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value)) + Constants.vbCrLf;
				}

				// The amount deducted as house property in BP row 5 must not exceed the total
				// annual letable value in Schedule HP.
				if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
				{
					strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text) + Constants.vbCrLf;
				}

				// Condition to display error msg If Income/Receipts, that have been reduced at Sr.No.3 Salaried Individual Rs schedule BP should be fully offered in Schedule Salary
				if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalGrossSalary.Text))
				{
					// Fires when BP row 4, the salary amount, exceeds the total gross salary
					// entered in the salary schedule.
					strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + "  should be fully offered in Schedule Salary Rs. " + Conversion.Val(txtTotalGrossSalary.Text) + Constants.vbCrLf;
				}

				// Condition to display error msg If 3(b) Capital gains should be fully offered in Schedule CG
				dblTotal = 0.0d;

				// sale of Land and buildings
				for (this.i = 4; this.i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; this.i++)
				{
					dblTotal += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, this.i].Value);
				}

				for (this.i = 4; this.i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; this.i++)
				{
					dblTotal += Conversion.Val(sprLTCGLand_Sheet1.Cells[15, this.i].Value);
				}

				dblTotal += Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value);   // sale of Shares And Securit
				dblTotal = dblTotal + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value);      // sale of Mutual Fund other than Equitymatlab MF u/s 112a
				dblTotal = dblTotal + Conversion.Val(sprDPM_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 3].Value);     // STCG Portion residue 10%
				dblTotal = dblTotal + Conversion.Val(sprDPM_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 3].Value);     // LTCG Portion residue 20%
				dblTotal = dblTotal + Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value); // STCG 111A specified fund
				dblTotal = dblTotal + Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value); // Undisclosed Capital STCG

				// BP row 6 is compared only with txtCGC3, and only when it is non-zero.
				if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) != 0.0d)
				{
					strMsg = strMsg + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text) + Constants.vbCrLf;
				}

				// Condition to display error msg if Sr.No. 1A(ii) D is filled in Schedule OS of ITR
				if (Conversion.Val(txtDividend22e.Text) > 0.0d)
				{
					// Each of these three audit reminders is appended whenever its field is
					// positive, with no further condition.
					strMsg = strMsg + "* If Audited Return then Sr. No. 1A(ii) of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 36A. " + Constants.vbCrLf;
				}

				// Condition to display error msg if Sr.No. 1D is filled in Schedule OS of ITR
				if (Conversion.Val(txtTot562x.Text) > 0.0d)
				{
					strMsg = strMsg + "* If Audited Return then Sr. No. 1D of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 29B(b). " + Constants.vbCrLf;
				}

				// Condition to display error msg if Schedule BP Sr.19 of ITR is with value > 0
				if (Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) > 0.0d)
				{
					strMsg = strMsg + "* If Audited Return then Schedule BP Sr.19 of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 22. " + Constants.vbCrLf;
				}

				// Condition to display error msg if Sr.No. 3 'Other Sources' of Schedule 'BP' should be not greater thn Otherrs.70 Gross income+Other Sources sr.90  int+71b  Horse race
				if (Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text))
				{
					// BP row 7 must not exceed the sum of other gross income, race-horse receipts
					// and txtOSTotSI.
					strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text)) + Constants.vbCrLf;
				}

				// Condition to display error msg if Sr.No. 'Exempt Income' of Schedule 'BP' is not tallied 'Pension section 10(10) +Exempt PF Trust+Exempt Invest income
				if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > 0.0d)
				{
					// The exempt-income limit includes the other allowances only when BP salary
					// row 4 is positive. For example, allowances of 20,000 and an EI total of
					// 5,000 give 25,000, so a BP row 28 value of 30,000 triggers the message.
					dblTotal = Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(txtISchEITotal.Text);
				}
				else
				{
					dblTotal = Conversion.Val(txtISchEITotal.Text);
				}

				if (Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) > dblTotal)
				{
					strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + "  should be fully offered in Schedule EI Rs. " + dblTotal + Constants.vbCrLf;
				}

				// Display error message when Gross receipt or income under the head 'Profits and gains of Business or Profession' more than Rs. 1 crore; however, he has not got the books of account audited.
				if (Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) > 10000001.0d)
				{
					// A trading row 5 amount above 10,000,001 is flagged unless either the 44AB
					// combo or the sales-above-one-crore combo reads "Yes".
					if (!(string.Compare(cboSec44ABabYesNo.Text, "Yes") == 0 | string.Compare(cboTotalSalesExcOneCr.Text, "Yes") == 0))
					{
						strMsg += "* Tax Payer has claimed gross receipt or income under the head 'Profits and gains of Business or Profession' more than Rs. 1 crore; however, he has not got the books of account audited.";
					}
				}

				// check interest cal upto Current Return date If current return filed in same month display msg for previous return date
				if (Information.IsDate(strVerDate) && cboReturnType.Text.StartsWith("O") && string.Compare(txtReceiptNo.Text.Trim(), "") == 0 && Information.IsDate(mskFormDate.Text) && string.Compare(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM")) != 0)
				{
					// Only the month part of the two dates is compared, for original returns with
					// no receipt number. For example, a verification date in March and a form date
					// in April add this note, and two dates in March add nothing.
					strMsg = strMsg + "* Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text;
				}

				if (blnNewTaxRegime)
				{
					// For return codes starting "12-" on original returns, the income limit for
					// the unpaid 234F fee is 400,000 under the new regime and 250,000 otherwise.
					// The note is added only when txtInt234F is zero.
					if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 400000.0d)
					{
						if (Conversion.Val(txtInt234F.Text) == 0.0d)
						{
							strMsg += "* Return Filed after due date and Fee u/s 234F is not paid.";
						}
					}
				}
				else if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 250000.0d)
				{
					if (Conversion.Val(txtInt234F.Text) == 0.0d)
					{
						strMsg += "* Return Filed after due date and Fee u/s 234F is not paid.";
					}
				}

				// If old regime is selected for a return filed after due date then display following error msg
				if (cboReturnCode.Text.StartsWith("12") & string.Compare(cboNewTaxRegime.Text, "No") == 0)
				{
					// This test matches any code that starts with "12", with or without the dash,
					// whenever the regime combo reads "No".
					strMsg += "#.Old Tax Regime not applicable if Return filing after due date.";
				}

				if (string.Compare(strMsg, "") != 0)
				{
					// The error dialog appears only when at least one check added text.
					TPITRMod1.ShowErrorMessage(strMsg);
				}

				// This reminder is shown on every run that reaches this point, whether or not
				// errors were found.
				TPITRMod1.ShowMessage(NoErrMsg);
			}
			catch (Exception exc)
			{
				string StrProcName = "frmITR3 - PicGenerateXML_Click";
				// The procedure name is passed by reference for logging, and the error is then
				// reported. The handler ends here without rethrowing.
				ClsError.LogError(ref StrProcName);
				ClsError.ReportErrors();
			}
		}
	}
}
