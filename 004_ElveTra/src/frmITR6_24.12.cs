/*
 * Fills the form's grids and text boxes from a deserialized ITR6JSon object, one import method per
 * schedule: house property, buy-back tax with TPSA, 115TD and 80-IA. Each method skips its section
 * when that section is null, then copies values into FarPoint Spread cells or text boxes, adding
 * grid rows or calling HPAdvanceNext when it runs out of space. Amounts mostly go through
 * Conversion.Val, so non-numeric text becomes 0. Dates are written only when Information.IsDate
 * accepts them, and are reformatted as dd/MM/yyyy. The methods share the counter i, and each one
 * resets it before its loops.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System.Runtime.CompilerServices;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;
using ElveTra;
using Keys = System.Windows.Forms.Keys;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
		/// <summary>
		/// Writes each house property into its own column of sprHouseProperty, at column i + 1,
		/// using fixed rows 0 to 20 for its fields. Co-owners and tenants from all properties are
		/// appended to two separate sheets. Their row counters are not reset for each property, so
		/// entries from later properties follow those of earlier ones. Ends by invoking the sheet's
		/// change handler.
		/// </summary>
		private void ImportScheduleHP(ref ITR6JSon ITR6)
		{
			int coOwnerRow = 0;
			int tenantRow = 0;
			i = 0;
			short propertyNo;
			if (ITR6.ScheduleHP != null)
			{
				if (ITR6.ScheduleHP.PropertyDetails != null)
				{
					foreach (ScheduleHPJSon.PropertyDetailsJSon property in ITR6.ScheduleHP.PropertyDetails)
					{
						// Column i + 1 must exist before it is written. For example, with
						// ColumnCount 3, i = 0 and 1 use columns 1 and 2, and at i = 2
						// HPAdvanceNext is called before column 3 is written.
						if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
						{
							HPAdvanceNext();
						}
						// Kept so every tenant row can be tagged with the number of the property
						// it belongs to.
						propertyNo = (short)property.HPSNo;
						sprHouseProperty_Sheet1.Cells[0, i + 1].Text = property.AddressDetailWithZipCode.AddrDetail;
						sprHouseProperty_Sheet1.Cells[1, i + 1].Text = property.AddressDetailWithZipCode.CityOrTownOrDistrict;
						sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(property.AddressDetailWithZipCode.StateCode);
						sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(property.AddressDetailWithZipCode.PinCode);
						sprHouseProperty_Sheet1.Cells[20, i + 1].Value = property.PropertyOwner;
						// CompareString with false compares binary, so only the exact uppercase
						// "YES" ticks the co-owned cell; "yes" or "Y" leaves it false.
						if (Operators.CompareString(property.PropCoOwnedFlg, "YES", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
						}
						else
						{
							sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
						}
						// The percentage share is stored as a fraction, so 50 becomes 0.5, and a
						// missing or non-numeric share becomes 0.
						sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(property.AssessePercentShareProp)) / 100.0;
						if (property.CoOwners != null)
						{
							foreach (ScheduleHPJSon.PropertyDetailsJSon.CoOwnersJson coOwner in property.CoOwners)
							{
								// The sheet grows as soon as the counter reaches the last row, so
								// one empty row always stays at the bottom. For example, with
								// RowCount 1, coOwnerRow 0 grows the sheet to 2 rows and then
								// fills row 0.
								if (coOwnerRow >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
								{
									sprITR2CoOwnerProp_Sheet1.RowCount = sprITR2CoOwnerProp_Sheet1.RowCount + 1;
								}
								sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 0].Text = Conversions.ToString(coOwner.CoOwnersSNo);
								sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 1].Text = coOwner.NameCoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 2].Text = coOwner.PAN_CoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 3].Text = coOwner.Aadhaar_CoOwner;
								// The co-owner share is also divided by 100 but stored as text, so
								// "25" is shown as "0.25".
								sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(coOwner.PercentShareProperty)) / 100.0);
								coOwnerRow++;
							}
						}
						// Only the codes Y, N and D are mapped to a label; any other value leaves
						// row 6 unchanged.
						if (Operators.CompareString(property.ifLetOut, "Y", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
						}
						else if (Operators.CompareString(property.ifLetOut, "N", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
						}
						else if (Operators.CompareString(property.ifLetOut, "D", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
						}
						if (property.TenantDetails != null)
						{
							foreach (ScheduleHPJSon.PropertyDetailsJSon.TenantDetailsJson tenant in property.TenantDetails)
							{
								// Same growth rule as the co-owner sheet, which keeps one spare
								// row at the end.
								if (tenantRow >= sprTenantDetails_Sheet1.RowCount - 1)
								{
									sprTenantDetails_Sheet1.RowCount = sprTenantDetails_Sheet1.RowCount + 1;
								}
								// Column 0 holds the property's HPSNo and not a tenant serial,
								// which links each tenant row back to its property column.
								sprTenantDetails_Sheet1.Cells[tenantRow, 0].Text = Conversions.ToString((int)propertyNo);
								sprTenantDetails_Sheet1.Cells[tenantRow, 1].Text = tenant.NameofTenant;
								sprTenantDetails_Sheet1.Cells[tenantRow, 2].Text = tenant.PANofTenant;
								sprTenantDetails_Sheet1.Cells[tenantRow, 3].Text = tenant.AadhaarofTenant;
								sprTenantDetails_Sheet1.Cells[tenantRow, 4].Text = tenant.PANTANofTenant;
								tenantRow++;
							}
						}
						// The annual letable value is stored as a numeric Value, while rows 10 to
						// 19 are stored as text from Val results.
						sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.AnnualLetableValue));
						sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.RentNotRealized)));
						sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.LocalTaxes)));
						sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.TotalUnrealizedAndTax)));
						sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.BalanceALV)));
						sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.AnnualOfPropOwned)));
						sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.ThirtyPercentOfBalance)));
						sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.IntOnBorwCap)));
						sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.TotalDeduct)));
						sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.ArrearsUnrealizedRentRcvd)));
						sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(property.Rentdetails.IncomeOfHP)));
						i++;
					}
				}
				// These totals are written even when PropertyDetails is null, as long as
				// ScheduleHP exists.
				txtRentEarlierYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.ScheduleHP.PassThroghIncome)));
				txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.ScheduleHP.TotalIncomeChargeableUnHP)));
			}
			// Runs whether or not ScheduleHP was present. It passes a new dummy sender and a
			// change at row 0, column 1 of sprHouseProperty.
			sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
		}

		/// <summary>
		/// Fills one sprBBS row per buy-back entry. The tax payments for that entry go to
		/// sprBBSDetail, with column 0 holding i + 1 so each payment row points back to its
		/// buy-back row, numbered from 1. The TPSA part then fills text boxes and a payment grid.
		/// </summary>
		private void ImportBBS_TPSA(ref ITR6JSon ITR6)
		{
			i = 0;
			short detailRow;
			if (ITR6.ScheduleBBS != null)
			{
				// detailRow counts from 1 and keeps running across all buy-back entries, so
				// payment rows are written at detailRow - 1 one after another.
				detailRow = 1;
				foreach (ScheduleBBSJSon.BBSJSon buyBack in ITR6.ScheduleBBS.BBS)
				{
					// Grows sprBBS when i reaches the last row, which leaves a spare row at the
					// bottom.
					if (i >= sprBBS_Sheet1.RowCount - 1)
					{
						sprBBS_Sheet1.RowCount = sprBBS_Sheet1.RowCount + 1;
					}
					// A date that fails IsDate leaves column 0 untouched, without clearing or
					// flagging it.
					if (Information.IsDate(buyBack.DateOfDeclareDividProfDomesComp))
					{
						sprBBS_Sheet1.Cells[i, 0].Text = Conversions.ToDate(buyBack.DateOfDeclareDividProfDomesComp).ToString("dd/MM/yyyy");
					}
					sprBBS_Sheet1.Cells[i, 1].Value = Conversion.Val(buyBack.CmpBuyBckShrAmt);
					sprBBS_Sheet1.Cells[i, 2].Value = Conversion.Val(buyBack.CmpRecShrAmt);
					sprBBS_Sheet1.Cells[i, 3].Value = Conversion.Val(buyBack.CmpDistIncm);
					sprBBS_Sheet1.Cells[i, 4].Value = Conversion.Val(buyBack.TaxPayOnDividDeclarOrPaid.AddLITPayUs115QA);
					sprBBS_Sheet1.Cells[i, 5].Value = Conversion.Val(buyBack.TaxPayOnDividDeclarOrPaid.Surcharge);
					sprBBS_Sheet1.Cells[i, 6].Value = Conversion.Val(buyBack.TaxPayOnDividDeclarOrPaid.EducationCess);
					sprBBS_Sheet1.Cells[i, 7].Value = Conversion.Val(buyBack.TaxPayOnDividDeclarOrPaid.TotBBSPayable);
					sprBBS_Sheet1.Cells[i, 8].Value = Conversion.Val(buyBack.IntPayUs115QB);
					sprBBS_Sheet1.Cells[i, 9].Value = Conversion.Val(buyBack.AddLITPlusIntrestPayable);
					if (buyBack.TaxPaymentOnDDTndBBS != null)
					{
						foreach (ScheduleBBSJSon.BBSJSon.TaxPaymentOnDDTndBBSJson payment in buyBack.TaxPaymentOnDDTndBBS)
						{
							// Unlike the other grids, this one grows only when detailRow passes
							// RowCount, so no spare row is kept. For example, with RowCount 2,
							// detailRow 3 grows the sheet to 3 rows and writes row 2.
							if (detailRow > sprBBSDetail_Sheet1.RowCount)
							{
								sprBBSDetail_Sheet1.RowCount = sprBBSDetail_Sheet1.RowCount + 1;
							}
							sprBBSDetail_Sheet1.Cells[detailRow - 1, 0].Text = (i + 1).ToString();
							if (Information.IsDate(payment.DateDep))
							{
								sprBBSDetail_Sheet1.Cells[detailRow - 1, 1].Text = Conversions.ToDate(payment.DateDep).ToString("dd/MM/yyyy");
							}
							sprBBSDetail_Sheet1.Cells[detailRow - 1, 2].Text = payment.NameOfBankAndBranch.NameOfBank;
							sprBBSDetail_Sheet1.Cells[detailRow - 1, 3].Text = payment.NameOfBankAndBranch.NameOfBranch;
							sprBBSDetail_Sheet1.Cells[detailRow - 1, 4].Text = payment.BSRCode;
							sprBBSDetail_Sheet1.Cells[detailRow - 1, 5].Text = Conversions.ToString(payment.SrlNoOfChaln);
							sprBBSDetail_Sheet1.Cells[detailRow - 1, 6].Text = Conversions.ToString(payment.Amt);
							// The counter is a short, so the sum is cast back to short after each
							// payment.
							detailRow = (short)(detailRow + 1);
						}
					}
					// Paid and net amounts are written after the payment rows, into the same
					// buy-back row i.
					sprBBS_Sheet1.Cells[i, 10].Value = Conversion.Val(buyBack.TaxAndInterestPaid);
					sprBBS_Sheet1.Cells[i, 11].Value = Conversion.Val(buyBack.NetBBSPayableOrRefund);
					i++;
				}
			}
			if (ITR6.ScheduleTPSA != null)
			{
				// TPSA values are copied with Conversions.ToString directly, without Val, so they
				// appear as the JSON object gives them.
				txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR6.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
				txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR6.ScheduleTPSA.AdditionalIncTax18PercAbove);
				txtSurcharge12Perc.Text = Conversions.ToString(ITR6.ScheduleTPSA.Surcharge12Perc);
				txtHealthEducationCess.Text = Conversions.ToString(ITR6.ScheduleTPSA.HealthEducationCess);
				txtTotalAdditionalTax.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAdditionalTax);
				txtTaxesPaid.Text = Conversions.ToString(ITR6.ScheduleTPSA.TaxesPaid);
				txtNetTaxPayable.Text = Conversions.ToString(ITR6.ScheduleTPSA.NetTaxPayable);
				txtTotalAmountDeposited.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAmountDeposited);
				// Reset because i still holds the buy-back count from the loop above.
				i = 0;
				// DtlsTaxesPaid can be absent even when ScheduleTPSA exists; in that case the text
				// boxes are filled and the grid is left as it was.
				if (ITR6.ScheduleTPSA != null && ITR6.ScheduleTPSA.DtlsTaxesPaid != null)
				{
					foreach (ScheduleTPSAJSon.DtlsTaxesPaidJson taxPaid in ITR6.ScheduleTPSA.DtlsTaxesPaid)
					{
						if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
						{
							sprTPSAPaymentDetails_Sheet1.RowCount = sprTPSAPaymentDetails_Sheet1.RowCount + 1;
						}
						sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = taxPaid.BSRCode;
						sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = taxPaid.BankBranchName;
						if (Information.IsDate(taxPaid.DateDep))
						{
							sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(taxPaid.DateDep).ToString("dd/MM/yyyy");
						}
						sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(taxPaid.SrlNoOfChaln);
						sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(taxPaid.Amount);
						i++;
					}
				}
			}
		}

		/// <summary>
		/// Maps the Schedule115TD values onto text boxes numbered after the schedule's items, then
		/// lists the tax deposits in spr115TDPaymentDetails.
		/// </summary>
		private void ImportSchedule115TD(ref ITR6JSon ITR6)
		{
			if (ITR6.Schedule115TD != null)
			{
				txt115TD_1.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.FMVTotTrustInst)));
				txt115TD_2.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.LessTotLiaTrustInst)));
				txt115TD_3.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.NetValAsst)));
				txt115TD_4i.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101)));
				txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn)));
				txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2)));
				txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.FMVTotal)));
				txt115TD_5.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.LiabilityRespectofAsset4Above)));
				txt115TD_6.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.AccretedIncomeSection115TD)));
				txt115TD_7.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.AddIncPay115TDMarginalRate)));
				txt115TD_8.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.InterestPayable115TE)));
				if (Information.IsDate(ITR6.Schedule115TD.SpecifiedDateUs115TD))
				{
					// Uses Strings.Format rather than DateTime.ToString, but produces the same
					// dd/MM/yyyy form. An invalid date leaves txt115TD_9 unchanged.
					txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR6.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
				}
				txt115TD_10.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.AddIncIntstPayb)));
				txt115TD_11.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.TaxIntstPaid)));
				txt115TD_12.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule115TD.NetPaybleRefble)));
				i = 0;
				// Both the wrapper and its detail list are checked, since either may be missing in
				// the JSON.
				if (ITR6.Schedule115TD.DepositofTaxAccInc != null && ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls != null)
				{
					foreach (Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson deposit in ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
					{
						// Grows only when i equals RowCount, so the grid keeps no spare row. For
						// example, with RowCount 3, rows 0 to 2 are filled and i = 3 grows the
						// grid to 4.
						if (i > spr115TDPaymentDetails_Sheet1.RowCount - 1)
						{
							spr115TDPaymentDetails_Sheet1.RowCount = spr115TDPaymentDetails_Sheet1.RowCount + 1;
						}
						spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = deposit.BSRCode;
						spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = deposit.NameBankBranch;
						if (Information.IsDate(deposit.DateDep))
						{
							spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(deposit.DateDep).ToString("dd/MM/yyyy");
						}
						// The challan serial goes through Val, so a non-numeric serial is shown as
						// 0.
						spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(deposit.SrlNoOfChaln)));
						spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(deposit.Amount)));
						i++;
					}
				}
			}
		}

		/// <summary>
		/// Each of the three 80-IA subsections fills one row of sprSch80IA: 4(i) in row 0, 4(iv) in
		/// row 1 and 4(v) in row 2. Row 3 holds the schedule total.
		/// </summary>
		private void ImportSchedule80_IA(ref ITR6JSon ITR6)
		{
			if (ITR6.Schedule80_IA != null)
			{
				i = 0;
				foreach (Schedule80_IAJSon.Sch80DeductAmtDtlsJSon deduction in ITR6.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
				{
					// Here i is only a first-entry flag. The first amount goes to column 2 and
					// every later amount overwrites column 3, so with three entries only the first
					// and the last remain.
					if (i == 0)
					{
						sprSch80IA_Sheet1.Cells[0, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(deduction.DeductAmountSec80));
						i++;
					}
					else
					{
						sprSch80IA_Sheet1.Cells[0, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(deduction.DeductAmountSec80));
					}
				}
				i = 0;
				foreach (Schedule80_IAJSon.Sch80DeductAmtDtlsJSon deduction in ITR6.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
				{
					if (i == 0)
					{
						sprSch80IA_Sheet1.Cells[1, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(deduction.DeductAmountSec80));
						i++;
					}
					else
					{
						sprSch80IA_Sheet1.Cells[1, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(deduction.DeductAmountSec80));
					}
				}
				i = 0;
				// Subsection 4(v) is skipped when it is absent from the JSON.
				if (ITR6.Schedule80_IA.DeductUs80_IA_4_v != null)
				{
					foreach (Schedule80_IAJSon.Sch80DeductAmtDtlsJSon deduction in ITR6.Schedule80_IA.DeductUs80_IA_4_v.Sch80DeductAmtDtls)
					{
						if (i == 0)
						{
							sprSch80IA_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(deduction.DeductAmountSec80));
							i++;
						}
						else
						{
							sprSch80IA_Sheet1.Cells[2, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(deduction.DeductAmountSec80));
						}
					}
					i = 0;
				}
				// The total is copied from the JSON and not summed from the rows above.
				sprSch80IA_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.Schedule80_IA.TotSchedule80_IA));
			}
		}
	}
}
