/*
 * Copies deduction and exemption entries from the form's spreadsheet grids and text boxes into the
 * ITR3 JSON object passed by reference. A schedule object is created only when its grid has
 * non-empty rows or its total text box is above zero, so schedules with no input are left as they
 * were on the passed object. Amounts go through Val, Math.Round and Convert.ToInt64; date cells
 * that pass IsDate are rewritten as yyyy-MM-dd and otherwise left unset. Both methods use the
 * class-level counter i, which is not declared in either method, as their loop index.
 */
#pragma warning disable 168, 219, 414

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using BriteRex.API21;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Microsoft.Office.Interop.Word;


using System.Windows.Forms;
using System.Data.OleDb;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills Schedule80DD, Schedule80U and Schedule80GGC. 80DD and 80U hold one flat object
		/// each, and every row in their grids writes into that same object, so with several rows
		/// the last row's values are the ones kept. The one exception is a date: if the last row's
		/// date cell fails IsDate, an earlier row's date stays. 80GGC instead builds a list with
		/// one entry per row.
		/// </summary>
		private void GenerateSchedule80DD_80U_80GGC(ref ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// The loop runs i from 0 to NonEmptyRowCount - 1, so a count of 0 skips the schedule
			// entirely and leaves ITR3.Schedule80DD untouched.
			if (spr80DD_Sheet1.NonEmptyRowCount > 0)
			{
				ITR3.Schedule80DD = new ITR3_26MainJson.ITRJSon.Schedule80DDJson();
				i = 0;
				while (i <= (spr80DD_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 0].Value);
					// Val reads only the leading numeric part of the cell value, and an empty cell
					// gives 0. Math.Round uses banker's rounding by default, so 2.5 becomes 2 and
					// 3.5 becomes 4 before the Int64 conversion.
					ITR3.Schedule80DD.DeductionAmount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 1].Value))));
					ITR3.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[i, 2].Value);
					ITR3.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
					ITR3.Schedule80DD.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
					// The IsDate guard keeps Conversions.ToDate from throwing on text it cannot
					// parse. If the text is not a date, Form10IAFilingDate is simply not assigned
					// in this pass.
					if (Information.IsDate(spr80DD_Sheet1.Cells[i, 5].Text) == true)
					{
						ITR3.Schedule80DD.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80DD_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
					}
					ITR3.Schedule80DD.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
					ITR3.Schedule80DD.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
					ITR3.Schedule80DD.TypeOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 8].Value);
					ITR3.Schedule80DD.FormAckNum11A = spr80DD_Sheet1.Cells[i, 9].Text;
					i = i + 1;
				}
			}

			// Same pattern as 80DD, but this grid has no dependent type, PAN or Aadhaar columns,
			// so the filing date sits in column 2 and the later fields move down by three columns.
			if (spr80U_Sheet1.NonEmptyRowCount > 0)
			{
				ITR3.Schedule80U = new ITR3_26MainJson.ITRJSon.Schedule80UJson();
				i = 0;
				while (i <= (spr80U_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 0].Value);
					ITR3.Schedule80U.DeductionAmount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[i, 1].Value))));
					if (Information.IsDate(spr80U_Sheet1.Cells[i, 2].Text) == true)
					{
						ITR3.Schedule80U.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80U_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
					}

					ITR3.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
					ITR3.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
					ITR3.Schedule80U.TypeOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 5].Value);
					ITR3.Schedule80U.FormAckNum11A = spr80U_Sheet1.Cells[i, 6].Text;
					i = i + 1;
				}
			}

			if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
			{
				ITR3.Schedule80GGC = new ITR3_26MainJson.ITRJSon.Schedule80GGCJson();
				// The list is created before the loop so that Add always has a target. If the grid
				// has rows, the list ends up with exactly one entry per row, in grid order.
				ITR3.Schedule80GGC.Schedule80GGCDetails = new List<ITR3_26MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson>();
				i = 0;
				while (i <= (spr80GGC_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3_26MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson Donation = new ITR3_26MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson();
					if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text) == true)
					{
						Donation.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
					}
					// These four amounts are read from the cell's displayed Text rather than its
					// Value. Val stops at the first character it cannot read as a number, so text
					// such as "1,000" would give 1.
					Donation.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
					Donation.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
					Donation.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
					Donation.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
					Donation.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
					Donation.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
					Donation.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
					Donation.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
					Donation.PoliticalPartyName = spr80GGC_Sheet1.Cells[i, 7].Text;
					Donation.PoliticalPartyPAN = spr80GGC_Sheet1.Cells[i, 8].Text;
					ITR3.Schedule80GGC.Schedule80GGCDetails.Add(Donation);

					i = i + 1;
				}

				// The schedule totals are taken from the form's text boxes, not summed from the
				// rows above. They match the detail list only as far as the form keeps those boxes
				// in step with the grid.
				ITR3.Schedule80GGC.TotalDonationAmtCash80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCCash.Text)));
				ITR3.Schedule80GGC.TotalDonationAmtOtherMode80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCOther.Text)));
				ITR3.Schedule80GGC.TotalDonationsUs80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCTotal.Text)));
				ITR3.Schedule80GGC.TotalEligibleDonationAmt80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
			}
		}

		/// <summary>
		/// Fills Schedule80C, the HRA exemption under ScheduleS, and the loan-interest schedules
		/// 80E, 80EE, 80EEA and 80EEB. Apart from HRA, each schedule is gated on its total text box
		/// being positive, not on its grid having rows. A positive total with an empty grid
		/// therefore gives an empty detail list, and rows under a zero total are not written at
		/// all.
		/// </summary>
		private void GenerateHRA_80C_80DIns_80E(ref ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (Conversion.Val(txtTot80C.Text) > 0d)
			{
				ITR3.Schedule80C = new ITR3_26MainJson.ITRJSon.Schedule80CJson();
				ITR3.Schedule80C.Schedule80CDtls = new List<ITR3_26MainJson.ITRJSon.Schedule80CJson.Schedule80CDtlsJson>();
				i = 0;
				while (i <= (spr80CDetails_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3_26MainJson.ITRJSon.Schedule80CJson.Schedule80CDtlsJson Schedule80CDtls = new ITR3_26MainJson.ITRJSon.Schedule80CJson.Schedule80CDtlsJson();
					Schedule80CDtls.Amount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80CDetails_Sheet1.Cells[i, 0].Value))));
					// Trim removes leading and trailing spaces from the identification number, so
					// padded entries are stored without them.
					Schedule80CDtls.IdentificationNo = Strings.Trim(spr80CDetails_Sheet1.Cells[i, 1].Text);
					ITR3.Schedule80C.Schedule80CDtls.Add(Schedule80CDtls);
					i = i + 1;
				}
				ITR3.Schedule80C.TotalAmt = Convert.ToInt64(Math.Round(Conversion.Val(txtTot80C.Text)));
			}

			// HRA is written only under the old regime, and only when the place-of-work cell in
			// row 0 has text. CompareString with false is a case-sensitive comparison against the
			// empty string. This block assigns into ITR3.ScheduleS, so ScheduleS must already be
			// non-null on the passed object, or the assignment throws.
			if ((!blnNewTaxRegime && Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0))
			{
				ITR3.ScheduleS.Section10_13A = new ITR3_26MainJson.ITRJSon.ScheduleSJson.Section10_13AJSon();
				ITR3.ScheduleS.Section10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
				// The values come from fixed rows of column 1: rows 1, 2 and 3 for HRA received,
				// rent paid and salary, then rows 6, 7 and 8 for the computed limits and the
				// exempt amount. Rows 4 and 5 are not copied.
				ITR3.ScheduleS.Section10_13A.ActlHRARecv = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[1, 1].Value))));
				ITR3.ScheduleS.Section10_13A.ActlRentPaid = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value))));
				ITR3.ScheduleS.Section10_13A.DtlsSalUsSec171 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[3, 1].Value))));
				ITR3.ScheduleS.Section10_13A.ActlRentPaid10Per = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[6, 1].Value))));
				ITR3.ScheduleS.Section10_13A.Sal40Or50Per = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[7, 1].Value))));
				ITR3.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[8, 1].Value))));
			}

			// The 80E, 80EE, 80EEA and 80EEB grids share a seven-column layout: lender type, bank
			// name, loan account, loan date, total loan, outstanding amount and interest. Only
			// 80EEB adds an eighth column.
			if (Conversion.Val(txtTot80E.Text) > 0d)
			{
				ITR3.Schedule80E = new ITR3_26MainJson.ITRJSon.Schedule80EJson();
				ITR3.Schedule80E.Schedule80EDtls = new List<ITR3_26MainJson.ITRJSon.Schedule80EJson.Schedule80EDtlsJson>();
				i = 0;
				while (i <= (sprInt80E_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3_26MainJson.ITRJSon.Schedule80EJson.Schedule80EDtlsJson Schedule80EDtls = new ITR3_26MainJson.ITRJSon.Schedule80EJson.Schedule80EDtlsJson();
					// Lender type is taken from the cell's Value rather than its Text, so what is
					// stored is the cell's underlying value, whatever the display shows.
					Schedule80EDtls.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[i, 0].Value);
					Schedule80EDtls.BankOrInstnName = Strings.Trim(sprInt80E_Sheet1.Cells[i, 1].Text);
					Schedule80EDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80E_Sheet1.Cells[i, 2].Text);
					if (Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text) == true)
					{
						Schedule80EDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
					}
					Schedule80EDtls.TotalLoanAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 4].Value))));
					Schedule80EDtls.LoanOutstndngAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 5].Value))));
					Schedule80EDtls.Interest80E = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 6].Value))));
					ITR3.Schedule80E.Schedule80EDtls.Add(Schedule80EDtls);
					i = i + 1;
				}
				ITR3.Schedule80E.TotalInterest80E = Convert.ToInt64(Math.Round(Conversion.Val(txtTot80E.Text)));
			}

			// Same shape as 80E, but gated on txtTot80EE and filling Interest80EE.
			if (Conversion.Val(txtTot80EE.Text) > 0d)
			{
				ITR3.Schedule80EE = new ITR3_26MainJson.ITRJSon.Schedule80EEJson();
				ITR3.Schedule80EE.Schedule80EEDtls = new List<ITR3_26MainJson.ITRJSon.Schedule80EEJson.Schedule80EEDtlsJson>();
				i = 0;
				while (i <= (sprInt80EE_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3_26MainJson.ITRJSon.Schedule80EEJson.Schedule80EEDtlsJson Schedule80EEDtls = new ITR3_26MainJson.ITRJSon.Schedule80EEJson.Schedule80EEDtlsJson();
					Schedule80EEDtls.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[i, 0].Value);
					Schedule80EEDtls.BankOrInstnName = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 1].Text);
					Schedule80EEDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 2].Text);
					if (Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text) == true)
					{
						Schedule80EEDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
					}
					Schedule80EEDtls.TotalLoanAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 4].Value))));
					Schedule80EEDtls.LoanOutstndngAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 5].Value))));
					Schedule80EEDtls.Interest80EE = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 6].Value))));
					ITR3.Schedule80EE.Schedule80EEDtls.Add(Schedule80EEDtls);
					i = i + 1;
				}
				ITR3.Schedule80EE.TotalInterest80EE = Convert.ToInt64(Math.Round(Conversion.Val(txtTot80EE.Text)));
			}

			if (Conversion.Val(txtTot80EEA.Text) > 0d)
			{
				ITR3.Schedule80EEA = new ITR3_26MainJson.ITRJSon.Schedule80EEAJson();
				// The property stamp duty value exists only on the 80EEA schedule. It is read from
				// its own text box rather than from the grid, and is set before the detail rows
				// are added.
				ITR3.Schedule80EEA.PropStmpDtyVal = Convert.ToInt64(Math.Round(Conversion.Val(txt80EEAStampValue.Text)));
				ITR3.Schedule80EEA.Schedule80EEADtls = new List<ITR3_26MainJson.ITRJSon.Schedule80EEAJson.Schedule80EEADtlsJson>();
				i = 0;
				while (i <= (sprInt80EEA_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3_26MainJson.ITRJSon.Schedule80EEAJson.Schedule80EEADtlsJson Schedule80EEADtls = new ITR3_26MainJson.ITRJSon.Schedule80EEAJson.Schedule80EEADtlsJson();
					Schedule80EEADtls.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[i, 0].Value);
					Schedule80EEADtls.BankOrInstnName = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 1].Text);
					Schedule80EEADtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 2].Text);
					if (Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text) == true)
					{
						Schedule80EEADtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
					}
					Schedule80EEADtls.TotalLoanAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 4].Value))));
					Schedule80EEADtls.LoanOutstndngAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 5].Value))));
					Schedule80EEADtls.Interest80EEA = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 6].Value))));
					ITR3.Schedule80EEA.Schedule80EEADtls.Add(Schedule80EEADtls);
					i = i + 1;
				}
				ITR3.Schedule80EEA.TotalInterest80EEA = Convert.ToInt64(Math.Round(Conversion.Val(txtTot80EEA.Text)));
			}

			// 80EEB follows the same layout and adds the vehicle registration number from column
			// 7. That text is stored as shown, without Trim.
			if (Conversion.Val(txtTot80EEB.Text) > 0d)
			{
				ITR3.Schedule80EEB = new ITR3_26MainJson.ITRJSon.Schedule80EEBJson();
				ITR3.Schedule80EEB.Schedule80EEBDtls = new List<ITR3_26MainJson.ITRJSon.Schedule80EEBJson.Schedule80EEBDtlsJson>();
				i = 0;
				while (i <= (sprInt80EEB_Sheet1.NonEmptyRowCount - 1))
				{
					ITR3_26MainJson.ITRJSon.Schedule80EEBJson.Schedule80EEBDtlsJson Schedule80EEBDtls = new ITR3_26MainJson.ITRJSon.Schedule80EEBJson.Schedule80EEBDtlsJson();
					Schedule80EEBDtls.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[i, 0].Value);
					Schedule80EEBDtls.BankOrInstnName = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 1].Text);
					Schedule80EEBDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 2].Text);
					if (Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text) == true)
					{
						Schedule80EEBDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
					}
					Schedule80EEBDtls.TotalLoanAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 4].Value))));
					Schedule80EEBDtls.LoanOutstndngAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 5].Value))));
					Schedule80EEBDtls.Interest80EEB = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 6].Value))));
					Schedule80EEBDtls.VehicleRegNo = sprInt80EEB_Sheet1.Cells[i, 7].Text;
					ITR3.Schedule80EEB.Schedule80EEBDtls.Add(Schedule80EEBDtls);
					i = i + 1;
				}
				// As with the other loan schedules, the total comes from the text box, not from
				// adding up the Interest80EEB values of the rows.
				ITR3.Schedule80EEB.TotalInterest80EEB = Convert.ToInt64(Math.Round(Conversion.Val(txtTot80EEB.Text)));
			}
		}
	}
}
