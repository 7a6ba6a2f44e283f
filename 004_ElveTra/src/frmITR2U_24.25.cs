/*
 * Reloads a saved updated return and the 80GGC, 80DD and 80U deduction schedules for the current
 * assessee and assessment year into the form's text boxes and spread sheets, and recomputes
 * derived totals when certain controls change. FillITRU and FillDeduction80GGC_80DD_80U each build
 * a query from TPITRMod1.intAssesseeNo and TPITRMod1.strAY, store it in the shared
 * TPITRMod1.strsql, fetch the rows with Connect.GetTable and copy them cell by cell, adding sheet
 * rows as needed. Some handlers write into controls that have handlers of their own here, such as
 * txtEduCess, txtHousePropIncome and the cell that sprCurrYearSetoff_Change reads, so one edit can
 * feed further totals.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{

		private void FillITRU()
		{
			int n, K, i, m;
			DataTable g_RsData;
			// indBSR and index are separate row cursors for the two tax payment sheets, so each
			// sheet fills from row 0 without gaps.
			short indBSR = 0, index = 0;
            // Single quotes in AY are doubled so the value stays inside the SQL string literal;
            // AssesseeNo is concatenated as a number.
            TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			g_RsData = Connect.GetTable(TPITRMod1.strsql);
			// Only the first row is read, and when no saved row exists the form is left untouched.
			if (g_RsData.Rows.Count > 0)
			{
				lblFillFrom.Text = "Open Saved Data";
				cboITRUITRType.Text = g_RsData.Rows[0]["Revretu"].ToString();
				mskITRUpan.Text = g_RsData.Rows[0]["Pan"].ToString();
				txtITRUAssesseeName.Text = g_RsData.Rows[0]["AssName"].ToString();
				txtITRUAdhaarNo.Text = g_RsData.Rows[0]["AdhaarNo"].ToString();
				txtITRUAdhaarId.Text = g_RsData.Rows[0]["AadharId"].ToString();
				cboITRUField139.Text = g_RsData.Rows[0]["Wfield"].ToString();
				cboITRUAssyr.Text = g_RsData.Rows[0]["PreFiledRet"].ToString();
				txtITRUAck.Text = g_RsData.Rows[0]["Ackno"].ToString();
				mskITRUDate.Text = g_RsData.Rows[0]["OriginalDate"].ToString();
				cboITRUfill139.Text = g_RsData.Rows[0]["secthprov"].ToString();
				cboITRUpdatingInc.Text = g_RsData.Rows[0]["Itr"].ToString();
				cboITRUTaxcredit.Text = g_RsData.Rows[0]["Taxcre"].ToString();
				cboITRUTaxReturn.Text = g_RsData.Rows[0]["Updretu"].ToString();
				// Conversion.Val reads the leading number and gives 0 for empty or non-numeric
				// text, so an empty column shows "0" and "1200abc" shows "1200".
				txtITRUSal.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Incsal"].ToString()));
				txtITRUHP.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Inchp"].ToString()));
				txtITRUBP.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["IncBp"].ToString()));
				txtITRUCG.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Inccg"].ToString()));
				txtITRUOS.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Incothe"].ToString()));
				txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["TotaddInc"].ToString()));
				txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Totinc"].ToString()));
				// This value comes from the form's current txtBalanceTotalIncome, not from the
				// saved row, so it depends on what that box held before this call.
				txtITRUTotIncPartBTI.Text = txtBalanceTotalIncome.Text;
				txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Amtpay"].ToString()));
				txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Amtref"].ToString()));
				txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Amtvalidret"].ToString()));
				txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Refuclaime"].ToString()));
				txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Totrefissue"].ToString()));
				txtITRU234F.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Retofinc"].ToString()));
				txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Regasstax"].ToString()));
				txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Refuissue"].ToString()));
				txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Refunotissue"].ToString()));
				txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Addinc"].ToString()));
				txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Netmt"].ToString()));
				txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Taxpaid"].ToString()));
				txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(g_RsData.Rows[0]["Relief89"].ToString()));

				// Setting RowCount to 0 first discards earlier reason codes, leaving five empty
				// rows.
				sprITRUReasons_Sheet1.RowCount = 0;
				sprITRUReasons_Sheet1.RowCount = 5;
				// Each flag stored as the exact text "True" (case-sensitive comparison) puts its
				// reason code in the next free row, so codes are packed in check order; with only
				// IncnotRep and Reducarfwd set, row 0 gets 2 and row 1 gets 4.
				n = 0;
				if (Operators.CompareString(g_RsData.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 1;
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 2;
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 3;
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 4;
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 5;
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 6;
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 7;
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
				{
					// OtherRate is written as the text "OTH" rather than a number, and it is
					// checked before chkLossNotReported, so it comes before code 8 when both are
					// set.
					sprITRUReasons_Sheet1.Cells[n, 0].Value = "OTH";
					n += 1;
				}
				if (Operators.CompareString(g_RsData.Rows[0]["chkLossNotReported"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 8;
					n += 1;
				}

				if (Operators.CompareString(g_RsData.Rows[0]["Chk148"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[n, 0].Value = 9;
					n += 1;
				}
				// The section 148 date and DIN are copied whether or not Chk148 is set.
				mskDate148.Text = g_RsData.Rows[0]["MskDate148"].ToString();
				txtDINNo.Text = g_RsData.Rows[0]["txtDIN148"].ToString();
				// The saved interest is added to what txtInt234B already holds, and only when it
				// is positive; 500 on the form plus 300 saved shows 800.
				if (Conversion.Val(g_RsData.Rows[0]["IntUS234B"].ToString()) > 0d)
				{
					txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(g_RsData.Rows[0]["IntUS234B"].ToString()));
				}

                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
				g_RsData = new DataTable();
				g_RsData = Connect.GetTable(TPITRMod1.strsql);
				// m is the last row index, so an empty table gives -1 and the loop body never
				// runs.
				m = g_RsData.Rows.Count - 1;
				n = 0;
				while (n <= m)
				{

					// When n reaches the last sheet row, one row is added, so a blank row always
					// follows the filled ones; with RowCount 3, n = 2 grows the sheet to 4.
					if (n >= sprITRUReturn_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView s = sprITRUReturn_Sheet1; s.RowCount = s.RowCount + 1;
					}
					sprITRUReturn_Sheet1.Cells[n, 0].Text = Conversions.ToString(g_RsData.Rows[n]["DepYear"]);
					sprITRUReturn_Sheet1.Cells[n, 1].Text = Conversions.ToString(g_RsData.Rows[n]["RevRet"]);
					sprITRUReturn_Sheet1.Cells[n, 2].Text = Conversions.ToString(g_RsData.Rows[n]["UpdRet"]);
					n += 1;
				}
                TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
				g_RsData = new DataTable();
				g_RsData = Connect.GetTable(TPITRMod1.strsql);
				m = g_RsData.Rows.Count - 1;
				n = 0;
				while (n <= m)
				{
					// Only rows whose PaymentType equals "140B(1)" go to the first payment sheet;
					// every other type goes to the second, each with its own row cursor.
					if (Operators.ConditionalCompareObjectEqual(g_RsData.Rows[n]["PaymentType"], "140B(1)", false))
					{
						if (indBSR >= sprITRUTxPayment_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView s = sprITRUTxPayment_Sheet1; s.RowCount = s.RowCount + 1;
						}
						sprITRUTxPayment_Sheet1.Cells[indBSR, 0].Text = Conversions.ToString(g_RsData.Rows[n]["Bsrcode"]);
						sprITRUTxPayment_Sheet1.Cells[indBSR, 1].Text = Conversions.ToString(g_RsData.Rows[n]["Paymdate"]);
						sprITRUTxPayment_Sheet1.Cells[indBSR, 2].Text = Conversions.ToString(g_RsData.Rows[n]["Challanno"]);
						sprITRUTxPayment_Sheet1.Cells[indBSR, 3].Text = Conversions.ToString(g_RsData.Rows[n]["Amt"]);
						// The checked cast to short throws OverflowException past 32767 rows.
						indBSR = Convert.ToInt16(checked((short)(indBSR + 1)));
					}
					else
					{
						if (index >= sprITRUTxPayment2_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView s = sprITRUTxPayment2_Sheet1; s.RowCount = s.RowCount + 1;
						}
						sprITRUTxPayment2_Sheet1.Cells[index, 0].Text = Conversions.ToString(g_RsData.Rows[n]["Bsrcode"]);
						sprITRUTxPayment2_Sheet1.Cells[index, 1].Text = Conversions.ToString(g_RsData.Rows[n]["Paymdate"]);
						sprITRUTxPayment2_Sheet1.Cells[index, 2].Text = Conversions.ToString(g_RsData.Rows[n]["Challanno"]);
						sprITRUTxPayment2_Sheet1.Cells[index, 3].Text = Conversions.ToString(g_RsData.Rows[n]["Amt"]);
						index = Convert.ToInt16(checked((short)(index + 1)));
					}
					n += 1;
				}

				// Both change handlers are called directly with null sender and arguments after
				// both sheets are filled, so whatever they compute covers every loaded row.
				sprITRUTxPayment_Change(null, null);
				sprITRUTxPayment2_Change(null, null);

                // ITRUDep is queried again and its three columns rewritten into the same rows,
                // this time through the DataRow value's own ToString.
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
				g_RsData = new DataTable();
				g_RsData = Connect.GetTable(TPITRMod1.strsql);
				K = g_RsData.Rows.Count - 1;
				n = 0;
				while (n <= K)
				{
					if (n >= sprITRUReturn_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView s = sprITRUReturn_Sheet1; s.RowCount = s.RowCount + 1;
					}
					sprITRUReturn_Sheet1.Cells[n, 0].Text = g_RsData.Rows[n]["DepYear"].ToString();
					sprITRUReturn_Sheet1.Cells[n, 1].Text = g_RsData.Rows[n]["RevRet"].ToString();
					sprITRUReturn_Sheet1.Cells[n, 2].Text = g_RsData.Rows[n]["UpdRet"].ToString();
					n += 1;
				}
			}
		}
		/// <summary>
		/// Loads the 80GGC contributions, 80DD details and 80U details into their sheets, one table
		/// and one sheet at a time. Existing cells are overwritten, not cleared, so only the first
		/// Rows.Count rows of each sheet are set, and each sheet grows by one row when the cursor
		/// reaches its last row. Only the 80GGC sheet's change handler is called afterward.
		/// </summary>
		public void FillDeduction80GGC_80DD_80U()
		{
			DataTable g_RsData = new DataTable();
			int n, K, m, i;
			string strFilingDate;
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			g_RsData = new DataTable();
			g_RsData = Connect.GetTable(TPITRMod1.strsql);
			K = g_RsData.Rows.Count - 1;
			n = 0;
			while (n <= K)
			{
				if (n >= spr80GGC_Sheet1.RowCount - 1)
				{
					spr80GGC_Sheet1.RowCount += 1;
				}
				spr80GGC_Sheet1.Cells[n, 0].Text = g_RsData.Rows[n]["ContributionDate"].ToString();
				spr80GGC_Sheet1.Cells[n, 1].Text = g_RsData.Rows[n]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[n, 2].Text = g_RsData.Rows[n]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[n, 3].Text = g_RsData.Rows[n]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[n, 4].Text = g_RsData.Rows[n]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[n, 5].Text = g_RsData.Rows[n]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[n, 6].Text = g_RsData.Rows[n]["IFSCCode"].ToString();
				n += 1;
			}
			// Called with null arguments so the 80GGC sheet's change handler runs over the rows
			// just loaded.
			spr80GGC_Change(null, null);

            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			g_RsData = new DataTable();
			g_RsData = Connect.GetTable(TPITRMod1.strsql);
			K = g_RsData.Rows.Count - 1;
			n = 0;
			while (n <= K)
			{
				if (n >= spr80DD_Sheet1.RowCount - 1)
				{
					spr80DD_Sheet1.RowCount += 1;
				}
				spr80DD_Sheet1.Cells[n, 0].Text = g_RsData.Rows[n]["DisableNature"].ToString();
				spr80DD_Sheet1.Cells[n, 1].Text = g_RsData.Rows[n]["DeductionAmount"].ToString();
				spr80DD_Sheet1.Cells[n, 2].Text = g_RsData.Rows[n]["DependType"].ToString();
				spr80DD_Sheet1.Cells[n, 3].Text = g_RsData.Rows[n]["DependPAN"].ToString();
				spr80DD_Sheet1.Cells[n, 4].Text = g_RsData.Rows[n]["DependAadhaar"].ToString();
				spr80DD_Sheet1.Cells[n, 5].Text = g_RsData.Rows[n]["FrmFilingDate"].ToString();
				spr80DD_Sheet1.Cells[n, 6].Text = g_RsData.Rows[n]["frmAckNo"].ToString();
				spr80DD_Sheet1.Cells[n, 7].Text = g_RsData.Rows[n]["UDIDNo"].ToString();
				n += 1;
			}

            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			g_RsData = new DataTable();
			g_RsData = Connect.GetTable(TPITRMod1.strsql);
			K = g_RsData.Rows.Count - 1;
			// strFilingDate carries over between rows: a row whose filing date is not a valid date
			// shows the last valid one seen, so if row 0 holds a valid date and row 1 an empty
			// one, row 1 repeats row 0's date; before any valid date it is empty.
			strFilingDate = "";
			n = 0;
			while (n <= K)
			{
				if (n >= spr80U_Sheet1.RowCount - 1)
				{
					spr80U_Sheet1.RowCount += 1;
				}
				spr80U_Sheet1.Cells[n, 0].Text = g_RsData.Rows[n]["DisableNature"].ToString();
				spr80U_Sheet1.Cells[n, 1].Text = g_RsData.Rows[n]["DeductionAmount"].ToString();
				if (Information.IsDate(g_RsData.Rows[n]["FrmFilingDate"].ToString()))
				{
					strFilingDate = g_RsData.Rows[n]["FrmFilingDate"].ToString();
				}
				spr80U_Sheet1.Cells[n, 2].Text = strFilingDate;
				spr80U_Sheet1.Cells[n, 3].Text = g_RsData.Rows[n]["frmAckNo"].ToString();
				spr80U_Sheet1.Cells[n, 4].Text = g_RsData.Rows[n]["UDIDNo"].ToString();
				n += 1;
			}
		}

		private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
		{
			// Cess is 4% of tax plus surcharge, rounded to two decimals and then to a whole
			// number; 12345 tax and no surcharge gives 493.8, so cess 494, and the gross liability
			// then reads back that box, giving 12839.
			txtEduCess.Text = Conversions.ToString(checked((int)Math.Round(Math.Round(Conversion.Val((Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04d), 2))));
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		private void txtSurcharge_TextChanged(object sender, EventArgs e)
		{
			// Same cess and gross liability computation as when the tax box changes, here
			// converting with Convert.ToInt32, which gives the same whole number after rounding.
			this.txtEduCess.Text = Conversions.ToString(checked(Convert.ToInt32(Math.Round(Math.Round(Conversion.Val((Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text)) * 0.04d), 2)))));
			this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
		}

		private void txtEduCess_TextChanged(object sender, EventArgs e)
		{
			// The gross liability is recomputed from the three boxes whenever cess changes,
			// including when the two handlers above set it.
			this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
		}

		private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
		{
			// Seven special-rate income boxes are summed; an empty or non-numeric box counts as 0.
			this.txtOSTotSI.Text = Conversions.ToString(Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(this.txtWinningonlinegame.Text) + Conversion.Val(this.txtOSTot115BBE.Text) + Conversion.Val(this.txtOSPFIncome.Text) + Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.txtDTAA.Text));
		}

		private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			// Positive income goes to txtHPIncome and a loss is kept as 0 there; the loss is
			// written as a positive amount to set-off row 0, column 2, so -150000 gives "0" and a
			// cell of "150000", and a non-negative value clears that cell.
			this.txtHPIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text))));
			if (Conversion.Val(this.txtHousePropIncome.Text) < 0.0)
			{
				this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(-Conversion.Val(this.txtHousePropIncome.Text)));
			}
			else
			{
				this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = "";
			}
		}

		private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
		{
			// Salary is floored at 0 both in txtSalIncome and in set-off row 1, column 1.
			this.txtSalIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtSalaryIncome.Text) < 0.0, 0, Conversion.Val(this.txtSalaryIncome.Text))));
			this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtSalaryIncome.Text) < 0.0, 0, Conversion.Val(this.txtSalaryIncome.Text)));
		}

		private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Column 4 of set-off rows 1 to 11 is copied to column 1 of brought-forward rows 0 to
			// 10, shifted up by one; an empty cell becomes 0.
			int n = 1;
			do
			{
				this.sprSetoffBfLosses_Sheet1.Cells[checked(n - 1), 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[n, 4].Value)));
				n = checked(n + 1);
			}
			while (n <= 11);
			// Row 13, column 2 is row 0, column 2 (the loss written when txtHousePropIncome
			// changes) minus row 12, column 2, using late-bound subtraction.
			this.sprCurrYearSetoff_Sheet1.Cells[13, 2].Value = RuntimeHelpers.GetObjectValue(Operators.SubtractObject(this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, this.sprCurrYearSetoff_Sheet1.Cells[12, 2].Value));
			// When cboNewTaxRegime reads exactly "Yes", that remainder is forced to 0.
			if (Operators.CompareString(this.cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				this.sprCurrYearSetoff_Sheet1.Cells[13, 2].Value = 0;
			}
			// Current-year losses are the sum of row 12, columns 2 and 3.
			this.txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[12, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[12, 3].Value)));
		}

		private void sprITR2SchdFSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Column 7 takes the smaller of columns 5 and 6; on a tie column 5 is used. With 800
			// in column 5 and 500 in column 6, column 7 becomes 500.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)))
			{
				this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
			}
			else
			{
				this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value));
			}
		}

		private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			// A chosen entry shaped "code - text" is split at hyphens: the part before the first
			// goes to column 0 and the part after it to column 1, both trimmed, and anything after
			// a second hyphen is dropped; text without a hyphen is left as is.
			if (this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The totals are reset and then rebuilt over NonEmptyRowCount rows; the not-applicable
			// total starts as "" and stays empty when no row has "91".
			this.txtTotTaxOnFSI.Text = Conversions.ToString(0);
			this.txtTxReliefUS90A.Text = Conversions.ToString(0);
			this.txtTotIncDTAAppl.Text = Conversions.ToString(0);
			this.txtTotIncDTANotAppl.Text = "";
			int lastRow = checked(this.sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
			int row = 0;
			while (row <= lastRow)
			{
				// AddObject adds each cell's value to the running total, which is converted back
				// to text after every row.
				this.txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtTotTaxOnFSI.Text), this.sprITR2SchdTR_Sheet1.Cells[row, 3].Value));
				this.txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtTxReliefUS90A.Text), this.sprITR2SchdTR_Sheet1.Cells[row, 4].Value));
				// Column 4 counts toward the applicable total when column 5 is "90" or "90A",
				// toward the not-applicable total when it is "91", and toward neither otherwise.
				if (Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90", false) == 0 | Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90A", false) == 0)
				{
					this.txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdTR_Sheet1.Cells[row, 4].Value)));
				}
				else if (Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "91", false) == 0)
				{
					this.txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdTR_Sheet1.Cells[row, 4].Value)));
				}
				row += 1;
			}
		}

		private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			// House-property income plus pass-through house-property income is written into
			// txtHousePropIncome, whose own handler then splits it into income and loss.
			this.txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Conversion.Val(this.txtHPPassInc.Text));
		}
	}
}
