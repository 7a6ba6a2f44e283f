using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR7_25 : Form
{
	private void ImportScheduleBTI_BTII(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
	{
		if (!Information.IsNothing((object)ITR7.PartB_TI))
		{
			txtVolContribution.Text = Conversions.ToString(ITR7.PartB_TI.VcCorpusSec11);
			if (!Information.IsNothing((object)ITR7.PartB_TI.VoluntaryContributions))
			{
				txtVoluntryCorpus.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC);
				txtCorpusDonationUS80G.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G);
				txtCorpusOtherThan80G.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G);
			}
			txtPreYrAggrIncome.Text = Conversions.ToString(ITR7.PartB_TI.AggregateIncomeUs1112);
			txtApprovalNo.Text = Conversions.ToString(ITR7.PartB_TI.AmtForCharitableUs111Number);
			if (Information.IsDate((object)ITR7.PartB_TI.AmtForCharitableUs111Date))
			{
				mskApprovalDate.Text = Conversions.ToDate(ITR7.PartB_TI.AmtForCharitableUs111Date).ToString("dd/MM/yyyy");
			}
			sprSchER_Change(null, null);
			txtAmtApplied.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose);
			txtRepaymentOfLoan.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment);
			txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode);
			if (Operators.CompareString(ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag, "Y", TextCompare: false) == 0)
			{
				cboYesno.Text = "Yes";
			}
			else
			{
				cboYesno.Text = "No";
			}
			if (Information.IsDate((object)ITR7.PartB_TI.TIDeductions.DateOfFurnishing))
			{
				mskDate9A.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing).ToString("dd/MM/yyyy");
			}
			txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable);
			txtAmtAccumulated112.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2);
			if (Operators.CompareString(ITR7.PartB_TI.TIDeductions.IsForm10Furnished, "Y", TextCompare: false) == 0)
			{
				cbofrm10.Text = "Yes";
			}
			else
			{
				cbofrm10.Text = "No";
			}
			if (Information.IsDate((object)ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10))
			{
				mskfrm10Date.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10).ToString("dd/MM/yyyy");
			}
			txtTotalDed.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.TotalDeductions);
			txtIncomeChargeable11B.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncChargeableUs115BBI);
			txtIncomeExemptionUs11.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl.AnonymousDonationVC);
			txtIncomeChargeableUs12.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncChargeableUs12_2);
			txtAmtDsllwblUs111RWS40AIA.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA);
			txtAmtExemption11D2017.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40A3);
			txtIncExp3BUS80G.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncExp3BUS80G);
			txtIncExp1BUS80G.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncExp1BUS80G);
			txtExmpnotallowIT.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AnyOthrIncome);
			txtTotalAddition.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.TotalAdditions);
			txt7Total.Text = Conversions.ToString(ITR7.PartB_TI.TotalTI);
			txtHPIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncomeFromHP);
			txtProfitGains.Text = Conversions.ToString(ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
			txtTISTCG15Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
			txtTISTCGApp.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
			txtTISTCG30Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
			txtTISTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
			txtTILTCG10Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per);
			txtTILTCG20Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per);
			txtTILTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
			txtTotalCapGain.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.TotalCapGains);
			txtIncomFromOtherSources.Text = Conversions.ToString(ITR7.PartB_TI.IncFromOS.TotIncFromOS);
			txtGrossIncome.Text = Conversions.ToString(ITR7.PartB_TI.TotIncNotPart7And11Abv);
			txtIncChargbleTotal.Text = Conversions.ToString(ITR7.PartB_TI.GrossIncome);
			txtCurrentYearLoss.Text = Conversions.ToString(ITR7.PartB_TI.CurrentYearLoss);
			txtGrossTotalIncome.Text = Conversions.ToString(ITR7.PartB_TI.TotalIncome);
			txtSpecialRateIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
			txtAnonymousDonations.Text = Conversions.ToString(ITR7.PartB_TI.DonationsUs115BBC);
			txtIncCharge115BBI.Text = Conversions.ToString(ITR7.PartB_TI.IncChargUs115BBIIncld13);
			txtSpecialRateIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
			txtAggregateBTI17.Text = Conversions.ToString(ITR7.PartB_TI.AggIncothSpecInc115BBI);
		}
		if (!Information.IsNothing((object)ITR7.PartB_TI2))
		{
			txtExmpIncomeUS1021.Text = Conversions.ToString(ITR7.PartB_TI2.TotExemptionUs10_21to29);
			i = 0;
			sprExmpIncomeUS1021_Sheet1.RowCount = 0;
			sprExmpIncomeUS1021_Sheet1.RowCount = 11;
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23A) > 0.0)
			{
				sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23A";
				sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23A);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23AAA) > 0.0)
			{
				sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23AAA";
				sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23AAA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23B) > 0.0)
			{
				sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23B";
				sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23B);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23EC) > 0.0)
			{
				sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23EC";
				sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23EC);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23ED) > 0.0)
			{
				sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23ED";
				sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23ED);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23EE) > 0.0)
			{
				sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23EE";
				sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23EE);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_29A) > 0.0)
			{
				sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_29A";
				sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_29A);
				i = checked(i + 1);
			}
			i = 0;
			sprExmptIncomeUS1023C_Sheet1.RowCount = 0;
			sprExmptIncomeUS1023C_Sheet1.RowCount = 10;
			txtExmptIncomeUS1023C.Text = Conversions.ToString(ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47);
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiab) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23Ciiiab";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiab);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiac) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23Ciiiac";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiac);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiad) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23Ciiiad";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiad);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiae) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23Ciiiae";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23Ciiiae);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23D) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23D";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23D);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23DA) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23DA";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23DA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23FB) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_23FB";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_23FB);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_24) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_24";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_24);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_46) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_46";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_46);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_47) > 0.0)
			{
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = (object)"ExemptionUs10_47";
				sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = (object)Conversion.Val((object)ITR7.PartB_TI2.ExemptionUs10_47);
				i = checked(i + 1);
			}
			txtIncChagbleUS113.Text = Conversions.ToString(ITR7.PartB_TI2.IncomeChargeable11_3);
			txtIncChrgbleUS13A.Text = Conversions.ToString(ITR7.PartB_TI2.ExemptionUs13_A);
			txtIncChrgbleUS13B.Text = Conversions.ToString(ITR7.PartB_TI2.ExemptionUs13_B);
			txtt2VoluntaryContributions.Text = Conversions.ToString(ITR7.PartB_TI2.VoluntaryContributions);
			txtBt2IncomeFromHP.Text = Conversions.ToString(ITR7.PartB_TI2.IncomeFromHP);
			txtt2ProfBusGain.Text = Conversions.ToString(ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus);
			txtT2STCG15Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per);
			txtT2STCG30Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per);
			txtT2STCGApp.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate);
			txtT2STCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA);
			txtT2STCG.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm);
			txtT2LTCG10Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per);
			txtT2LTCG20Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per);
			txtT2LTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA);
			txtT2LTCG.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm);
			txtTotalCapGain.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.TotalCapGains);
			txtT2OS.Text = Conversions.ToString(ITR7.PartB_TI2.IncFromOS.TotIncFromOS);
			txtt2TotIncNotPart7And11Abv.Text = Conversions.ToString(ITR7.PartB_TI2.TotIncNotPart7And11Abv);
			txtt2GrossIncome.Text = Conversions.ToString(ITR7.PartB_TI2.GrossIncome);
			txtt2CurrentYearLoss.Text = Conversions.ToString(ITR7.PartB_TI2.CurrentYearLoss);
			txtt2GrossTotalIncome.Text = Conversions.ToString(ITR7.PartB_TI2.GrossTotalIncome);
			txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(ITR7.PartB_TI2.IncChargeableTaxSplRates);
			txtNetAgriculturalIncome.Text = Conversions.ToString(ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate);
			txtt2AggregateIncome.Text = Conversions.ToString(ITR7.PartB_TI2.AggregateIncome);
			txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(ITR7.PartB_TI2.IncChrgbleMaxMarginalRates);
		}
		if (!Information.IsNothing((object)ITR7.PartB_TI3) && Operators.CompareString(cbo22provisionFlag.Text, "Yes", TextCompare: false) == 0)
		{
			txtPartB31.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr));
			txtPartB32.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur));
			txtPartB33i.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit));
			txtPartB33ii.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow));
			txtPartB33iii.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset));
			txtPartB33iv.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri));
			txtPartB33v.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp));
			txtPartB33vi.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40));
			txtPartB33vii.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A));
			txtPartB33viii.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A));
			txtPartB33ix.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall));
			txttotalPartB33x.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall));
			txtPartB34i.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI));
			txtPartB34ii.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail));
			txtPartB34iii.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122));
			txtPartB34iv.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B));
			txtPartB34v.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B));
			txtIncTaxAct.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome));
			txttotalPartB34vi.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions));
			txtPartB35.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114));
			txtSumPartB36.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.SumTotal));
			txtPartB37i.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP));
			txtPartB37ii.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP));
			txtT3STCG15Per.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per));
			txtT3STCG30Per.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per));
			txtT3STCGApp.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate));
			txtT3STCGDTAA.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA));
			txtPartB37iiia.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm));
			txtT3LTCG10Per.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per));
			txtT3LTCG20Per.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per));
			txtT3LTCGDTAA.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA));
			txtPartB37iiib.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm));
			txtPartB37iiic.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal));
			txtPartB37iiid.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH));
			txtPartB37iiie.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains));
			txtPartB37iv.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS));
			txtPartB37v.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total));
			txtPartB38.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff));
			txtPartB39.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.TotalInc));
			txtPartB310.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec));
			txtPartB311.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation));
			txtPartB312.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI));
			txtPartB313.Text = Conversions.ToString(Conversion.Val((object)ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13));
		}
		txtNormalRateTax.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates);
		txtSplRateTax.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
		txtTaxOnAnonymousDonations.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC);
		txtTaxIncChargUs115BBI.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI);
		txtTaxOnMaxMarginalRate.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate);
		txtRebate.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc);
		txtTaxPayableOnTotalIncome.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
		txtSurcharge25.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
		txtSurcharge.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable);
		txtTotSurcharge.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
		txtEduCess.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess);
		txtGrossTaxLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);
		if (!Information.IsNothing((object)ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief))
		{
			txtRelief90.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
			txtRelief91.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
			txtTotalRelief.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
		}
		if (!Information.IsNothing((object)ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay))
		{
			txtInt234A.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
			txtInt234B.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
			txtInt234C.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
			txtInt234F.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
			txtTotalInterest.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
		}
		txtNetTaxLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
		txtAggregateLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
		txtAdvTaxPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
		txtTDSPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS);
		txtTCSPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS);
		txtSATaxPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
		txtTotalTaxesPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
		txtRefund.Text = Conversions.ToString(ITR7.PartB_TTI.Refund.RefundDue);
		txtNetTaxPyblOn115TDInc.Text = Conversions.ToString(ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc);
		if (!Information.IsNothing((object)ITR7.PartB_TTI.Refund.BankAccountDtls))
		{
			cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", TextCompare: false) == 0, (object)"Yes", (object)"No"));
			if (!Information.IsNothing((object)ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
			{
				i = 0;
				using (List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson>.Enumerator enumerator = ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.GetEnumerator())
				{
					while (enumerator.MoveNext())
					{
						BriteRex.API21.ITR7_25MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson current = enumerator.Current;
						if (i >= checked(sprSchBA_Sheet1.RowCount - 1))
						{
							SheetView sheetView = sprSchBA_Sheet1;
							sheetView.RowCount = checked(sheetView.RowCount + 1);
						}
						sprSchBA_Sheet1.Cells[i, 0].Text = current.IFSCCode;
						sprSchBA_Sheet1.Cells[i, 1].Text = current.BankName;
						sprSchBA_Sheet1.Cells[i, 2].Text = current.BankAccountNo;
						sprSchBA_Sheet1.Cells[i, 3].Value = (object)current.AccountType;
						sprSchBA_Sheet1.Cells[i, 4].Value = (object)current.UseForRefund;
						i = checked(i + 1);
					}
				}
			}
			if (!Information.IsNothing((object)ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
			{
				i = 0;
				using (List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson>.Enumerator enumerator2 = ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails.GetEnumerator())
				{
					while (enumerator2.MoveNext())
					{
						BriteRex.API21.ITR7_25MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson current2 = enumerator2.Current;
						if (i >= checked(sprBankForeign_Sheet1.RowCount - 1))
						{
							SheetView sheetView = sprBankForeign_Sheet1;
							sheetView.RowCount = checked(sheetView.RowCount + 1);
						}
						sprBankForeign_Sheet1.Cells[i, 0].Text = current2.SWIFTCode;
						sprBankForeign_Sheet1.Cells[i, 1].Text = current2.BankName;
						sprBankForeign_Sheet1.Cells[i, 2].Text = current2.CountryCode;
						sprBankForeign_Sheet1.Cells[i, 3].Text = current2.IBAN;
						i = checked(i + 1);
					}
				}
			}
		}
		cboYNOutsideIndia.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartB_TTI.AssetOutsideIndiaFlg, "Y", TextCompare: false) == 0, (object)"Yes", (object)"No"));
	}
}
