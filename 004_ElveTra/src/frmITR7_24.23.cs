/*
 * Loads an ITR-7 return object into this form's controls, one schedule after another: Schedule
 * BTI, Schedule BTII with its two exemption grids, the optional B3 computation block, then tax
 * liability, taxes paid, refund and bank details. Most values are copied as text with
 * Convert.ToString. Dates are reformatted to day/month/year, and Y/N flags become Yes or No in
 * combo boxes. List data is written row by row into spreadsheet grids. The form-level counter i is
 * shared by every grid loop and reset before each one, and three rounded values are written back
 * into the object passed in.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{

		/// <summary>
		/// PartB_TI, PartB_TI2 and PartB_TI3 are each filled only when present, so an absent
		/// schedule leaves its controls as they were. PartB_TTI is handled differently. It and the
		/// sub-objects read under it are used without such a check, so they must be present, or a
		/// NullReferenceException stops the load part way through.
		/// </summary>
		private void ImportScheduleBTI_BTII(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
		{
			//Schedule BTI and BTII
			if ((ITR7.PartB_TI is object))
			{
				//Schedule BTI
				txtVolContribution.Text = Convert.ToString(ITR7.PartB_TI.VcCorpusSec11);
				// VoluntaryContributions is read without its own null check, and so are
				// TIDeductions, TIAdditions, ProfBusGain, CapGain and IncFromOS below. Once
				// PartB_TI exists, these nested objects must exist too.
				txtVoluntryCorpus.Text = Convert.ToString(ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC);
				txtCorpusDonationUS80G.Text = Convert.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G);
				txtCorpusOtherThan80G.Text = Convert.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G);
				txtPreYrAggrIncome.Text = Convert.ToString(ITR7.PartB_TI.AggregateIncomeUs1112);

				txtApprovalNo.Text = Convert.ToString(ITR7.PartB_TI.AmtForCharitableUs111Number);
				// IsDate guards the conversion. A missing or unparsable date leaves
				// mskApprovalDate holding whatever it had before instead of throwing. A parsed
				// date is rewritten in dd/MM/yyyy form.
				if (Information.IsDate(ITR7.PartB_TI.AmtForCharitableUs111Date))
				{
					mskApprovalDate.Text = Conversions.ToDate(ITR7.PartB_TI.AmtForCharitableUs111Date).ToString("dd/MM/yyyy");
				}
				// The change handler is called directly with null sender and event arguments. It
				// runs here, after the approval number and date are filled and before any
				// deduction field is set.
				sprSchER_Change(null, null);
				txtAmtApplied.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose);
				txtRepaymentOfLoan.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment);
				txtAmtAppliedSpecifiedMode.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode);
				// Only the exact string Y maps to Yes. N, a lower-case y, an empty string or null
				// all show No.
				if (ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag == "Y")
				{
					cboYesno.Text = "Yes";
				}
				else
				{
					cboYesno.Text = "No";
				}
				// Uses the same date handling as the approval date: skipped when IsDate fails,
				// otherwise shown as dd/MM/yyyy.
				if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing))
				{
					mskDate9A.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing).ToString("dd/MM/yyyy");
				}
				txtAmtAccumulatedAmtTotal.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable);
				txtAmtAccumulated112.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2);
				if (ITR7.PartB_TI.TIDeductions.IsForm10Furnished == "Y")
				{
					cbofrm10.Text = "Yes";
				}
				else
				{
					cbofrm10.Text = "No";
				}
				if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10))
				{
					mskfrm10Date.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10).ToString("dd/MM/yyyy");
				}
				txtTotalDed.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.TotalDeductions);
				txtAmtDsllwblUs111RWS40AIA.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA);
				txtIncExp3BUS80G.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.IncExp3BUS80G);
				txtIncExp1BUS80G.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.IncExp1BUS80G);
				txtExmpnotallowIT.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.AnyOthrIncome);
				txtTotalAddition.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.TotalAdditions);
				txt7Total.Text = Convert.ToString(ITR7.PartB_TI.TotalTI);
				txtHPIncome.Text = Convert.ToString(ITR7.PartB_TI.IncomeFromHP);
				txtProfitGains.Text = Convert.ToString(ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
				txtTISTCG15Per.Text = Convert.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
				txtTISTCGApp.Text = Convert.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
				txtTISTCG30Per.Text = Convert.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
				txtTISTCGDTAA.Text = Convert.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
				txtTILTCG10Per.Text = Convert.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per);
				txtTILTCG20Per.Text = Convert.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per);
				txtTILTCGDTAA.Text = Convert.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
				// This box is filled again from PartB_TI2 further down. When both schedules are
				// present, the BTII total is the value left showing.
				txtTotalCapGain.Text = Convert.ToString(ITR7.PartB_TI.CapGain.TotalCapGains);
				txtIncomFromOtherSources.Text = Convert.ToString(ITR7.PartB_TI.IncFromOS.TotIncFromOS);
				txtGrossIncome.Text = Convert.ToString(ITR7.PartB_TI.TotIncNotPart7And11Abv);
				txtIncChargbleTotal.Text = Convert.ToString(ITR7.PartB_TI.GrossIncome);
				txtCurrentYearLoss.Text = Convert.ToString(ITR7.PartB_TI.CurrentYearLoss);
				txtGrossTotalIncome.Text = Convert.ToString(ITR7.PartB_TI.TotalIncome);
				txtSpecialRateIncome.Text = Convert.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
				txtAnonymousDonations.Text = Convert.ToString(ITR7.PartB_TI.DonationsUs115BBC);
				txtIncCharge115BBI.Text = Convert.ToString(ITR7.PartB_TI.IncChargUs115BBIIncld13);
				txtSpecialRateIncome.Text = Convert.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
				txtAggregateBTI17.Text = Convert.ToString(ITR7.PartB_TI.AggIncothSpecInc115BBI);
			}
			if ((ITR7.PartB_TI2 is object))
			{
				//Schedule BTII
				txtExmpIncomeUS1021.Text = Convert.ToString(ITR7.PartB_TI2.TotExemptionUs10_21to29);
				// i is a form-level field, not a local. Every grid loop in this method reuses it
				// as the next free row index, so it must be set back to 0 before each grid.
				i = 0;
				// Setting RowCount to 0 and then to 11 discards rows left from an earlier load.
				// That leaves eleven empty rows for the at most seven exemption lines below.
				sprExmpIncomeUS1021_Sheet1.RowCount = 0;
				sprExmpIncomeUS1021_Sheet1.RowCount = 11;


				// Only amounts that Val reads as greater than zero get a row, and rows are packed
				// with no gaps. The label cell holds the JSON field name as text. For example,
				// suppose only ExemptionUs10_23B is 5000 and ExemptionUs10_29A is 1200: row 0
				// becomes ExemptionUs10_23B with 5000, row 1 becomes ExemptionUs10_29A with 1200,
				// and i ends at 2.
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23A) > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23A";
					// The amount cell receives the Double that Val returns, not the original text.
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23A);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23AAA) > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23AAA";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23AAA);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23B) > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23B";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23B);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EC) > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EC";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EC);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23ED) > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23ED";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23ED);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EE) > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EE";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EE);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_29A) > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_29A";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_29A);
					i++;
				}

				i = 0;
				// The second grid is cleared the same way, to exactly ten rows. That is one row
				// for each of the ten possible entries below, so all of them can be positive
				// without running past the last row.
				sprExmptIncomeUS1023C_Sheet1.RowCount = 0;
				sprExmptIncomeUS1023C_Sheet1.RowCount = 10;
				txtExmptIncomeUS1023C.Text = Convert.ToString(ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47);
			
				// The same rule applies as in the first grid: non-positive amounts are skipped and
				// later entries move up.
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiab) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiab";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiab);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiac) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiac";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiac);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiad) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiad";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiad);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiae) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiae";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiae);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23D) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23D";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23D);
					i++;
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23DA) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23DA";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23DA);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23FB) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23FB";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23FB);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_24) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_24";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_24);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_46) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_46";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_46);
					i++;
				}

				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_47) > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_47";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_47);
					i++;
				}

				txtIncChagbleUS113.Text = Convert.ToString(ITR7.PartB_TI2.IncomeChargeable11_3);
				txtIncChrgbleUS13A.Text = Convert.ToString(ITR7.PartB_TI2.ExemptionUs13_A);
				txtIncChrgbleUS13B.Text = Convert.ToString(ITR7.PartB_TI2.ExemptionUs13_B);
				// These three lines write back into the object passed by ref. Each value is
				// replaced with the text box content parsed by Val, rounded and stored as Int64.
				// Val turns an empty or non-numeric box into 0. Math.Round uses banker's rounding
				// by default, so 2.5 becomes 2 and 3.5 becomes 4. The boxes themselves keep the
				// unrounded text set just above.
				ITR7.PartB_TI2.IncomeChargeable11_3 = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChagbleUS113.Text)));
				ITR7.PartB_TI2.ExemptionUs13_A = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChrgbleUS13A.Text)));
				ITR7.PartB_TI2.ExemptionUs13_B = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChrgbleUS13B.Text)));


				txtt2VoluntaryContributions.Text = Convert.ToString(ITR7.PartB_TI2.VoluntaryContributions);
				txtBt2IncomeFromHP.Text = Convert.ToString(ITR7.PartB_TI2.IncomeFromHP);
				// ProfBusGain, CapGain with its ShortTerm and LongTerm parts, and IncFromOS are
				// dereferenced directly, so they must exist whenever PartB_TI2 does.
				txtt2ProfBusGain.Text = Convert.ToString(ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus);

				txtT2STCG15Per.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per);
				txtT2STCG30Per.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per);
				txtT2STCGApp.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate);
				txtT2STCGDTAA.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA);
				txtT2STCG.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm);

				txtT2LTCG10Per.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per);
				txtT2LTCG20Per.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per);
				txtT2LTCGDTAA.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA);
				txtT2LTCG.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm);
				// This overwrites the total capital gains value already shown from PartB_TI.
				txtTotalCapGain.Text = Convert.ToString(ITR7.PartB_TI2.CapGain.TotalCapGains);
				txtT2OS.Text = Convert.ToString(ITR7.PartB_TI2.IncFromOS.TotIncFromOS);
				txtt2TotIncNotPart7And11Abv.Text = Convert.ToString(ITR7.PartB_TI2.TotIncNotPart7And11Abv);
				txtt2GrossIncome.Text = Convert.ToString(ITR7.PartB_TI2.GrossIncome);
				txtt2CurrentYearLoss.Text = Convert.ToString(ITR7.PartB_TI2.CurrentYearLoss);
				txtt2GrossTotalIncome.Text = Convert.ToString(ITR7.PartB_TI2.GrossTotalIncome);
				txtt2IncChargeableTaxSplRates.Text = Convert.ToString(ITR7.PartB_TI2.IncChargeableTaxSplRates);
				txtNetAgriculturalIncome.Text = Convert.ToString(ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate);
				txtt2AggregateIncome.Text = Convert.ToString(ITR7.PartB_TI2.AggregateIncome);
				txtt2IncChrgbleMaxMarginalRates.Text = Convert.ToString(ITR7.PartB_TI2.IncChrgbleMaxMarginalRates);

			}
			// This block runs only when PartB_TI3 exists and cbo22provisionFlag already shows
			// exactly Yes, so that combo must be set before this method is called. Otherwise the
			// B3 boxes keep their earlier contents.
			if ((ITR7.PartB_TI3 is object) && cbo22provisionFlag.Text == "Yes")
			{
				// Every amount in this block passes through Val before being shown. A missing
				// value, or one Val cannot read, appears as 0 instead of an empty box. Text with a
				// numeric prefix, such as 12abc, shows as 12.
				txtPartB31.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr));
				txtPartB32.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur));
				txtPartB33i.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit));
				txtPartB33ii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow));
				txtPartB33iii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset));
				txtPartB33iv.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri));
				txtPartB33v.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp));
				txtPartB33vi.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40));
				txtPartB33vii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A));
				txtPartB33viii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A));
				txtPartB33ix.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall));
				txttotalPartB33x.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall));

				//B3.4
				txtPartB34i.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI));
				txtPartB34ii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail));
				txtPartB34iii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122));
				txtPartB34iv.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B));
				txtPartB34v.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B));
				txtIncTaxAct.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome));
				txttotalPartB34vi.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions));
				txtPartB35.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114));
				txtSumPartB36.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.SumTotal));
				//B3.7
				txtPartB37i.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP));
				txtPartB37ii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP));
				// ComputationIncChargeable, ExpDisallowed, Additions, IncNotForming and its
				// CapGain parts are all read without checks, so each must be present when this
				// block runs.
				txtT3STCG15Per.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per));
				txtT3STCG30Per.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per));
				txtT3STCGApp.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate));
				txtT3STCGDTAA.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA));
				txtPartB37iiia.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm));

				txtT3LTCG10Per.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per));
				txtT3LTCG20Per.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per));
				txtT3LTCGDTAA.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA));
				txtPartB37iiib.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm));

				txtPartB37iiic.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal));
				txtPartB37iiid.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH));
				txtPartB37iiie.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains));

				txtPartB37iv.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS));
				txtPartB37v.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total));
				//B38
				txtPartB38.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff));

				//B39
				txtPartB39.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotalInc));

				//B310
				txtPartB310.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec));

				//B311
				txtPartB311.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation));

				//B312
				txtPartB312.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI));

				//B313
				txtPartB313.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13));
			}
			// From here on, PartB_TTI, ComputationOfTaxLiability and TaxPayableOnTI are read with
			// no presence check. A return without them throws at this point, after the schedule B
			// controls have already been filled.
			txtNormalRateTax.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates);
			
			txtSplRateTax.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);

			txtTaxOnAnonymousDonations.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC);
			txtTaxIncChargUs115BBI.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI);
			txtTaxOnMaxMarginalRate.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate);
			txtRebate.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc);

			txtTaxPayableOnTotalIncome.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
			txtSurcharge25.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
			txtSurcharge.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable);
			txtTotSurcharge.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
			txtEduCess.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess);
			txtGrossTaxLiability.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);
			// The relief and interest sub-objects are optional. When one is absent its boxes are
			// left untouched, so values from an earlier load can remain.
			if ((ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief is object))
			{
				txtRelief90.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
				txtRelief91.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
				txtTotalRelief.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
			}
			if ((ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay is object))
			{
				txtInt234A.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
				txtInt234B.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
				txtInt234C.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
				txtInt234F.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
				txtTotalInterest.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
			}
			txtNetTaxLiability.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
			txtAggregateLiability.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
			// TaxPaid.TaxesPaid and Refund are likewise required, since they have no null guard.
			txtAdvTaxPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
			txtTDSPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS);
			txtTCSPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS);
			txtSATaxPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
			txtTotalTaxesPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
			txtRefund.Text = Convert.ToString(ITR7.PartB_TTI.Refund.RefundDue);
			txtNetTaxPyblOn115TDInc.Text = Convert.ToString(ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc);

			if ((ITR7.PartB_TTI.Refund.BankAccountDtls is object))
			{
				// IIf returns an object, hence the Convert.ToString, and only an exact Y gives
				// Yes. IIf evaluates both branches, which has no effect here because both are
				// constants.
				cboBankFlag.Text = Convert.ToString(Interaction.IIf(ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "Y", "Yes", "No"));
				if ((ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails is object))
				{
					// The grid is not cleared first, so rows past the last imported account keep
					// whatever they held.
					i = 0;
					foreach (var AddlBank in ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
					{
						// A row is added whenever i reaches the last existing row, which leaves
						// one blank row after the data. For example, a one-row grid receiving two
						// accounts grows to 2 rows at i=0 and to 3 at i=1. Rows 0 and 1 are filled
						// and row 2 stays empty. A grid starting at 0 rows grows in step with the
						// data and ends with no spare row.
						if (i >= (sprSchBA_Sheet1.RowCount - 1))
						{
							sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
						}

						sprSchBA_Sheet1.Cells[i, 0].Text = AddlBank.IFSCCode;
						sprSchBA_Sheet1.Cells[i, 1].Text = AddlBank.BankName;
						sprSchBA_Sheet1.Cells[i, 2].Text = AddlBank.BankAccountNo;
						// Account type is assigned through Value, while the other three columns
						// are assigned through Text.
						sprSchBA_Sheet1.Cells[i, 3].Value = AddlBank.AccountType;
						i++;
					}
				}
				if ((ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails is object))
				{
					// The foreign bank grid follows the same reuse of i, the same growth rule and
					// the same lack of clearing as the domestic grid above.
					i = 0;
					foreach (var ForeignBank in ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
					{
						if (i >= (sprBankForeign_Sheet1.RowCount - 1))
						{
							sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1;
						}

						sprBankForeign_Sheet1.Cells[i, 0].Text = ForeignBank.SWIFTCode;
						sprBankForeign_Sheet1.Cells[i, 1].Text = ForeignBank.BankName;
						sprBankForeign_Sheet1.Cells[i, 2].Text = ForeignBank.CountryCode;
						sprBankForeign_Sheet1.Cells[i, 3].Text = ForeignBank.IBAN;
						i++;
					}
				}
			}
			// This is read outside the BankAccountDtls check, so it is set whenever the load gets
			// this far. Any value other than an exact Y shows No.
			cboYNOutsideIndia.Text = Convert.ToString(Interaction.IIf(ITR7.PartB_TTI.AssetOutsideIndiaFlg == "Y", "Yes", "No"));
		}
	}
}
