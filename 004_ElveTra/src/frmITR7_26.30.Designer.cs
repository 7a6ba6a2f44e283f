using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
        private void GenerteScheduleBTI_BTII(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson partBTI;
            BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI2Json partBTI2;
            BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.VoluntaryContributionsJson voluntaryContributions;
            BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.TIDeductionsJson tideductions;
            BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson tiAdit;
            BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson.ExemptionUs11_13DtlJson exem11;
            if (blnPartBTIB2 == false)
            {
                ITR7.PartB_TI = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson();
                partBTI = ITR7.PartB_TI;
                partBTI.VcCorpusSec11 = checked((long)Math.Round(Conversion.Val(this.txtVolContribution.Text)));
                partBTI.VoluntaryContributions = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.VoluntaryContributionsJson();
                voluntaryContributions = partBTI.VoluntaryContributions;
                voluntaryContributions.TotIncFromVC = checked((long)Math.Round(Conversion.Val(this.txtVoluntryCorpus.Text)));
                voluntaryContributions.CorpusDonationUS80G = checked((long)Math.Round(Conversion.Val(this.txtCorpusDonationUS80G.Text)));
                voluntaryContributions.CorpusOtherThan80G = checked((long)Math.Round(Conversion.Val(this.txtCorpusOtherThan80G.Text)));
                partBTI.AggregateIncomeUs1112 = checked((long)Math.Round(Conversion.Val(this.txtPreYrAggrIncome.Text)));
                partBTI.AmtForCharitableUs111 = checked((long)Math.Round(Conversion.Val(this.txtAmtExemption11C.Text)));
                partBTI.AmtForCharitableUs111Number = checked((long)Math.Round(Conversion.Val(this.txtApprovalNo.Text)));
                if (Information.IsDate(this.mskApprovalDate.Text))
                {
                    partBTI.AmtForCharitableUs111Date = Conversions.ToDate(this.mskApprovalDate.Text).ToString("yyyy-MM-dd");
                }
                partBTI.TIDeductions = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.TIDeductionsJson();
                tideductions = partBTI.TIDeductions;
                tideductions.AmtAppliedtForCharitablePurpose = checked((long)Math.Round(Conversion.Val(this.txtAmtApplied.Text)));
                tideductions.AmtAppForCharitablePurposeRepayment = checked((long)Math.Round(Conversion.Val(this.txtRepaymentOfLoan.Text)));
                tideductions.AmtAppliedSpecifiedMode = checked((long)Math.Round(Conversion.Val(this.txtAmtAppliedSpecifiedMode.Text)));
                tideductions.AmtDeemedForCharitable = checked((long)Math.Round(Conversion.Val(this.txtAmtDeemedToBeApplied.Text)));
                tideductions.ExercisedBfDueDateFlag = Operators.CompareString(this.cboYesno.Text, "Yes", false) == 0 ? "Y" : "N";
                if (Information.IsDate(this.mskDate9A.Text))
                {
                    tideductions.DateOfFurnishing = Conversions.ToDate(this.mskDate9A.Text).ToString("yyyy-MM-dd");
                }
                tideductions.AmtAccumulatedForCharitable = checked((long)Math.Round(Conversion.Val(this.txtAmtAccumulatedAmtTotal.Text)));
                tideductions.AmtFulfilledUs11_2 = checked((long)Math.Round(Conversion.Val(this.txtAmtAccumulated112.Text)));
                tideductions.IsForm10Furnished = Operators.CompareString(this.cbofrm10.Text, "Yes", false) == 0 ? "Y" : "N";
                if (Information.IsDate(this.mskfrm10Date.Text))
                {
                    tideductions.DateOfFurnishingForm10 = Conversions.ToDate(this.mskfrm10Date.Text).ToString("yyyy-MM-dd");
                }
                partBTI.IncToBeApplied = checked((long)Math.Round(Conversion.Val(this.txtCorpusNotExemption.Text)));
                tideductions.TotalDeductions = checked((long)Math.Round(Conversion.Val(this.txtTotalDed.Text)));
                partBTI.TIAdditions = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson();
                tiAdit = partBTI.TIAdditions;
                tiAdit.IncChargeableUs115BBI = checked((long)Math.Round(Conversion.Val(this.txtIncomeChargeable11B.Text)));
                tiAdit.ExemptionUs11_13Dtl = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson.ExemptionUs11_13DtlJson();
                exem11 = tiAdit.ExemptionUs11_13Dtl;
                exem11.AnonymousDonationVC = checked((long)Math.Round(Conversion.Val(this.txtIncomeExemptionUs11.Text)));
                tiAdit.IncChargeableUs12_2 = checked((long)Math.Round(Conversion.Val(this.txtIncomeChargeableUs12.Text)));
                tiAdit.AmtDsllwblUs111RWS40AIA = checked((long)Math.Round(Conversion.Val(this.txtAmtDsllwblUs111RWS40AIA.Text)));
                tiAdit.AmtDsllwblUs111RWS40A3 = checked((long)Math.Round(Conversion.Val(this.txtAmtExemption11D2017.Text)));
                tiAdit.IncExp3BUS80G = checked((long)Math.Round(Conversion.Val(this.txtIncExp3BUS80G.Text)));
                tiAdit.IncExp1BUS80G = checked((long)Math.Round(Conversion.Val(this.txtIncExp1BUS80G.Text)));
                tiAdit.AnyOthrIncome = checked((long)Math.Round(Conversion.Val(this.txtExmpnotallowIT.Text)));
                tiAdit.TotalAdditions = checked((long)Math.Round(Conversion.Val(this.txtTotalAddition.Text)));
                partBTI.IncChargeableUs11_4 = checked((long)Math.Round(Conversion.Val(this.txtBusinessTrustIncome.Text)));
                partBTI.TotalTI = checked((long)Math.Round(Conversion.Val(this.txt7Total.Text)));
                partBTI.IncomeFromHP = checked((long)Math.Round(Conversion.Val(this.txtHPIncome.Text)));
                partBTI.ProfBusGain = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.ProfBusGainJson();
                partBTI.ProfBusGain.ProfGainNoSpecBus = checked((long)Math.Round(Conversion.Val(this.txtProfitGains.Text)));
                partBTI.CapGain = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.CapGainJson();
                partBTI.CapGain.ShortTerm = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.CapGainJson.ShortTermJson();
                partBTI.CapGain.ShortTerm.ShortTerm20Per = checked((long)Math.Round(Conversion.Val(this.txtTISTCG20Per.Text)));
                partBTI.CapGain.ShortTerm.ShortTermAppRate = checked((long)Math.Round(Conversion.Val(this.txtTISTCGApp.Text)));
                partBTI.CapGain.ShortTerm.ShortTerm30Per = checked((long)Math.Round(Conversion.Val(this.txtTISTCG30Per.Text)));
                partBTI.CapGain.ShortTerm.ShortTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(this.txtTISTCGDTAA.Text)));
                partBTI.CapGain.ShortTerm.TotalShortTerm = checked((long)Math.Round(Conversion.Val(this.txtShortTerm.Text)));
                partBTI.CapGain.LongTerm = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.CapGainJson.LongTermJson();
                partBTI.CapGain.LongTerm.LongTerm12_5Per = checked((long)Math.Round(Conversion.Val(this.txtTILTCG125Per.Text)));
                partBTI.CapGain.LongTerm.LongTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(this.txtTILTCGDTAA.Text)));
                partBTI.CapGain.LongTerm.TotalLongTerm = checked((long)Math.Round(Conversion.Val(this.txtLongTerm.Text)));
                partBTI.CapGain.ShortTermLongTermTotal = checked((long)Math.Round(Conversion.Val(this.txtTotalCapGain.Text)));
                partBTI.CapGain.CapGains30Per115BBH = checked((long)Math.Round(Conversion.Val(this.txtpartB1CGd.Text)));
                partBTI.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(this.txtPartB1CGe.Text)));
                partBTI.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(this.txtTotalCapGain.Text)));
                partBTI.IncFromOS = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TIJson.IncFromOSJson();
                partBTI.IncFromOS.TotIncFromOS = checked((long)Math.Round(Conversion.Val(this.txtIncomFromOtherSources.Text)));
                partBTI.TotIncNotPart7And11Abv = checked((long)Math.Round(Conversion.Val(this.txtGrossIncome.Text)));
                partBTI.GrossIncome = checked((long)Math.Round(Conversion.Val(this.txtIncChargbleTotal.Text)));
                partBTI.CurrentYearLoss = checked((long)Math.Round(Conversion.Val(this.txtCurrentYearLoss.Text)));
                partBTI.TotalIncome = checked((long)Math.Round(Conversion.Val(this.txtGrossTotalIncome.Text)));
                partBTI.IncChargeableTaxSplRates = checked((long)Math.Round(Conversion.Val(this.txtSpecialRateIncome.Text)));
                partBTI.DonationsUs115BBC = checked((long)Math.Round(Conversion.Val(this.txtAnonymousDonations.Text)));
                partBTI.IncChargUs115BBIIncld13 = checked((long)Math.Round(Conversion.Val(this.txtIncCharge115BBI.Text)));
                partBTI.AggIncothSpecInc115BBI = checked((long)Math.Round(Conversion.Val(this.txtAggregateBTI17.Text)));
            }
            else
            {
                ITR7.PartB_TI2 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI2Json();
                partBTI2 = ITR7.PartB_TI2;
                partBTI2.TotExemptionUs10_21to29 = checked((long)Math.Round(Conversion.Val(this.txtExmpIncomeUS1021.Text)));
                int num = checked(this.sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1);
                for (i = 0;
                     i <= num;
                     i = checked(i + 1))
                {
                    object type = this.sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value;
                    if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs1021", false))
                    {
                        partBTI2.ExemptionUs1021 = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs10_23A", false))
                    {
                        partBTI2.ExemptionUs10_23A = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs10_23AAA", false))
                    {
                        partBTI2.ExemptionUs10_23AAA = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs10_23B", false))
                    {
                        partBTI2.ExemptionUs10_23B = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs10_23EC", false))
                    {
                        partBTI2.ExemptionUs10_23EC = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs10_23ED", false))
                    {
                        partBTI2.ExemptionUs10_23ED = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs10_23EE", false))
                    {
                        partBTI2.ExemptionUs10_23EE = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type, "ExemptionUs10_29A", false))
                    {
                        partBTI2.ExemptionUs10_29A = checked((long)Math.Round(Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                }

                partBTI2.TotExemptionUs10_23Cto10_47 = checked((long)Math.Round(Conversion.Val(this.txtExmptIncomeUS1023C.Text)));
                int num2 = checked(this.sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
                for (i = 0;
                     i <= num2;
                     i = checked(i + 1))
                {
                    object type2 = this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value;
                    if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_23Ciiiab", false))
                    {
                        partBTI2.ExemptionUs10_23Ciiiab = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_23Ciiiac", false))
                    {
                        partBTI2.ExemptionUs10_23Ciiiac = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_23Ciiiad", false))
                    {
                        partBTI2.ExemptionUs10_23Ciiiad = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_23Ciiiae", false))
                    {
                        partBTI2.ExemptionUs10_23Ciiiae = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_23D", false))
                    {
                        partBTI2.ExemptionUs10_23D = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_23DA", false))
                    {
                        partBTI2.ExemptionUs10_23DA = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_23FB", false))
                    {
                        partBTI2.ExemptionUs10_23FB = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_24", false))
                    {
                        partBTI2.ExemptionUs10_24 = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_46", false))
                    {
                        partBTI2.ExemptionUs10_46 = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(type2, "ExemptionUs10_47", false))
                    {
                        partBTI2.ExemptionUs10_47 = checked((long)Math.Round(Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                }

                partBTI2.IncomeChargeable11_3 = checked((long)Math.Round(Conversion.Val(this.txtIncChagbleUS113.Text)));
                partBTI2.ExemptionUs13_A = checked((long)Math.Round(Conversion.Val(this.txtIncChrgbleUS13A.Text)));
                partBTI2.ExemptionUs13_B = checked((long)Math.Round(Conversion.Val(this.txtIncChrgbleUS13B.Text)));
                partBTI2.VoluntaryContributions = checked((long)Math.Round(Conversion.Val(this.txtt2VoluntaryContributions.Text)));
                partBTI2.IncomeFromHP = checked((long)Math.Round(Conversion.Val(this.txtBt2IncomeFromHP.Text)));
                partBTI2.ProfBusGain = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI2Json.ProfBusGainJson();
                partBTI2.ProfBusGain.ProfGainNoSpecBus = checked((long)Math.Round(Conversion.Val(this.txtt2ProfBusGain.Text)));
                partBTI2.CapGain = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI2Json.CapGainJson();
                partBTI2.CapGain.ShortTerm = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI2Json.ShortTermJson();
                partBTI2.CapGain.ShortTerm.ShortTerm20Per = checked((long)Math.Round(Conversion.Val(this.txtT2STCG20Per.Text)));
                partBTI2.CapGain.ShortTerm.ShortTerm30Per = checked((long)Math.Round(Conversion.Val(this.txtT2STCG30Per.Text)));
                partBTI2.CapGain.ShortTerm.ShortTermAppRate = checked((long)Math.Round(Conversion.Val(this.txtT2STCGApp.Text)));
                partBTI2.CapGain.ShortTerm.ShortTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(this.txtT2STCGDTAA.Text)));
                partBTI2.CapGain.ShortTerm.TotalShortTerm = checked((long)Math.Round(Conversion.Val(this.txtT2STCG.Text)));
                partBTI2.CapGain.LongTerm = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI2Json.LongTermJson();
                partBTI2.CapGain.LongTerm.LongTerm12_5Per = checked((long)Math.Round(Conversion.Val(this.txtT2LTCG125Per.Text)));
                partBTI2.CapGain.LongTerm.LongTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(this.txtT2LTCGDTAA.Text)));
                partBTI2.CapGain.LongTerm.TotalLongTerm = checked((long)Math.Round(Conversion.Val(this.txtT2LTCG.Text)));
                partBTI2.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(this.txtTotalCapGain.Text)));
                partBTI2.IncFromOS = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI2Json.IncFromOSJson();
                partBTI2.IncFromOS.TotIncFromOS = checked((long)Math.Round(Conversion.Val(this.txtT2OS.Text)));
                partBTI2.TotIncNotPart7And11Abv = checked((long)Math.Round(Conversion.Val(this.txtt2TotIncNotPart7And11Abv.Text)));
                partBTI2.GrossIncome = checked((long)Math.Round(Conversion.Val(this.txtt2GrossIncome.Text)));
                partBTI2.CurrentYearLoss = checked((long)Math.Round(Conversion.Val(this.txtt2CurrentYearLoss.Text)));
                partBTI2.GrossTotalIncome = checked((long)Math.Round(Conversion.Val(this.txtt2GrossTotalIncome.Text)));
                partBTI2.IncChargeableTaxSplRates = checked((long)Math.Round(Conversion.Val(this.txtt2IncChargeableTaxSplRates.Text)));
                partBTI2.NetAgricultureIncomeOrOtherIncomeForRate = checked((long)Math.Round(Conversion.Val(this.txtNetAgriculturalIncome.Text)));
                partBTI2.AggregateIncome = checked((long)Math.Round(Conversion.Val(this.txtt2AggregateIncome.Text)));
                partBTI2.IncChrgbleMaxMarginalRates = checked((long)Math.Round(Conversion.Val(this.txtt2IncChrgbleMaxMarginalRates.Text)));
            }

            if (Operators.CompareString(this.cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                ITR7.PartB_TI3 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json();
                ITR7.PartB_TI3.ComputationIncChargeable = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json.ComputationIncChargeableJson();
                ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr = checked((long)Math.Round(Conversion.Val(this.txtPartB31.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur = checked((long)Math.Round(Conversion.Val(this.txtPartB32.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json.ExpDisallowedJson();
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit = checked((long)Math.Round(Conversion.Val(this.txtPartB33i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow = checked((long)Math.Round(Conversion.Val(this.txtPartB33ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset = checked((long)Math.Round(Conversion.Val(this.txtPartB33iii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri = checked((long)Math.Round(Conversion.Val(this.txtPartB33iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp = checked((long)Math.Round(Conversion.Val(this.txtPartB33v.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40 = checked((long)Math.Round(Conversion.Val(this.txtPartB33vi.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A = checked((long)Math.Round(Conversion.Val(this.txtPartB33vii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A = checked((long)Math.Round(Conversion.Val(this.txtPartB33viii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall = checked((long)Math.Round(Conversion.Val(this.txtPartB33ix.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall = checked((long)Math.Round(Conversion.Val(this.txttotalPartB33x.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json.AdditionsJson();
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI = checked((long)Math.Round(Conversion.Val(this.txtPartB34i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail = checked((long)Math.Round(Conversion.Val(this.txtPartB34ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122 = checked((long)Math.Round(Conversion.Val(this.txtPartB34iii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B = checked((long)Math.Round(Conversion.Val(this.txtPartB34iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B = checked((long)Math.Round(Conversion.Val(this.txtPartB34v.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome = checked((long)Math.Round(Conversion.Val(this.txtIncTaxAct.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions = checked((long)Math.Round(Conversion.Val(this.txttotalPartB34vi.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114 = checked((long)Math.Round(Conversion.Val(this.txtPartB35.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.SumTotal = checked((long)Math.Round(Conversion.Val(this.txtSumPartB36.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json.IncNotFormingJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP = checked((long)Math.Round(Conversion.Val(this.txtPartB37i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP = checked((long)Math.Round(Conversion.Val(this.txtPartB37ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json.CapGainJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json.ShortTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm20Per = checked((long)Math.Round(Conversion.Val(this.txtT3STCG20Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per = checked((long)Math.Round(Conversion.Val(this.txtT3STCG30Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate = checked((long)Math.Round(Conversion.Val(this.txtT3STCGApp.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(this.txtT3STCGDTAA.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm = checked((long)Math.Round(Conversion.Val(this.txtPartB37iiia.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TI3Json.LongTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm12_5Per = checked((long)Math.Round(Conversion.Val(this.txtT3LTCG125Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(this.txtT3LTCGDTAA.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm = checked((long)Math.Round(Conversion.Val(this.txtPartB37iiib.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = checked((long)Math.Round(Conversion.Val(this.txtPartB37iiic.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = checked((long)Math.Round(Conversion.Val(this.txtPartB37iiic.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH = checked((long)Math.Round(Conversion.Val(this.txtPartB37iiid.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(this.txtPartB37iiie.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS = checked((long)Math.Round(Conversion.Val(this.txtPartB37iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total = checked((long)Math.Round(Conversion.Val(this.txtPartB37v.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff = checked((long)Math.Round(Conversion.Val(this.txtPartB38.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.TotalInc = checked((long)Math.Round(Conversion.Val(this.txtPartB39.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec = checked((long)Math.Round(Conversion.Val(this.txtPartB310.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation = checked((long)Math.Round(Conversion.Val(this.txtPartB311.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI = checked((long)Math.Round(Conversion.Val(this.txtPartB312.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13 = checked((long)Math.Round(Conversion.Val(this.txtPartB313.Text)));
            }

            ITR7.PartB_TTI = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnTIJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtSplRateTax.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTaxOnAnonymousDonations.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTaxIncChargUs115BBI.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTaxOnMaxMarginalRate.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtRebate.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtSurcharge25.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtSurcharge.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTotSurcharge.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtEduCess.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtGrossTaxLiability.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxReliefJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90 = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtRelief90.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91 = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtRelief91.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTotalRelief.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtNetTaxLiability.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.IntrstPayJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtInt234A.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtInt234B.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtInt234C.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtInt234F.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTotalInterest.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtAggregateLiability.Text)));
            ITR7.PartB_TTI.TaxPaid = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.TaxPaidJson();
            ITR7.PartB_TTI.TaxPaid.TaxesPaid = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.TaxPaidJson.TaxesPaidJson();
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTDSPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTCSPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtSATaxPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTotalTaxesPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.BalTaxPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtTaxPayable.Text)));
            ITR7.PartB_TTI.Refund = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson();
            ITR7.PartB_TTI.Refund.RefundDue = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtRefund.Text)));
            ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(this.txtNetTaxPyblOn115TDInc.Text)));
            ITR7.PartB_TTI.Refund.BankAccountDtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson();
            ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.cboBankFlag.Text, "Yes", false) == 0, "Y", "N"));
            ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson>();
            int num3 = checked(this.sprSchBA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0;
                 i <= num3;
                 i = checked(i + 1))
            {
                BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson bankDetail = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson();
                bankDetail.IFSCCode = Strings.Trim(this.sprSchBA_Sheet1.Cells[i, 0].Text);
                bankDetail.BankName = Strings.Trim(this.sprSchBA_Sheet1.Cells[i, 1].Text);
                bankDetail.BankAccountNo = Strings.Trim(this.sprSchBA_Sheet1.Cells[i, 2].Text);
                bankDetail.AccountType = Strings.Trim(Conversions.ToString(this.sprSchBA_Sheet1.Cells[i, 3].Value));
                bankDetail.UseForRefund = Strings.Trim(Conversions.ToString(this.sprSchBA_Sheet1.Cells[i, 4].Value));
                ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.Add(bankDetail);
            }

            if (this.sprBankForeign_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson>();
                int num4 = checked(this.sprBankForeign_Sheet1.NonEmptyRowCount - 1);
                for (i = 0;
                     i <= num4;
                     i = checked(i + 1))
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson foreignBankDetails = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson();
                    foreignBankDetails.SWIFTCode = this.sprBankForeign_Sheet1.Cells[i, 0].Text;
                    foreignBankDetails.BankName = this.sprBankForeign_Sheet1.Cells[i, 1].Text;
                    if (this.sprBankForeign_Sheet1.Cells[i, 2].Text.Contains("-"))
                    {
                        foreignBankDetails.CountryCode = Strings.Split(this.sprBankForeign_Sheet1.Cells[i, 2].Text, "-", -1, CompareMethod.Binary)[1];
                    }
                    foreignBankDetails.IBAN = this.sprBankForeign_Sheet1.Cells[i, 3].Text;
                    ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails.Add(foreignBankDetails);
                }
            }

            if (Operators.CompareString(this.cboYNOutsideIndia.Text, "Yes", false) == 0)
            {
                ITR7.PartB_TTI.AssetOutsideIndiaFlg = "YES";
            }
            else
            {
                ITR7.PartB_TTI.AssetOutsideIndiaFlg = "NO";
            }
        }
    }
}
