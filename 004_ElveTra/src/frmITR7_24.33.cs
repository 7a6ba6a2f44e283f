/*
 * Copies the values typed into this form's Schedule 115TD controls and its special-rate income
 * grid into the return object passed by reference, replacing both schedules on it. Amount text
 * boxes are parsed with Conversion.Val, rounded and stored as Int64, so blank or non-numeric text
 * becomes 0. The deposit grid, when it has rows, becomes a list of deposit detail entries. For
 * Schedule SI, a temporary sixth grid column marks the rows already emitted. Ten fixed section
 * codes are each emitted once, either from their grid row or as a zero-valued default. Any
 * unmarked row with non-zero tax is then appended, and the column count is set back to five at the
 * end.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using System.Collections.Generic;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR7_24 : Form
	{
		/// <summary>
		/// The caller's object gets a new Schedule115TD and a new ScheduleSI on every call, so
		/// entries built by an earlier call are replaced rather than merged. The grid and the form
		/// fields are read as they stand, and nothing on the form is validated or recalculated
		/// here.
		/// </summary>
		private void GenerateSchedule115TD_SI(ref ITR7_24MainJson.ITR7Json ITR7)
		{
			ITR7.Schedule115TD = new ITR7_24MainJson.ITR7Json.Schedule115TDJson();
			// Every amount field follows the same steps. Val reads the leading number of the text,
			// so "1234.5abc" gives 1234.5 and "" gives 0. Math.Round then rounds half to even, so
			// 1234.5 becomes 1234 and 1235.5 becomes 1236. The result is stored as a long.
			ITR7.Schedule115TD.FMVTotTrustInst = Convert.ToInt64(Math.Round(Conversion.Val(this.txtFMVTotTrustInst.Text)));
			ITR7.Schedule115TD.LessTotLiaTrustInst = Convert.ToInt64(Math.Round(Conversion.Val(this.txtLessTotLiaTrustInst.Text)));
			// The net value is taken from its own text box as displayed; it is not derived here
			// from the two fields above it.
			ITR7.Schedule115TD.NetValAsst = Convert.ToInt64(Math.Round(Conversion.Val(this.txtNetValAsst.Text)));
			ITR7.Schedule115TD.FMVAsstAcqrdRfrdSec101 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtFMVAsstAcqrdRfrdSec101.Text)));
			ITR7.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtFMVAsstAcqPeriodFromDateCrtn.Text)));
			ITR7.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtFMVAsstTrnfsrdSec115TD2.Text)));
			// The total is likewise read as entered rather than summed from the three fair market
			// value fields before it.
			ITR7.Schedule115TD.FMVTotal = Convert.ToInt64(Math.Round(Conversion.Val(this.txtFMVTotal.Text)));
			ITR7.Schedule115TD.LiabilityRespectofAsset4Above = Convert.ToInt64(Math.Round(Conversion.Val(this.txtLiabilityRespectofAsset4Above.Text)));
			ITR7.Schedule115TD.AccretedIncomeSection115TD = Convert.ToInt64(Math.Round(Conversion.Val(this.txtAccretedIncomeSection115TD.Text)));
			ITR7.Schedule115TD.AddIncPay115TDMarginalRate = Convert.ToInt64(Math.Round(Conversion.Val(this.txtAddIncPay115TDMarginalRate.Text)));
			ITR7.Schedule115TD.InterestPayable115TE = Convert.ToInt64(Math.Round(Conversion.Val(this.txtInterestPayable115TE.Text)));
			// If the masked text is not accepted as a date, for example an unfilled mask,
			// SpecifiedDateUs115TD is not assigned here and keeps whatever the new object starts
			// with.
			if (Information.IsDate(this.mskSpecifiedDateUs115TD.Text))
			{
				ITR7.Schedule115TD.SpecifiedDateUs115TD = Strings.Format(this.mskSpecifiedDateUs115TD.Text, "YYYY-MM-DD");
			}
			ITR7.Schedule115TD.AddIncIntstPayb = Convert.ToInt64(Math.Round(Conversion.Val(this.txtAddIncIntstPayb.Text)));
			ITR7.Schedule115TD.TaxIntstPaid = Convert.ToInt64(Math.Round(Conversion.Val(this.txtTaxIntstPaid.Text)));
			ITR7.Schedule115TD.NetPaybleRefble = Convert.ToInt64(Math.Round(Conversion.Val(this.txtNetPaybleRefble.Text)));
			// The deposit container and its list are only created when the grid has at least one
			// non-empty row; otherwise DepositofTaxAccInc is not assigned by this method.
			if (this.sprSch115TDetail_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.Schedule115TD.DepositofTaxAccInc = new ITR7_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson();
				ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<ITR7_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
				// The upper bound is inclusive, so with three non-empty rows the bound is 2 and
				// rows 0, 1 and 2 are read.
				int num11 = this.sprSch115TDetail_Sheet1.NonEmptyRowCount - 1;
				// The step converts to double, adds 1.0 and rounds back, which for row indexes of
				// this size advances by exactly one.
				for (i = 0; i <= num11; i = ((int)Math.Round(unchecked((double)i + 1.0))))
				{
					ITR7_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson depositofTaxAccIncDtlsJson = new ITR7_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
					// Grid columns are read by position: 0 deposit date, 1 bank and branch name, 2
					// BSR code, 3 challan serial number, 4 amount.
					depositofTaxAccIncDtlsJson.DateDep = Strings.Format(RuntimeHelpers.GetObjectValue(this.sprSch115TDetail_Sheet1.Cells[i, 0].Text), "YYYY-MM-DD");
					depositofTaxAccIncDtlsJson.NameBankBranch = this.sprSch115TDetail_Sheet1.Cells[i, 1].Text;
					// The numeric test is made on the cell's Value, but the conversion uses the
					// cell's Text. A blank or non-numeric code leaves BSRCode unassigned instead
					// of raising an error.
					if (Versioned.IsNumeric(RuntimeHelpers.GetObjectValue(this.sprSch115TDetail_Sheet1.Cells[i, 2].Value)))
					{
						depositofTaxAccIncDtlsJson.BSRCode = Conversions.ToLong(this.sprSch115TDetail_Sheet1.Cells[i, 2].Text);
					}
					depositofTaxAccIncDtlsJson.SrlNoOfChaln = this.sprSch115TDetail_Sheet1.Cells[i, 3].Text;
					// The amount goes through Val, so an empty cell gives 0 rather than an
					// exception.
					depositofTaxAccIncDtlsJson.Amount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSch115TDetail_Sheet1.Cells[i, 4].Value))));
					ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(depositofTaxAccIncDtlsJson);
				}
			}

			//Schedule SI
			bool blnFormFilled = false;
			// This adds a sixth column (index 5) to act as a scratch marker: each row copied by
			// one of the fixed-code lookups below gets "Y" there, so that the final catch-all pass
			// does not copy it a second time.
			sprIncChargebleIT3_Sheet1.Columns.Count = 6;

			blnFormFilled = false;
			// A fresh schedule and list are created, so the order of SplCodeRateTax entries is
			// exactly the order in which the blocks below add them.
			ITR7.ScheduleSI = new ITR7_24MainJson.ITR7Json.ScheduleSIJson();
			ITR7.ScheduleSI.SplCodeRateTax = new List<ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson>();
			// This first instance is replaced before it is ever added. Each block creates its own
			// instance, so no two list entries share one object.
			ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();

			blnFormFilled = false;
			int num12 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			// The scan looks for the first row whose code cell equals "1A". The compare is binary,
			// not text, so it is case-sensitive and "1a" would not match.
			for (i = 0; i <= num12; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "1A", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					// The rate cell is read as a fraction and scaled to a percentage, for example
					// 0.15 becomes 15.0, the same scale as the default rates written below.
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					// SplTaxIncome is filled only when blnSaveReturn is set; otherwise the entry
					// leaves it unassigned.
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					// Marking the row keeps it out of the catch-all pass at the end of the method.
					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					blnFormFilled = true;
					// Only the first matching row is used. A second "1A" row stays unmarked, and
					// if its tax column is non-zero the final pass adds it as an extra entry.
					break;
				}
			}

			// When no row carries this code, an entry with zero income and zero tax is still
			// added, so the list always holds one entry for each of the ten fixed codes.
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "1A";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("15");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// The same lookup-or-default pattern repeats for code "22", with a default rate of 10.
			blnFormFilled = false;
			int num13 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num13; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "22", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					blnFormFilled = true;
					break;
				}
			}

			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "22";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("10");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "21" follows the same pattern, with a default rate of 20.
			blnFormFilled = false;
			int num14 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num14; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "21", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					blnFormFilled = true;
					break;
				}
			}
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "21";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("20");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "2A" uses a default rate of 10. Here the entry is added before the row is
			// marked; the two steps do not depend on each other, so the order makes no difference.
			blnFormFilled = false;
			int num15 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num15; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "2A", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
					blnFormFilled = true;
					break;
				}
			}
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "2A";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("10");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "5BB" uses a default rate of 30.
			blnFormFilled = false;
			int num16 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num16; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				// The compare is whole-value equality, so a "5BBE" row does not match here and is
				// left for the next block.
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BB", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					blnFormFilled = true;
					break;
				}
			}

			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "5BB";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("30");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "5BBE" uses a default rate of 60.
			blnFormFilled = false;
			int num17 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num17; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BBE", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					blnFormFilled = true;
					break;
				}
			}
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "5BBE";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("60");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "5A1ai" uses a default rate of 30.
			blnFormFilled = false;
			int num18 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num18; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1ai", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					blnFormFilled = true;
					break;
				}
			}
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "5A1ai";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("30");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "5A1aii" uses a default rate of 30. Because whole values are compared, this row
			// and the "5A1ai" and "5A1aiia" rows never match each other's lookups.
			blnFormFilled = false;
			int num19 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num19; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aii", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					blnFormFilled = true;
					break;
				}
			}
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "5A1aii";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("30");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "5A1aiia" uses a default rate of 30.
			blnFormFilled = false;
			int num20 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num20; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aiia", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					blnFormFilled = true;
					break;
				}
			}
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "5A1aiia";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("30");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// Code "DTAAOS" uses a default rate of 1.
			blnFormFilled = false;
			int num21 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num21; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				if (Operators.ConditionalCompareObjectEqual(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "DTAAOS", false))
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
					blnFormFilled = true;
					break;
				}
			}
			if (blnFormFilled == false)
			{
				splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
				splCodeRateTaxJson.SecCode = "DTAAOS";
				splCodeRateTaxJson.SplRatePercent = Conversions.ToDouble("1");
				splCodeRateTaxJson.SplRateInc = 0L;
				splCodeRateTaxJson.SplRateIncTax = 0L;
				if (this.blnSaveReturn)
				{
					splCodeRateTaxJson.SplTaxIncome = 0L;
				}
				ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
			}

			// The catch-all pass adds every remaining row whose tax column is non-zero and whose
			// marker column is still empty. Rows with other codes and zero tax are dropped. For
			// example, a row "5ADII" with tax 500 is added after the ten fixed entries, while the
			// same row with tax 0 is skipped.
			int num22 = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num22; i = ((int)Math.Round(unchecked((double)i + 1.0))))
			{
				// The non-short-circuit & evaluates both reads on every row. An empty marker text
				// means no fixed-code block claimed the row.
				if (Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value) != 0.0 & Operators.CompareString(this.sprIncChargebleIT3_Sheet1.Cells[i, 5].Text, "", false) == 0)
				{
					splCodeRateTaxJson = new ITR7_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
					// Unlike the default entries, the code here is copied from the cell as-is, so
					// whatever the grid holds in column 0 becomes SecCode.
					splCodeRateTaxJson.SecCode = this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
					splCodeRateTaxJson.SplRatePercent = Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100.0;
					splCodeRateTaxJson.SplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
					splCodeRateTaxJson.SplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
					if (this.blnSaveReturn)
					{
						splCodeRateTaxJson.SplTaxIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
					}

					ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTaxJson);
				}
			}

			// Both totals are taken from their text boxes as displayed; they are not summed from
			// the SplCodeRateTax entries built above.
			ITR7.ScheduleSI.TotSplRateInc = Convert.ToInt64(Math.Round(Conversion.Val(this.txtSchdSITotal.Text)));
			ITR7.ScheduleSI.TotSplRateIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.txtSITAXTotal.Text)));
			// This takes the sheet back to five columns, so the marker column exists only while
			// the method runs. If an exception escapes earlier, for example Convert.ToInt64
			// overflowing on a value beyond the long range, this line is not reached and the sheet
			// keeps six columns.
			sprIncChargebleIT3_Sheet1.Columns.Count = 5;
		}
	}
}
