/*
 * Copies a deserialized return object into the form's controls, one schedule at a time. Amounts go
 * into text boxes as text, yes/no flags become "Yes" or "No" combo choices, dates are reformatted
 * for masked boxes, and repeating data goes into FarPoint Spread sheets. Every figure, totals
 * included, is shown exactly as it arrives and none is recalculated here. The row counter i is a
 * form-level field shared by every grid loop, so each block resets it before use. The B-TI3 block
 * depends on cbo22provisionFlag already reading "Yes", so that combo must be set before this
 * import runs.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using Newtonsoft.Json;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills the form from ITR7 in a fixed order: B-TI, then B-TI2, then B-TI3, then B-TTI.
		/// Each of the first three sections is skipped when it is null, and its controls then keep
		/// whatever they held before. PartB_TTI and its ComputationOfTaxLiability, TaxPaid and
		/// Refund parts are read without a check, so they must always be present. The object is
		/// passed by ref but is only read, never assigned.
		/// </summary>
		private void ImportScheduleBTI_BTII(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			//---- B-TI  --------------------------

			if (!(ITR7.PartB_TI is null))
			{
				// Every amount goes through Convert.ToString, so each box shows the value's
				// general current-culture text with no digit grouping added.
				txtVolContribution.Text =Convert.ToString( ITR7.PartB_TI.VcCorpusSec11 );
				// VoluntaryContributions is optional inside B-TI; when it is null the three corpus
				// boxes keep their earlier text.
				if (!(ITR7.PartB_TI.VoluntaryContributions is null))
				{
					txtVoluntryCorpus.Text = Convert.ToString(ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC );
					txtCorpusDonationUS80G.Text =Convert.ToString( ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G );
					txtCorpusOtherThan80G.Text = Convert.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G );
				}


				txtPreYrAggrIncome.Text = Convert.ToString(ITR7.PartB_TI.AggregateIncomeUs1112 );

				txtApprovalNo.Text = Convert.ToString(ITR7.PartB_TI.AmtForCharitableUs111Number );
				// Information.IsDate accepts a DateTime or text that parses as a date. Anything
				// else, including null, leaves the masked box untouched rather than clearing it.
				if (Information.IsDate( ITR7.PartB_TI.AmtForCharitableUs111Date )) {
					// The custom format puts the day first to match the mask. The slashes in it
					// are replaced by the current culture's date separator, and Convert.ToDateTime
					// also parses text using the current culture.
					mskApprovalDate.Text =Convert.ToDateTime(ITR7.PartB_TI.AmtForCharitableUs111Date ).ToString("dd/MM/yyyy");
				}
				// Runs the sprSchER change handler directly, with null sender and event arguments.
				// It runs after the B-TI income fields above are in place and before the deduction
				// fields below are filled.
				sprSchER_Change(null, null);
				// BTI2
				txtAmtApplied.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose );
				txtRepaymentOfLoan.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment );
				txtAmtAppliedSpecifiedMode.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode );
				// Only the exact string "Y" selects "Yes"; "N", lower-case "y", empty text and
				// null all select "No".
				if (ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag == "Y" ) {
					cboYesno.Text = "Yes";
				}
				else {
					cboYesno.Text = "No";
				}
				// The date of furnishing follows the same rule as the approval date: it is shown
				// only when it parses as a date.
				if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing )) {
					mskDate9A.Text =Convert.ToDateTime( ITR7.PartB_TI.TIDeductions.DateOfFurnishing ).ToString("dd/MM/yyyy");
				}
				txtAmtAccumulatedAmtTotal.Text =Convert.ToString(ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable );
				txtAmtAccumulated112.Text =Convert.ToString( ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2 );
				// Same mapping as the flag above: any value other than "Y" shows as "No".
				if (ITR7.PartB_TI.TIDeductions.IsForm10Furnished == "Y" ) {
					cbofrm10.Text = "Yes";
				}
				else {
					cbofrm10.Text = "No";
				}
				if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10 )) {
					mskfrm10Date.Text = Convert.ToDateTime(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10 ).ToString("dd/MM/yyyy");
				}
				// TotalDeductions is shown as supplied, not as the sum of the deduction boxes
				// above, so any mismatch in the source appears unchanged on the form.
				txtTotalDed.Text = Convert.ToString(ITR7.PartB_TI.TIDeductions.TotalDeductions );
				// BTI2 Addition to income
				txtIncomeChargeable11B.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.IncChargeableUs115BBI );
				// The anonymous-donation figure comes from the nested ExemptionUs11_13Dtl object,
				// one level deeper than the other additions.
				txtIncomeExemptionUs11.Text =Convert.ToString( ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl.AnonymousDonationVC );
				txtIncomeChargeableUs12.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.IncChargeableUs12_2 );
				txtAmtDsllwblUs111RWS40AIA.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA );
				txtAmtExemption11D2017.Text =Convert.ToString( ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40A3 );
				txtIncExp3BUS80G.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.IncExp3BUS80G );
				txtIncExp1BUS80G.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.IncExp1BUS80G );
				txtExmpnotallowIT.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.AnyOthrIncome );
				txtTotalAddition.Text = Convert.ToString(ITR7.PartB_TI.TIAdditions.TotalAdditions );
				txt7Total.Text =Convert.ToString( ITR7.PartB_TI.TotalTI);

				txtHPIncome.Text = Convert.ToString(ITR7.PartB_TI.IncomeFromHP);
				txtProfitGains.Text = Convert.ToString(ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
				txtTISTCGApp.Text = Convert.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
				txtTISTCG30Per.Text = Convert.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
				txtTISTCGDTAA.Text = Convert.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
				txtTILTCGDTAA.Text = Convert.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
				txtTotalCapGain.Text = Convert.ToString(ITR7.PartB_TI.CapGain.TotalCapGains);
				txtIncomFromOtherSources.Text = Convert.ToString(ITR7.PartB_TI.IncFromOS.TotIncFromOS);
				txtGrossIncome.Text = Convert.ToString(ITR7.PartB_TI.TotIncNotPart7And11Abv);
				// GrossIncome goes to txtIncChargbleTotal and TotalIncome goes to
				// txtGrossTotalIncome. Follow this mapping rather than the names when adding
				// fields.
				txtIncChargbleTotal.Text = Convert.ToString(ITR7.PartB_TI.GrossIncome);
				txtCurrentYearLoss.Text= Convert.ToString(ITR7.PartB_TI.CurrentYearLoss);
				txtGrossTotalIncome.Text = Convert.ToString(ITR7.PartB_TI.TotalIncome);
				txtSpecialRateIncome.Text = Convert.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
				txtAnonymousDonations.Text = Convert.ToString(ITR7.PartB_TI.DonationsUs115BBC);
				txtIncCharge115BBI.Text = Convert.ToString(ITR7.PartB_TI.IncChargUs115BBIIncld13);
				txtSpecialRateIncome.Text = Convert.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
				txtAggregateBTI17.Text = Convert.ToString(ITR7.PartB_TI.AggIncothSpecInc115BBI);
			}
			// B-TI2 is handled independently of B-TI, so a return may carry either section, both
			// or neither.
			if (!(ITR7.PartB_TI2 is null))
			{
				txtExmpIncomeUS1021.Text =Convert.ToString( ITR7.PartB_TI2.TotExemptionUs10_21to29 );
				// i is a form-level field rather than a local, so it must be reset here. It ends
				// each grid holding the number of rows written.
				i = 0;
				// Dropping to zero rows first discards what an earlier import put in the sheet.
				// The 11 rows then leave room for all seven candidate exemptions below.
				sprExmpIncomeUS1021_Sheet1.RowCount = 0;
				sprExmpIncomeUS1021_Sheet1.RowCount = 11;

				// Each exemption is listed only when it is above zero, and rows are packed with no
				// gaps. For example, if only 23A and 23EE are positive they land in rows 0 and 1,
				// and rows 2 to 10 stay blank. Column 0 holds the property name as a label and
				// column 1 holds the amount as a double.
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23A  > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23A";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23A  ;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23AAA > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23AAA";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23AAA;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23B > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23B";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23B ;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23EC > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EC";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23EC;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23ED > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23ED";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23ED;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23EE > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EE";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23EE;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_29A > 0)
				{
					sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_29A";
					sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_29A;
					i  = i + 1;
				}


				// Same compacting scheme for the second exemption grid. Its ten candidate
				// properties exactly fill the ten rows, so i can reach 10 but never indexes past
				// row 9.
				i = 0;
				sprExmptIncomeUS1023C_Sheet1.RowCount = 0;
				sprExmptIncomeUS1023C_Sheet1.RowCount = 10;
				// The total box takes TotExemptionUs10_23Cto10_47 from the source and is not
				// summed from the grid rows.
				txtExmptIncomeUS1023C.Text = Convert.ToString(ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47 );
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiab > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiab";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiab ;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiac  > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiac";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiac ;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiad > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiad";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiad ;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiae > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiae";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23Ciiiae ;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23D > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23D";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23D;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23DA > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23DA";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23DA;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_23FB > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23FB";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_23FB;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_24 > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_24";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_24;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_46 > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_46";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_46;
					i  = i + 1;
				}
				if ((double)ITR7.PartB_TI2.ExemptionUs10_47 > 0)
				{
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_47";
					sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (double)ITR7.PartB_TI2.ExemptionUs10_47;
					i  = i + 1;
				}
				// ProfBusGain, CapGain with its ShortTerm and LongTerm parts, and IncFromOS are
				// read below without null checks, so B-TI2 must include them.
				txtIncChagbleUS113.Text = Convert.ToString(ITR7.PartB_TI2.IncomeChargeable11_3 );
				txtIncChrgbleUS13A.Text =Convert.ToString(ITR7.PartB_TI2.ExemptionUs13_A );
				txtIncChrgbleUS13B.Text =Convert.ToString(ITR7.PartB_TI2.ExemptionUs13_B );
				txtt2VoluntaryContributions.Text =Convert.ToString(ITR7.PartB_TI2.VoluntaryContributions );
				txtBt2IncomeFromHP.Text =Convert.ToString(ITR7.PartB_TI2.IncomeFromHP );
				txtt2ProfBusGain.Text =Convert.ToString(ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus );
				txtT2STCG30Per.Text =Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per );
				txtT2STCGApp.Text =Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate );
				txtT2STCGDTAA.Text =Convert.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA );
				txtT2STCG.Text =Convert.ToString( ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm );

				txtT2LTCGDTAA.Text =Convert.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA );
				txtT2LTCG.Text =Convert.ToString( ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm );
				// txtTotalCapGain was also filled from B-TI. When both sections are present, this
				// later B-TI2 value is the one left on the form.
				txtTotalCapGain.Text = Convert.ToString( ITR7.PartB_TI2.CapGain.TotalCapGains);
				txtT2OS.Text =Convert.ToString(ITR7.PartB_TI2.IncFromOS.TotIncFromOS );
				txtt2TotIncNotPart7And11Abv.Text =Convert.ToString(ITR7.PartB_TI2.TotIncNotPart7And11Abv );
				txtt2GrossIncome.Text =Convert.ToString(ITR7.PartB_TI2.GrossIncome );
				txtt2CurrentYearLoss.Text =Convert.ToString(ITR7.PartB_TI2.CurrentYearLoss );
				txtt2GrossTotalIncome.Text = Convert.ToString(ITR7.PartB_TI2.GrossTotalIncome );
				txtt2IncChargeableTaxSplRates.Text =Convert.ToString(ITR7.PartB_TI2.IncChargeableTaxSplRates );
				txtNetAgriculturalIncome.Text =Convert.ToString( ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate );
				txtt2AggregateIncome.Text =Convert.ToString(ITR7.PartB_TI2.AggregateIncome );
				txtt2IncChrgbleMaxMarginalRates.Text =Convert.ToString( ITR7.PartB_TI2.IncChrgbleMaxMarginalRates );

			}
			// B-TI3 is loaded only while cbo22provisionFlag shows exactly "Yes". If the combo
			// reads anything else when this runs, the section is ignored even when present, and
			// its boxes keep their old text.
			if (!(ITR7.PartB_TI3 is null) && cbo22provisionFlag.Text == "Yes")
			{
				// Unlike the other sections, each amount here passes through Conversion.Val first,
				// which reads the leading number from the value's text and yields a double. So
				// "12abc" shows as 12, and text with no leading digits shows as 0.
				txtPartB31.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr));
				txtPartB32.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur));
				txtPartB33i.Text = Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit));
				txtPartB33ii.Text = Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow)) ;
				txtPartB33iii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset));
				txtPartB33iv.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri));
				txtPartB33v.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp));
				txtPartB33vi.Text =Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40));
				txtPartB33vii.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A));
				txtPartB33viii.Text =Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A));
				txtPartB33ix.Text = Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall));
				// TotExpDisall is the supplied total, not a sum of the disallowed items above it.
				txttotalPartB33x.Text = Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall));
				txtPartB34i.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI));
				txtPartB34ii.Text = Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail));
				txtPartB34iii.Text =Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122));
				txtPartB34iv.Text =Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B));
				txtPartB34v.Text =Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B));
				txtIncTaxAct.Text =Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome));
				// TotAdditions is likewise taken as supplied rather than added up from the five
				// addition boxes.
				txttotalPartB34vi.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions));
				txtPartB35.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114));
				txtSumPartB36.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.SumTotal));
				txtPartB37i.Text =Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP));
				txtPartB37ii.Text =Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP));
				txtT3STCG30Per.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per));
				txtT3STCGApp.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate));
				txtT3STCGDTAA.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA));
				txtPartB37iiia.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm));
				txtT3LTCGDTAA.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA));
				txtPartB37iiib.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm));
				txtPartB37iiic.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal));
				txtPartB37iiid.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH));
				txtPartB37iiie.Text = Convert.ToString(Conversion.Val (ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains));
				txtPartB37iv.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS));
				txtPartB37v.Text = Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total));
				txtPartB38.Text = Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff));
				txtPartB39.Text = Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotalInc));
				txtPartB310.Text =Convert.ToString( Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec));
				txtPartB311.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation));
				txtPartB312.Text = Convert.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI));
				txtPartB313.Text =Convert.ToString (Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13));
			}
			//---- B-TTI  --------------------------
			//1.
			txtNormalRateTax.Text =Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates );
			// B-TTI, which starts just above, is read with no null check on PartB_TTI,
			// ComputationOfTaxLiability or TaxPayableOnTI. Every return passed here must carry
			// them, or the import throws at this point.
			txtSplRateTax.Text =Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates );
			txtTaxOnAnonymousDonations.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC );
			txtTaxIncChargUs115BBI.Text =Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI );
			txtTaxOnMaxMarginalRate.Text =Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate );
			txtRebate.Text =Convert.ToString( ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc );
			txtTaxPayableOnTotalIncome.Text = Convert.ToString( ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc );
			//2.
			txtSurcharge25.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI );
			txtSurcharge.Text =Convert.ToString( ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable );
			txtTotSurcharge.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge );
			txtEduCess.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess );
			txtGrossTaxLiability.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability );
			//3.
			if (!(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief is null))
			{
				// TaxRelief is optional; when it is null the three relief boxes keep their earlier
				// text.
				txtRelief90.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
				txtRelief91.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
				txtTotalRelief.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
			}
			//4.
			if (!(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay is null))
			{
				// IntrstPay is optional in the same way; when it is null the interest boxes,
				// including the late-filing fee box, are left as they were.
				txtInt234A.Text =Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A );
				txtInt234B.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B );
				txtInt234C.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C );
				txtInt234F.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F );
				txtTotalInterest.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay );
			}
			//5.
			txtNetTaxLiability.Text = Convert.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability );
			//6.
			txtAggregateLiability.Text = Convert.ToString( ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability );
			//7.
			txtAdvTaxPaid.Text =Convert.ToString( ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax );
			// TaxesPaid is read without a null check. TotalTaxesPaid is shown as supplied rather
			// than summed from the four payment boxes.
			txtTDSPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS );
			txtTCSPaid.Text = Convert.ToString( ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS );
			txtSATaxPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax );
			txtTotalTaxesPaid.Text = Convert.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid );
			//8.
			txtRefund.Text = Convert.ToString(ITR7.PartB_TTI.Refund.RefundDue );
			//9.
			txtNetTaxPyblOn115TDInc.Text = Convert.ToString(ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc );
			//10.
			if (!(ITR7.PartB_TTI.Refund.BankAccountDtls is null))
			{
				// Interaction.IIf returns an object, hence the Convert.ToString. Any BankDtlsFlag
				// other than "Y" shows as "No".
				cboBankFlag.Text = Convert.ToString((Interaction.IIf(ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "Y", "Yes", "No")));
				if (!(ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails is null))
				{
					i = 0;
					// Items are written from row 0 in list order.
					foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson item in ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
					{
						// The sheet grows by one row whenever the next row to write is its last
						// one, so a spare blank row always follows the data. For example, starting
						// from one row, the first item grows it to two and writes row 0, and the
						// second grows it to three and writes row 1. The sheet is not cleared
						// first, so rows beyond the imported list keep any earlier content.
						if (i >= sprSchBA_Sheet1.RowCount - 1)
						{
							sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
						}
						// Columns are addressed through the clsBankDetails.ColItems enum cast to
						// int, so reordering that enum changes where each value lands.
						sprSchBA_Sheet1.Cells[i, (int)clsBankDetails.ColItems.IFSC].Text = item.IFSCCode;
						sprSchBA_Sheet1.Cells[i, (int)clsBankDetails.ColItems.Name].Text = item.BankName;
						sprSchBA_Sheet1.Cells[i, (int)clsBankDetails.ColItems.AccNo].Text = item.BankAccountNo;
						// Account type and the refund choice are set through Value rather than
						// Text, leaving their interpretation to the cell type of those columns.
						sprSchBA_Sheet1.Cells[i, (int)clsBankDetails.ColItems.AccType].Value = item.AccountType;
						sprSchBA_Sheet1.Cells[i, (int)clsBankDetails.ColItems.RefundFlg].Value = item.UseForRefund;
						i += 1;
					}
				}
				if (!(ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails is null))
				{
					// The foreign-bank grid restarts i at 0 and uses the same grow-by-one rule
					// against its own sheet, with columns taken from the FColVals enum.
					i = 0;
					foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson item in ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
					{
						if (i >= sprBankForeign_Sheet1.RowCount - 1)
						{
							sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1;
						}
						sprBankForeign_Sheet1.Cells[i,(int)clsBankDetails.FColVals.SWIFTCode].Text= item.SWIFTCode ;
						sprBankForeign_Sheet1.Cells[i,(int)clsBankDetails.FColVals.Bankname ].Text= item.BankName;
						sprBankForeign_Sheet1.Cells[i,(int)clsBankDetails.FColVals.Country ].Text= item.CountryCode;
						sprBankForeign_Sheet1.Cells[i, (int)clsBankDetails.FColVals.Iban].Text = item.IBAN;
						i += 1;
					}
				}
			}
			//11.
			cboYNOutsideIndia.Text = Convert.ToString(Interaction.IIf((ITR7.PartB_TTI.AssetOutsideIndiaFlg == "Y"), "Yes", "No" ));
		}
	}
}
