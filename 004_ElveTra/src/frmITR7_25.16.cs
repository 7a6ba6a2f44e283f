/*
 * Handles the recalculation, data loading and JSON export steps of this return-entry form. Edits
 * to the Schedule K Part B grid rebuild each row's derived columns and the column totals. They
 * also push per-code sums into Schedule R and copy Schedule R results into the balance sheet. The
 * house-property loan-interest grid is filled from the HPIntBorrowCap table for the current
 * assessee and year, and its change handler is then run. JSON generation checks the year, the
 * free-use count and the license, builds a file name, writes the file, then validates it and warns
 * about shared refund bank accounts.
 */
using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using ElveTra;
using System.Linq;
using static ElveTra.TPITRMod1;
using static Microsoft.VisualBasic.Conversion;

namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Set to false at the start of every JSON generation, before the save dialog opens.
		/// </summary>
		private bool blnSaveReturn;
        /// <summary>
        /// Rebuilds every non-empty row and all totals from scratch on each change, so the result
        /// does not depend on which cell was edited.
        /// </summary>
        private void sprSchKPartB_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{

			//'Opening Blc+Recd during the Year+Interest on Specific Mode-Applied during the year
			txtTotOpeningBlc.Text = Conversions.ToString(0);
			txtTotReceivedCorpus.Text = Conversions.ToString(0);
			txtTotAppliedPY.Text = Conversions.ToString(0);
			txtTotAmtDepositedBack.Text = Conversions.ToString(0);
			txtTotAmtDepositedBack2.Text = Conversions.ToString(0);
			txtTotClosingBlc.Text = Conversions.ToString(0);
			txtTotInvestment_11_5.Text = Conversions.ToString(0);
			txtAmtTaxed.Text = Conversions.ToString(0);
			txtTotInvestment_11_5_Other.Text = Conversions.ToString(0);
			double param2a = 0;
			double param1a = 0;
			double param0a = 0;
			// The bound is NonEmptyRowCount - 1, so an empty grid runs no iterations; the checked
			// short cast throws OverflowException past 32767 rows.
			for (short intRow = 0; intRow <= checked((short)(sprSchKPartB_Sheet1.NonEmptyRowCount - 1)); intRow = checked((short)unchecked(intRow + 1)))
			{
				// Column 7 = columns 1 + 2 + 5 - 3, floored at zero; e.g. 1000 + 500 + 200 - 300 =
				// 1400.
				if (Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 1].Value) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 2].Value) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 5].Value) - Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 3].Value) < 0)
				{
                    sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value = 0;
                }
                else
				{
                    sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value = Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 1].Value) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 2].Value) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 5].Value) - Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 3].Value);
                }

				//'Calculate Closing Blc
				if (Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value) - Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 8].Value) - Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 9].Value) < 0)
				{
					sprSchKPartB_Sheet1.Cells[(int)intRow, 10].Value = 0;
				}
				else
				{
					sprSchKPartB_Sheet1.Cells[(int)intRow, 10].Value = Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value) - Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 8].Value) - Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 9].Value);
				}

				//'Total sum of values of row
				txtTotOpeningBlc.Text = Conversions.ToString(Val(txtTotOpeningBlc.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 1].Value));
				txtTotReceivedCorpus.Text = Conversions.ToString(Val(txtTotReceivedCorpus.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 2].Value));
				txtTotAppliedPY.Text = Conversions.ToString(Val(txtTotAppliedPY.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 3].Value));
				txtTotAmtDepositedBack.Text = Conversions.ToString(Val(txtTotAmtDepositedBack.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 4].Value));
				txtTotAmtDepositedBack2.Text = Conversions.ToString(Val(txtTotAmtDepositedBack2.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 5].Value));
				txtTotClosingBlc.Text = Conversions.ToString(Val(txtTotClosingBlc.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value));
				txtTotInvestment_11_5.Text = Conversions.ToString(Val(txtTotInvestment_11_5.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 8].Value));
				txtAmtTaxed.Text = Conversions.ToString(Val(txtAmtTaxed.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 9].Value));
				txtTotInvestment_11_5_Other.Text = Conversions.ToString(Val(txtTotInvestment_11_5_Other.Text) + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 10].Value));

				// The comparison is binary and case-sensitive, so only the exact codes "80G2B",
				// "OTIA" and "OTHER" are summed. Other codes still count in the totals above but
				// reach no Schedule R cell.
				if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[(int)intRow, 0].Value, "80G2B", false))
				{
					param2a = param2a + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value);
				}
				else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[(int)intRow, 0].Value, "OTIA", false))
				{
					param0a = param0a + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value);
				}
				else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[(int)intRow, 0].Value, "OTHER", false))
				{
					param1a = param1a + Val(sprSchKPartB_Sheet1.Cells[(int)intRow, 7].Value);
				}

				
			}
			// Copies the total of column 4, not of a computed column.
			txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(Val(txtTotAmtDepositedBack.Text));
			// Order matters: the 80G2B sum goes to column 1, the OTIA sum to column 2 and the
			// OTHER sum to column 3.
			SprScheduleR_Sheet1.Cells[0, 1].Value = param2a;
			SprScheduleR_Sheet1.Cells[0, 2].Value = param0a;
			SprScheduleR_Sheet1.Cells[0, 3].Value = param1a;

			// Copies Schedule R row 5 columns 1 to 3 as they stand at this moment. The copy is a
			// snapshot and does not track later changes to those cells.
			sprBalanceSheet_Sheet1.Cells[2, 6].Value = SprScheduleR_Sheet1.Cells[5, 1].Value;
			sprBalanceSheet_Sheet1.Cells[3, 6].Value = SprScheduleR_Sheet1.Cells[5, 2].Value;
			sprBalanceSheet_Sheet1.Cells[4, 6].Value = SprScheduleR_Sheet1.Cells[5, 3].Value;

		}

		private void txtRefund_TextChanged(System.Object sender, System.EventArgs e)
		{
			//for rounding off refund

			txtRefund.Text = Conversions.ToString(Math.Round(RoundNumberToNearest10(Val(txtRefund.Text))));
		}
		private void FillHPInterestonBorrowedcapital()
		{
			// Selects all loan-interest rows for the current assessee number and assessment year,
			// both taken from TPITRMod1.
			TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count > 0)
			{
				for (short intTemProCnt = 0; intTemProCnt <= checked((short)(dt.Rows.Count - 1)); intTemProCnt = checked((short)unchecked(intTemProCnt + 1)))
				{
					// Rows are written from index 0 in query order. The grid is grown by one row
					// whenever the index reaches its current RowCount.
					if (intTemProCnt >= sprHPInterest_Sheet1.RowCount)
					{
						sprHPInterest_Sheet1.RowCount = checked(sprHPInterest_Sheet1.RowCount + 1);
					}
					sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 0].Text = dt.Rows[(int)intTemProCnt]["HPNo"].ToString();
					sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 1].Text = dt.Rows[(int)intTemProCnt]["InterestFrom"].ToString(); //InterestFrom
					sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 2].Text = dt.Rows[(int)intTemProCnt]["BankName"].ToString();
					sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 3].Text = dt.Rows[(int)intTemProCnt]["LoanACNo"].ToString();
					// The sanction date is written only when the text parses as a date; otherwise
					// the cell keeps its existing text.
					if (Information.IsDate(dt.Rows[(int)intTemProCnt]["LoanSanctionDate"].ToString()))
					{
						sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 4].Text = dt.Rows[(int)intTemProCnt]["LoanSanctionDate"].ToString();
					}
					// The amounts go through Val, so non-numeric database text is stored as 0.
					sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 5].Text = Conversions.ToString(Val(dt.Rows[(int)intTemProCnt]["LoanTotAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 6].Text = Conversions.ToString(Val(dt.Rows[(int)intTemProCnt]["LoanOutStandingAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[(int)intTemProCnt, 7].Text = Conversions.ToString(Val(dt.Rows[(int)intTemProCnt]["IntAmt"].ToString()));
				}
			}
			// Recomputes the dependent figures through the grid's change handler even when the
			// query returned no rows.
			sprHPInterest_Change(null, null);
		}
		/// <summary>
		/// Recomputes one property column, then re-totals every property column into the summary
		/// boxes.
		/// </summary>
		private void HPCalculation(short intCol)
		{
			double dblIncomeAfterAssessment = Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
			double dblInt30Pct = Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
			double dblTaxes = Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
			// Row 12 = row 10 + row 11, and row 13 = row 9 - row 12 floored at zero. For example,
			// 100000 - (5000 + 10000) gives 85000.
			double dblTotInt = dblInt30Pct + dblTaxes;
			sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblTotInt;
			sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblIncomeAfterAssessment - dblTotInt;
			//BALANCE CANNOT BE NEGATIVE
			if (Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
			{
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
			}
			// Row 16 = row 14 + row 15, and row 18 = row 13 - row 16 + row 17. For example, 85000
			// - (25500 + 20000) + 0 gives 39500. Row 18 is not floored, so it can be negative.
			sprHouseProperty_Sheet1.Cells[16, intCol].Value = Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) + Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value);
			sprHouseProperty_Sheet1.Cells[18, intCol].Value = Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) - Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value) + Val(sprHouseProperty_Sheet1.Cells[17, intCol].Value);


			// The boxes are blanked rather than zeroed; Val of empty text is 0, so the sums below
			// still start from zero.
			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			txtTotalHPIncome.Text = "";
			txtTotalHousePropIncome.Text = "";
			txtHPArrears.Text = "";

			// Starts at column 1, so column 0 is never added. The upper bound comes from
			// NonEmptyColumnCount.
			for (int intHpColCnt = 1; intHpColCnt <= checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1); intHpColCnt = checked(intHpColCnt + 1))
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells[9, intHpColCnt].Value)); //Total Letable
				txtRentUnrealised.Text = Conversions.ToString(Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells[10, intHpColCnt].Value)); //Rent unrealised
				txtTaxesPaidToLA.Text = Conversions.ToString(Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells[11, intHpColCnt].Value)); //Taxes to LA
				txtTotalBPlusC.Text = Conversions.ToString(Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells[12, intHpColCnt].Value)); //B+C
				txtTotalBalance.Text = Conversions.ToString(Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells[13, intHpColCnt].Value)); //Balance
				txtTotal30Perct.Text = Conversions.ToString(Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells[14, intHpColCnt].Value)); //30%
				txtTotalInterestPayable.Text = Conversions.ToString(Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells[15, intHpColCnt].Value)); //Int Payable
				txtTotalHPIncome.Text = Conversions.ToString(Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells[16, intHpColCnt].Value));
				txtHPArrears.Text = Conversions.ToString(Val(txtHPArrears.Text) + Val(sprHouseProperty_Sheet1.Cells[17, intHpColCnt].Value)); //Arrrears
				// Each column's net value is rounded before being added, so this total is a sum of
				// whole numbers.
				txtTotalHousePropIncome.Text = Conversions.ToString(Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells[18, intHpColCnt].Value))); //Net
			}

		}
		private void PicFillFrmComputation_Click(System.Object sender, System.EventArgs e)
		{
			this.Cursor = Cursors.WaitCursor;
			// Clearing first keeps values from a previous fill from mixing with the freshly loaded
			// data.
			ClearForm();
			FillFromDataBase();
			this.Cursor = Cursors.Default;
			lblFillFrom.Text = "Filled From Computation";
			lblFillFrom.ForeColor = Color.Blue;
		}

		private void PicValidateData_Click(System.Object sender, System.EventArgs e)
		{
			// Validation runs with argument 0 here; JSON generation calls the same routine with 1
			// after writing the file.
			CheckJsonForValidation(0);
			//Personal Info ------------------------------
			if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount == 0)
			{
				MessageBox.Show("PERSONAL INFORMATION :Enter details of the Project / Institution run By you.", "GalreRen IT", MessageBoxButtons.OK);
			}
		}

		private void PicGenerateJson_Click(System.Object sender, System.EventArgs e)
		{
			try
			{
				// Binary string comparison on the "yyyy-yy" year text, so any year from 2026-27 on
				// shows OldITRMsg and stops.
				if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
				{
					OldITRMsg();
					return;
				}

				strsql = "Select * from DatabaseVersion";
				// Reads Revision from the first DatabaseVersion row. Generation is refused once
				// its rounded value exceeds 10.
				if (Math.Round(Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10)
				{
					MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Vendor Ltd - 000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
					return;
				}
				if (!Connect.CheckFreeLicense(cboReturnCode.Text))
				{
					return;
				}
				blnSaveReturn = false;
				SaveFileDialog SaveFileDialog1 = new SaveFileDialog();
				// The dialog starts in the XMLFolder option folder only when that option exists
				// and the folder is present on disk.
				if (TPITRMod1.dtOption.Rows.Count > 0)
				{
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                        {
                            SaveFileDialog1.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                        }
                    }
				}
				SaveFileDialog1.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
				SaveFileDialog1.FilterIndex = 0;
				// The file name is the trimmed assessee name, "_", the PAN, then "7R", "7T", "7P"
				// or "7" for return-type index 1, 2, 3 or any other, then the first four
				// characters of the year. For example, "2024-25" contributes "2024".
				if (cboReturnType.SelectedIndex == 1)
				{
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7R" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 2)
				{
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7T" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 3)
				{
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7P" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else
				{
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7" + Strings.Left(TPITRMod1.strAY, 4);
				}
				if (SaveFileDialog1.ShowDialog() == DialogResult.Cancel)
				{
					return;
				}
				// strITRFile is set before GenerateJSon runs, so it already holds the chosen path
				// during generation.
				strITRFile = SaveFileDialog1.FileName;
				GenerateJSon(SaveFileDialog1.FileName);

				CheckJsonForValidation(1);

				string assessName = "";
				// After the file is written, each refund bank row marked "Yes" in column 3 is
				// checked for its account number under a different assessee. Single quotes in the
				// number are doubled for the SQL text.
				for (short introw = 0; introw <= checked((short)(sprSchBA_Sheet1.NonEmptyRowCount - 1)); introw = checked((short)unchecked(introw + 1)))
				{

					if (Operators.CompareString(sprSchBA_Sheet1.Cells[(int)introw, 3].Text, "Yes", false) == 0)
					{
						TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[(int)introw, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
						assessName = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
						// An empty result means no other assessee uses that account, and no
						// message is shown.
						if (Operators.CompareString(assessName, "", false) != 0)
						{
							assessName = assessName + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + assessName.ToString() + "' please check.";
							_ = Interaction.MsgBox(assessName, MsgBoxStyle.Information, null);
						}
					}
				}
			}
			catch (System.Exception ex)
			{
				// Any failure in the steps above is logged under the module name "frmITR7 -
				// PicGeneratJson" and reported. The handler then returns without rethrowing.
				ProjectData.SetProjectError(ex);
				Exception SaveDetError = ex;

				string strMod;
				strMod = "frmITR7 - PicGeneratJson";
				ClsError.LogError(ref strMod);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		private void FillArrPartBT1AppItem()
		{
			// Each entry is "code:label", with the code before the colon and the display text
			// after it. There are twenty entries.
			string[] arrPartBT1App = new string[] {"13A:Section 13A",
			"13B:Section 13B",
			"21:Section(10(21))",
			"22B:Section 10(22B)",
			"23A:Section 10(23A)",
			"23B:Section 10(23B)",
			"23EC:Section 10(23EC)",
			"23ED:Section 10(23ED)",
			"23EE:Section 10(23EE)",
			"29A:Section 10(29A)",
			"23CIIIAB:Section 10(23C)(iiiab)",
			"23CIIIAC:Section 10(23C)(iiiac)",
			"23CIIIAD:Section 10(23C)(iiiad)",
			"23CIIIAE:Section 10(23C)(iiiae)",
			"23D:Section 10(23D)",
			"23DA:Section 10(23DA)",
			"23FB:Section 10(23FB)",
			"24:Section(10(24))",
			"26:Section(10(46))",
			"47:Section(10(47))"};
			ArrPartBT1AppItem.AddRange((System.Collections.ICollection)arrPartBT1App);

		}
	}
}
