using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		private void ImportScheduleBTI_BTII(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
		{
			if (!Information.IsNothing(ITR7.PartB_TI))
			{
				this.txtVolContribution.Text = Conversions.ToString(ITR7.PartB_TI.VcCorpusSec11);
				this.txtVoluntryCorpus.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC);
				this.txtCorpusDonationUS80G.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G);
				this.txtCorpusOtherThan80G.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G);
				this.txtPreYrAggrIncome.Text = Conversions.ToString(ITR7.PartB_TI.AggregateIncomeUs1112);
				this.txtApprovalNo.Text = Conversions.ToString(ITR7.PartB_TI.AmtForCharitableUs111Number);
				if (Information.IsDate(ITR7.PartB_TI.AmtForCharitableUs111Date))
				{
					this.mskApprovalDate.Text = Conversions.ToDate(ITR7.PartB_TI.AmtForCharitableUs111Date).ToString("dd/MM/yyyy");
				}
				this.sprSchER_Change(null, null);
				this.txtAmtApplied.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose);
				this.txtRepaymentOfLoan.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment);
				this.txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode);
				if (Operators.CompareString(ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag, "Y", false) == 0)
				{
					this.cboYesno.Text = "Yes";
				}
				else
				{
					this.cboYesno.Text = "No";
				}
				if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing))
				{
					this.mskDate9A.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing).ToString("dd/MM/yyyy");
				}
				this.txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable);
				this.txtAmtAccumulated112.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2);
				if (Operators.CompareString(ITR7.PartB_TI.TIDeductions.IsForm10Furnished, "Y", false) == 0)
				{
					this.cbofrm10.Text = "Yes";
				}
				else
				{
					this.cbofrm10.Text = "No";
				}
				if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10))
				{
					this.mskfrm10Date.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10).ToString("dd/MM/yyyy");
				}
				this.txtTotalDed.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.TotalDeductions);
				this.txtAmtDsllwblUs111RWS40AIA.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA);
				this.txtIncExp3BUS80G.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncExp3BUS80G);
				this.txtIncExp1BUS80G.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncExp1BUS80G);
				this.txtExmpnotallowIT.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AnyOthrIncome);
				this.txtTotalAddition.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.TotalAdditions);
				this.txt7Total.Text = Conversions.ToString(ITR7.PartB_TI.TotalTI);
				this.txtHPIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncomeFromHP);
				this.txtProfitGains.Text = Conversions.ToString(ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
				this.txtTISTCG15Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
				this.txtTISTCGApp.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
				this.txtTISTCG30Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
				this.txtTISTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
				this.txtTILTCG10Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per);
				this.txtTILTCG20Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per);
				this.txtTILTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
				this.txtTotalCapGain.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.TotalCapGains);
				this.txtIncomFromOtherSources.Text = Conversions.ToString(ITR7.PartB_TI.IncFromOS.TotIncFromOS);
				this.txtGrossIncome.Text = Conversions.ToString(ITR7.PartB_TI.TotIncNotPart7And11Abv);
				this.txtIncChargbleTotal.Text = Conversions.ToString(ITR7.PartB_TI.GrossIncome);
				this.txtCurrentYearLoss.Text = Conversions.ToString(ITR7.PartB_TI.CurrentYearLoss);
				this.txtGrossTotalIncome.Text = Conversions.ToString(ITR7.PartB_TI.TotalIncome);
				this.txtSpecialRateIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
				this.txtAnonymousDonations.Text = Conversions.ToString(ITR7.PartB_TI.DonationsUs115BBC);
				this.txtIncCharge115BBI.Text = Conversions.ToString(ITR7.PartB_TI.IncChargUs115BBIIncld13);
				this.txtSpecialRateIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
				this.txtAggregateBTI17.Text = Conversions.ToString(ITR7.PartB_TI.AggIncothSpecInc115BBI);
			}
			if (!Information.IsNothing(ITR7.PartB_TI2))
			{
				this.txtExmpIncomeUS1021.Text = Conversions.ToString(ITR7.PartB_TI2.TotExemptionUs10_21to29);
				i = 0;
				this.sprExmpIncomeUS1021_Sheet1.RowCount = 0;
				this.sprExmpIncomeUS1021_Sheet1.RowCount = 11;
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23A) > 0d)
				{
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23A";
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23A);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23AAA) > 0d)
				{
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23AAA";
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23AAA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23B) > 0d)
				{
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23B";
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23B);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EC) > 0d)
				{
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EC";
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EC);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23ED) > 0d)
				{
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23ED";
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23ED);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EE) > 0d)
				{
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EE";
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EE);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_29A) > 0d)
				{
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_29A";
					this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_29A);
					i = checked(i + 1);
				}
				i = 0;
				this.sprExmptIncomeUS1023C_Sheet1.RowCount = 0;
				this.sprExmptIncomeUS1023C_Sheet1.RowCount = 10;
				this.txtExmptIncomeUS1023C.Text = Conversions.ToString(ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47);
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiab) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiab";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiab);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiac) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiac";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiac);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiad) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiad";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiad);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiae) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiae";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiae);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23D) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23D";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23D);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23DA) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23DA";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23DA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23FB) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23FB";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23FB);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_24) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_24";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_24);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_46) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_46";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_46);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_47) > 0d)
				{
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_47";
					this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_47);
					i = checked(i + 1);
				}
				this.txtIncChagbleUS113.Text = Conversions.ToString(ITR7.PartB_TI2.IncomeChargeable11_3);
				this.txtIncChrgbleUS13A.Text = Conversions.ToString(ITR7.PartB_TI2.ExemptionUs13_A);
				this.txtIncChrgbleUS13B.Text = Conversions.ToString(ITR7.PartB_TI2.ExemptionUs13_B);
				ITR7.PartB_TI2.IncomeChargeable11_3 = checked((long)Math.Round(Conversion.Val(this.txtIncChagbleUS113.Text)));
				ITR7.PartB_TI2.ExemptionUs13_A = checked((long)Math.Round(Conversion.Val(this.txtIncChrgbleUS13A.Text)));
				ITR7.PartB_TI2.ExemptionUs13_B = checked((long)Math.Round(Conversion.Val(this.txtIncChrgbleUS13B.Text)));
				this.txtt2VoluntaryContributions.Text = Conversions.ToString(ITR7.PartB_TI2.VoluntaryContributions);
				this.txtBt2IncomeFromHP.Text = Conversions.ToString(ITR7.PartB_TI2.IncomeFromHP);
				this.txtt2ProfBusGain.Text = Conversions.ToString(ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus);
				this.txtT2STCG15Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per);
				this.txtT2STCG30Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per);
				this.txtT2STCGApp.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate);
				this.txtT2STCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA);
				this.txtT2STCG.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm);
				this.txtT2LTCG10Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per);
				this.txtT2LTCG20Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per);
				this.txtT2LTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA);
				this.txtT2LTCG.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm);
				this.txtTotalCapGain.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.TotalCapGains);
				this.txtT2OS.Text = Conversions.ToString(ITR7.PartB_TI2.IncFromOS.TotIncFromOS);
				this.txtt2TotIncNotPart7And11Abv.Text = Conversions.ToString(ITR7.PartB_TI2.TotIncNotPart7And11Abv);
				this.txtt2GrossIncome.Text = Conversions.ToString(ITR7.PartB_TI2.GrossIncome);
				this.txtt2CurrentYearLoss.Text = Conversions.ToString(ITR7.PartB_TI2.CurrentYearLoss);
				this.txtt2GrossTotalIncome.Text = Conversions.ToString(ITR7.PartB_TI2.GrossTotalIncome);
				this.txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(ITR7.PartB_TI2.IncChargeableTaxSplRates);
				this.txtNetAgriculturalIncome.Text = Conversions.ToString(ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate);
				this.txtt2AggregateIncome.Text = Conversions.ToString(ITR7.PartB_TI2.AggregateIncome);
				this.txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(ITR7.PartB_TI2.IncChrgbleMaxMarginalRates);
			}
			if (!Information.IsNothing(ITR7.PartB_TI3) && Operators.CompareString(this.cbo22provisionFlag.Text, "Yes", false) == 0)
			{
				this.txtPartB31.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr));
				this.txtPartB32.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur));
				this.txtPartB33i.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit));
				this.txtPartB33ii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow));
				this.txtPartB33iii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset));
				this.txtPartB33iv.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri));
				this.txtPartB33v.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp));
				this.txtPartB33vi.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40));
				this.txtPartB33vii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A));
				this.txtPartB33viii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A));
				this.txtPartB33ix.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall));
				this.txttotalPartB33x.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall));
				this.txtPartB34i.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI));
				this.txtPartB34ii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail));
				this.txtPartB34iii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122));
				this.txtPartB34iv.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B));
				this.txtPartB34v.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B));
				this.txtIncTaxAct.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome));
				this.txttotalPartB34vi.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions));
				this.txtPartB35.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114));
				this.txtSumPartB36.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.SumTotal));
				this.txtPartB37i.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP));
				this.txtPartB37ii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP));
				this.txtT3STCG15Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per));
				this.txtT3STCG30Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per));
				this.txtT3STCGApp.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate));
				this.txtT3STCGDTAA.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA));
				this.txtPartB37iiia.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm));
				this.txtT3LTCG10Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per));
				this.txtT3LTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per));
				this.txtT3LTCGDTAA.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA));
				this.txtPartB37iiib.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm));
				this.txtPartB37iiic.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal));
				this.txtPartB37iiid.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH));
				this.txtPartB37iiie.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains));
				this.txtPartB37iv.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS));
				this.txtPartB37v.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total));
				this.txtPartB38.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff));
				this.txtPartB39.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotalInc));
				this.txtPartB310.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec));
				this.txtPartB311.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation));
				this.txtPartB312.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI));
				this.txtPartB313.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13));
			}
			this.txtNormalRateTax.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates);
			this.txtSplRateTax.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
			this.txtTaxOnAnonymousDonations.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC);
			this.txtTaxIncChargUs115BBI.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI);
			this.txtTaxOnMaxMarginalRate.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate);
			this.txtRebate.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc);
			this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
			this.txtSurcharge25.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
			this.txtSurcharge.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable);
			this.txtTotSurcharge.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
			this.txtEduCess.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess);
			this.txtGrossTaxLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);
			if (!Information.IsNothing(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief))
			{
				this.txtRelief90.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
				this.txtRelief91.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
				this.txtTotalRelief.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
			}
			if (!Information.IsNothing(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay))
			{
				this.txtInt234A.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
				this.txtInt234B.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
				this.txtInt234C.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
				this.txtInt234F.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
				this.txtTotalInterest.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
			}
			this.txtNetTaxLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
			this.txtAggregateLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
			this.txtAdvTaxPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
			this.txtTDSPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS);
			this.txtTCSPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS);
			this.txtSATaxPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
			this.txtTotalTaxesPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
			this.txtRefund.Text = Conversions.ToString(ITR7.PartB_TTI.Refund.RefundDue);
			this.txtNetTaxPyblOn115TDInc.Text = Conversions.ToString(ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc);
			if (!Information.IsNothing(ITR7.PartB_TTI.Refund.BankAccountDtls))
			{
				this.cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", false) == 0, "Yes", "No"));
				if (!Information.IsNothing(ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
				{
					checked
					{
						i = 0;
						var enumerator = ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.GetEnumerator();
						try
						{
							while (enumerator.MoveNext())
							{
								var P = enumerator.Current;
								if (i >= this.sprSchBA_Sheet1.RowCount - 1)
								{
									this.sprSchBA_Sheet1.RowCount += 1;
								}
								this.sprSchBA_Sheet1.Cells[i, 0].Text = P.IFSCCode;
								this.sprSchBA_Sheet1.Cells[i, 1].Text = P.BankName;
								this.sprSchBA_Sheet1.Cells[i, 2].Text = P.BankAccountNo;
								this.sprSchBA_Sheet1.Cells[i, 3].Value = P.AccountType;
								i++;
							}
						}
						finally
						{
							enumerator.Dispose();
						}
					}
				}
				if (!Information.IsNothing(ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
				{
					checked
					{
						i = 0;
						var enumerator2 = ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails.GetEnumerator();
						try
						{
							while (enumerator2.MoveNext())
							{
								var P2 = enumerator2.Current;
								if (i >= this.sprBankForeign_Sheet1.RowCount - 1)
								{
									this.sprBankForeign_Sheet1.RowCount += 1;
								}
								this.sprBankForeign_Sheet1.Cells[i, 0].Text = P2.SWIFTCode;
								this.sprBankForeign_Sheet1.Cells[i, 1].Text = P2.BankName;
								this.sprBankForeign_Sheet1.Cells[i, 2].Text = P2.CountryCode;
								this.sprBankForeign_Sheet1.Cells[i, 3].Text = P2.IBAN;
								i++;
							}
						}
						finally
						{
							enumerator2.Dispose();
						}
					}
				}
			}
			this.cboYNOutsideIndia.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartB_TTI.AssetOutsideIndiaFlg, "Y", false) == 0, "Yes", "No"));
		}
	}
}
