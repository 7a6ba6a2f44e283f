using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;
using System.Linq;
using static BriteRex.API21.ITR7_25MainJson;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        private void GenerteScheduleBTI_BTII(ref ITR7Json ITR7)
        {
            //-------------------------Schedule BTI---------------------------
            if (!blnPartBTIB2)
            {
                ITR7.PartB_TI = new ITR7Json.PartB_TIJson();
                ITR7.PartB_TI.VcCorpusSec11 = (long)Math.Round(Conversion.Val(txtVolContribution.Text));
                ITR7.PartB_TI.VoluntaryContributions = new ITR7Json.PartB_TIJson.VoluntaryContributionsJson();
                ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC = (long)Math.Round(Conversion.Val(txtVoluntryCorpus.Text));
                ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G = (long)Math.Round(Conversion.Val(txtCorpusDonationUS80G.Text));
                ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G = (long)Math.Round(Conversion.Val(txtCorpusOtherThan80G.Text));

                ITR7.PartB_TI.AggregateIncomeUs1112 = (long)Math.Round(Conversion.Val(txtPreYrAggrIncome.Text));

                ITR7.PartB_TI.AmtForCharitableUs111 = (long)Math.Round(Conversion.Val(txtAmtExemption11C.Text));
                ITR7.PartB_TI.AmtForCharitableUs111Number = (long)Math.Round(Conversion.Val(txtApprovalNo.Text));
                if (Information.IsDate(mskApprovalDate.Text))
                    ITR7.PartB_TI.AmtForCharitableUs111Date = Conversions.ToDate(mskApprovalDate.Text).ToString("yyyy-MM-dd");

                ITR7.PartB_TI.TIDeductions = new ITR7Json.PartB_TIJson.TIDeductionsJson();
                ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose = (long)Math.Round(Conversion.Val(txtAmtApplied.Text));
                ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment = (long)Math.Round(Conversion.Val(txtRepaymentOfLoan.Text));
                ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode = (long)Math.Round(Conversion.Val(txtAmtAppliedSpecifiedMode.Text));
                ITR7.PartB_TI.TIDeductions.AmtDeemedForCharitable = (long)Math.Round(Conversion.Val(txtAmtDeemedToBeApplied.Text));
                ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag = Operators.CompareString(cboYesno.Text, "Yes", false) == 0
                    ? "Y"
                    : "N";
                if (Information.IsDate(mskDate9A.Text))
                    ITR7.PartB_TI.TIDeductions.DateOfFurnishing = Conversions.ToDate(mskDate9A.Text)
                        .ToString("yyyy-MM-dd");
                ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable =
                    (long)Math.Round(Conversion.Val(txtAmtAccumulatedAmtTotal.Text));
                ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2 = (long)Math.Round(Conversion.Val(txtAmtAccumulated112.Text));
                ITR7.PartB_TI.TIDeductions.IsForm10Furnished = Operators.CompareString(cbofrm10.Text, "Yes", false) == 0
                    ? "Y"
                    : "N";
                if (Information.IsDate(mskfrm10Date.Text))
                    ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10 = Conversions.ToDate(mskfrm10Date.Text)
                        .ToString("yyyy-MM-dd");
                ITR7.PartB_TI.IncToBeApplied = (long)Math.Round(Conversion.Val(txtCorpusNotExemption.Text));
                ITR7.PartB_TI.TIDeductions.TotalDeductions = (long)Math.Round(Conversion.Val(txtTotalDed.Text));
                ITR7.PartB_TI.TIAdditions = new ITR7Json.PartB_TIJson.TIAdditionsJson();
                ITR7.PartB_TI.TIAdditions.IncChargeableUs115BBI = (long)Math.Round(Conversion.Val(txtIncomeChargeable11B.Text));
                ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl = new ITR7Json.PartB_TIJson.TIAdditionsJson.ExemptionUs11_13DtlJson();
                ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl.AnonymousDonationVC = (long)Math.Round(Conversion.Val(txtIncomeExemptionUs11.Text));
                ITR7.PartB_TI.TIAdditions.IncChargeableUs12_2 = (long)Math.Round(Conversion.Val(txtIncomeChargeableUs12.Text));
                ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA = (long)Math.Round(Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text));
                ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40A3 = (long)Math.Round(Conversion.Val(txtAmtExemption11D2017.Text));
                ITR7.PartB_TI.TIAdditions.IncExp3BUS80G = (long)Math.Round(Conversion.Val(txtIncExp3BUS80G.Text));
                ITR7.PartB_TI.TIAdditions.IncExp1BUS80G = (long)Math.Round(Conversion.Val(txtIncExp1BUS80G.Text));
                ITR7.PartB_TI.TIAdditions.AnyOthrIncome = (long)Math.Round(Conversion.Val(txtExmpnotallowIT.Text));
                ITR7.PartB_TI.TIAdditions.TotalAdditions = (long)Math.Round(Conversion.Val(txtTotalAddition.Text));
                ITR7.PartB_TI.IncChargeableUs11_4 = (long)Math.Round(Conversion.Val(txtBusinessTrustIncome.Text));
                ITR7.PartB_TI.TotalTI = (long)Math.Round(Conversion.Val(txt7Total.Text));

                ITR7.PartB_TI.IncomeFromHP = (long)Math.Round(Conversion.Val(txtHPIncome.Text));
                ITR7.PartB_TI.ProfBusGain = new ITR7Json.PartB_TIJson.ProfBusGainJson();
                ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus = (long)Math.Round(Conversion.Val(txtProfitGains.Text));
                ITR7.PartB_TI.CapGain = new ITR7Json.PartB_TIJson.CapGainJson();
                ITR7.PartB_TI.CapGain.ShortTerm = new ITR7Json.PartB_TIJson.CapGainJson.ShortTermJson();
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per = (long)Math.Round(Conversion.Val(txtTISTCG15Per.Text));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm20Per = (long)Math.Round(Conversion.Val(txtTISTCG20Per.Text));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate = (long)Math.Round(Conversion.Val(txtTISTCGApp.Text));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per = (long)Math.Round(Conversion.Val(txtTISTCG30Per.Text));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtTISTCGDTAA.Text));
                ITR7.PartB_TI.CapGain.ShortTerm.TotalShortTerm = (long)Math.Round(Conversion.Val(txtShortTerm.Text));

                ITR7.PartB_TI.CapGain.LongTerm = new ITR7Json.PartB_TIJson.CapGainJson.LongTermJson();
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per = (long)Math.Round(Conversion.Val(txtTILTCG10Per.Text));
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm12_5Per = (long)Math.Round(Conversion.Val(txtTILTCG125Per.Text));
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per = (long)Math.Round(Conversion.Val(txtTILTCG20Per.Text));
                ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtTILTCGDTAA.Text));
                ITR7.PartB_TI.CapGain.LongTerm.TotalLongTerm = (long)Math.Round(Conversion.Val(txtLongTerm.Text));

                ITR7.PartB_TI.CapGain.ShortTermLongTermTotal = (long)Math.Round(Conversion.Val(txtTotalCapGain.Text));
                ITR7.PartB_TI.CapGain.CapGains30Per115BBH = (long)Math.Round(Conversion.Val(txtpartB1CGd.Text));
                ITR7.PartB_TI.CapGain.TotalCapGains = (long)Math.Round(Conversion.Val(txtPartB1CGe.Text));
                ITR7.PartB_TI.CapGain.TotalCapGains = (long)Math.Round(Conversion.Val(txtTotalCapGain.Text));

                ITR7.PartB_TI.IncFromOS = new ITR7Json.PartB_TIJson.IncFromOSJson();
                ITR7.PartB_TI.IncFromOS.TotIncFromOS = (long)Math.Round(Conversion.Val(txtIncomFromOtherSources.Text));

                ITR7.PartB_TI.TotIncNotPart7And11Abv = (long)Math.Round(Conversion.Val(txtGrossIncome.Text));
                ITR7.PartB_TI.GrossIncome = (long)Math.Round(Conversion.Val(txtIncChargbleTotal.Text));
                ITR7.PartB_TI.CurrentYearLoss = (long)Math.Round(Conversion.Val(txtCurrentYearLoss.Text));
                ITR7.PartB_TI.TotalIncome = (long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text));
                ITR7.PartB_TI.IncChargeableTaxSplRates = (long)Math.Round(Conversion.Val(txtSpecialRateIncome.Text));
                ITR7.PartB_TI.DonationsUs115BBC = (long)Math.Round(Conversion.Val(txtAnonymousDonations.Text));
                ITR7.PartB_TI.IncChargUs115BBIIncld13 = (long)Math.Round(Conversion.Val(txtIncCharge115BBI.Text));
                ITR7.PartB_TI.AggIncothSpecInc115BBI = (long)Math.Round(Conversion.Val(txtAggregateBTI17.Text));
            }


            //-------------------------Schedule BTII-------------------------//
            if (blnPartBTIB2)
            {
                ITR7.PartB_TI2 = new ITR7Json.PartB_TI2Json();
                ITR7.PartB_TI2.TotExemptionUs10_21to29 = (long)Math.Round(Conversion.Val(txtExmpIncomeUS1021.Text));
                var loopTo = sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1;
                i = 0;

                object lblHt = default;

                while (i <= loopTo)
                {
                    lblHt = sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value;
                    if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs1021", false))
                        ITR7.PartB_TI2.ExemptionUs1021 =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23A", false))
                        ITR7.PartB_TI2.ExemptionUs10_23A =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23AAA", false))
                        ITR7.PartB_TI2.ExemptionUs10_23AAA =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23B", false))
                        ITR7.PartB_TI2.ExemptionUs10_23B =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23EC", false))
                        ITR7.PartB_TI2.ExemptionUs10_23EC =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23ED", false))
                        ITR7.PartB_TI2.ExemptionUs10_23ED =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23EE", false))
                        ITR7.PartB_TI2.ExemptionUs10_23EE =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_29A", false))
                        ITR7.PartB_TI2.ExemptionUs10_29A =
                            (long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));

                    i = checked(i + 1);
                }

                ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47 = (long)Math.Round(Conversion.Val(txtExmptIncomeUS1023C.Text));
                var loopTo1 = sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo1)
                {
                    lblHt = sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value;
                    if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23Ciiiab", false))
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiab =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23Ciiiac", false))
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiac =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23Ciiiad", false))
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiad =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23Ciiiae", false))
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiae =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23D", false))
                        ITR7.PartB_TI2.ExemptionUs10_23D =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23DA", false))
                        ITR7.PartB_TI2.ExemptionUs10_23DA =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_23FB", false))
                        ITR7.PartB_TI2.ExemptionUs10_23FB =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_24", false))
                        ITR7.PartB_TI2.ExemptionUs10_24 =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_46", false))
                        ITR7.PartB_TI2.ExemptionUs10_46 =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
                    else if (Operators.ConditionalCompareObjectEqual(lblHt, "ExemptionUs10_47", false))
                        ITR7.PartB_TI2.ExemptionUs10_47 =
                            (long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));

                    i = checked(i + 1);
                }

                ITR7.PartB_TI2.IncomeChargeable11_3 = (long)Math.Round(Conversion.Val(txtIncChagbleUS113.Text));
                ITR7.PartB_TI2.ExemptionUs13_A = (long)Math.Round(Conversion.Val(txtIncChrgbleUS13A.Text));
                ITR7.PartB_TI2.ExemptionUs13_B = (long)Math.Round(Conversion.Val(txtIncChrgbleUS13B.Text));
                ITR7.PartB_TI2.VoluntaryContributions = (long)Math.Round(Conversion.Val(txtt2VoluntaryContributions.Text));
                ITR7.PartB_TI2.IncomeFromHP = (long)Math.Round(Conversion.Val(txtBt2IncomeFromHP.Text));
                ITR7.PartB_TI2.ProfBusGain = new ITR7Json.PartB_TI2Json.ProfBusGainJson();
                ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus = (long)Math.Round(Conversion.Val(txtt2ProfBusGain.Text));
                ITR7.PartB_TI2.CapGain = new ITR7Json.PartB_TI2Json.CapGainJson();
                ITR7.PartB_TI2.CapGain.ShortTerm = new ITR7Json.PartB_TI2Json.ShortTermJson();
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per = (long)Math.Round(Conversion.Val(txtT2STCG15Per.Text));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm20Per = (long)Math.Round(Conversion.Val(txtT2STCG20Per.Text));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per = (long)Math.Round(Conversion.Val(txtT2STCG30Per.Text));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate = (long)Math.Round(Conversion.Val(txtT2STCGApp.Text));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA =
                    (long)Math.Round(Conversion.Val(txtT2STCGDTAA.Text));
                ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm = (long)Math.Round(Conversion.Val(txtT2STCG.Text));
                ITR7.PartB_TI2.CapGain.LongTerm = new ITR7Json.PartB_TI2Json.LongTermJson();
                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per = (long)Math.Round(Conversion.Val(txtT2LTCG10Per.Text));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm12_5Per = (long)Math.Round(Conversion.Val(txtT2LTCG125Per.Text));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per = (long)Math.Round(Conversion.Val(txtT2LTCG20Per.Text));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA =
                    (long)Math.Round(Conversion.Val(txtT2LTCGDTAA.Text));
                ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm = (long)Math.Round(Conversion.Val(txtT2LTCG.Text));
                ITR7.PartB_TI2.CapGain.TotalCapGains = (long)Math.Round(Conversion.Val(txtTotalCapGain.Text));
                ITR7.PartB_TI2.IncFromOS = new ITR7Json.PartB_TI2Json.IncFromOSJson();
                ITR7.PartB_TI2.IncFromOS.TotIncFromOS = (long)Math.Round(Conversion.Val(txtT2OS.Text));
                ITR7.PartB_TI2.TotIncNotPart7And11Abv =
                    (long)Math.Round(Conversion.Val(txtt2TotIncNotPart7And11Abv.Text));
                ITR7.PartB_TI2.GrossIncome = (long)Math.Round(Conversion.Val(txtt2GrossIncome.Text));
                ITR7.PartB_TI2.CurrentYearLoss = (long)Math.Round(Conversion.Val(txtt2CurrentYearLoss.Text));
                ITR7.PartB_TI2.GrossTotalIncome = (long)Math.Round(Conversion.Val(txtt2GrossTotalIncome.Text));
                ITR7.PartB_TI2.IncChargeableTaxSplRates =
                    (long)Math.Round(Conversion.Val(txtt2IncChargeableTaxSplRates.Text));
                ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate =
                    (long)Math.Round(Conversion.Val(txtNetAgriculturalIncome.Text));
                ITR7.PartB_TI2.AggregateIncome = (long)Math.Round(Conversion.Val(txtt2AggregateIncome.Text));
                ITR7.PartB_TI2.IncChrgbleMaxMarginalRates =
                    (long)Math.Round(Conversion.Val(txtt2IncChrgbleMaxMarginalRates.Text));
            }


            if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                ITR7.PartB_TI3 = new ITR7Json.PartB_TI3Json();
                ITR7.PartB_TI3.ComputationIncChargeable = new ITR7Json.PartB_TI3Json.ComputationIncChargeableJson();
                ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr = (long)Math.Round(Conversion.Val(txtPartB31.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur = (long)Math.Round(Conversion.Val(txtPartB32.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed =
                    new ITR7Json.PartB_TI3Json.ExpDisallowedJson();
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit =
                    (long)Math.Round(Conversion.Val(txtPartB33i.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow =
                    (long)Math.Round(Conversion.Val(txtPartB33ii.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset =
                    (long)Math.Round(Conversion.Val(txtPartB33iii.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri =
                    (long)Math.Round(Conversion.Val(txtPartB33iv.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp =
                    (long)Math.Round(Conversion.Val(txtPartB33v.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40 =
                    (long)Math.Round(Conversion.Val(txtPartB33vi.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A =
                    (long)Math.Round(Conversion.Val(txtPartB33vii.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A =
                    (long)Math.Round(Conversion.Val(txtPartB33viii.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall =
                    (long)Math.Round(Conversion.Val(txtPartB33ix.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall =
                    (long)Math.Round(Conversion.Val(txttotalPartB33x.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions =
                    new ITR7Json.PartB_TI3Json.AdditionsJson();
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI =
                    (long)Math.Round(Conversion.Val(txtPartB34i.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail =
                    (long)Math.Round(Conversion.Val(txtPartB34ii.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122 =
                    (long)Math.Round(Conversion.Val(txtPartB34iii.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B =
                    (long)Math.Round(Conversion.Val(txtPartB34iv.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B =
                    (long)Math.Round(Conversion.Val(txtPartB34v.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome =
                    (long)Math.Round(Conversion.Val(txtIncTaxAct.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions =
                    (long)Math.Round(Conversion.Val(txttotalPartB34vi.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114 =
                    (long)Math.Round(Conversion.Val(txtPartB35.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.SumTotal =
                    (long)Math.Round(Conversion.Val(txtSumPartB36.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming =
                    new ITR7Json.PartB_TI3Json.IncNotFormingJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP =
                    (long)Math.Round(Conversion.Val(txtPartB37i.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP =
                    (long)Math.Round(Conversion.Val(txtPartB37ii.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain =
                    new ITR7Json.PartB_TI3Json.CapGainJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm =
                    new ITR7Json.PartB_TI3Json.ShortTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per =
                    (long)Math.Round(Conversion.Val(txtT3STCG15Per.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm20Per =
                    (long)Math.Round(Conversion.Val(txtT3STCG20Per.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per =
                    (long)Math.Round(Conversion.Val(txtT3STCG30Per.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate =
                    (long)Math.Round(Conversion.Val(txtT3STCGApp.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA =
                    (long)Math.Round(Conversion.Val(txtT3STCGDTAA.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm =
                    (long)Math.Round(Conversion.Val(txtPartB37iiia.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm =
                    new ITR7Json.PartB_TI3Json.LongTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per =
                    (long)Math.Round(Conversion.Val(txtT3LTCG10Per.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm12_5Per =
                    (long)Math.Round(Conversion.Val(txtT3LTCG125Per.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per =
                    (long)Math.Round(Conversion.Val(txtT3LTCG20Per.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA =
                    (long)Math.Round(Conversion.Val(txtT3LTCGDTAA.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm =
                    (long)Math.Round(Conversion.Val(txtPartB37iiib.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal =
                    (long)Math.Round(Conversion.Val(txtPartB37iiic.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal =
                    (long)Math.Round(Conversion.Val(txtPartB37iiic.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH =
                    (long)Math.Round(Conversion.Val(txtPartB37iiid.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains =
                    (long)Math.Round(Conversion.Val(txtPartB37iiie.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS =
                    (long)Math.Round(Conversion.Val(txtPartB37iv.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total =
                    (long)Math.Round(Conversion.Val(txtPartB37v.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff =
                    (long)Math.Round(Conversion.Val(txtPartB38.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.TotalInc =
                    (long)Math.Round(Conversion.Val(txtPartB39.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec =
                    (long)Math.Round(Conversion.Val(txtPartB310.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation =
                    (long)Math.Round(Conversion.Val(txtPartB311.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI =
                    (long)Math.Round(Conversion.Val(txtPartB312.Text));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13 =
                    (long)Math.Round(Conversion.Val(txtPartB313.Text));
            }


            //---------------------------Schedule TTI--------------------------//
            ITR7.PartB_TTI = new ITR7Json.PartB_TTIJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability = new ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI =
                new ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnTIJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNormalRateTax.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSplRateTax.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxOnAnonymousDonations.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxIncChargUs115BBI.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxOnMaxMarginalRate.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRebate.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSurcharge25.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSurcharge.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotSurcharge.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEduCess.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief =
                new ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxReliefJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90 =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRelief90.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91 =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRelief91.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalRelief.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay =
                new ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.IntrstPayJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234A.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234B.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234C.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234F.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalInterest.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAggregateLiability.Text)));
            ITR7.PartB_TTI.TaxPaid = new ITR7Json.PartB_TTIJson.TaxPaidJson();
            ITR7.PartB_TTI.TaxPaid.TaxesPaid = new ITR7Json.PartB_TTIJson.TaxPaidJson.TaxesPaidJson();
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTDSPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTCSPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSATaxPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.BalTaxPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxPayable.Text)));
            ITR7.PartB_TTI.Refund = new ITR7Json.PartB_TTIJson.RefundJson();
            ITR7.PartB_TTI.Refund.RefundDue = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRefund.Text)));
            ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc =
                Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNetTaxPyblOn115TDInc.Text)));



            ITR7.PartB_TTI.Refund.BankAccountDtls = new ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson();
            ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag =
                Conversions.ToString(Interaction.IIf(Operators.CompareString(cboBankFlag.Text, "Yes", false) == 0, "Y", "N"));
            ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails =
                new List<ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson>();
            {
                var loopTo2 = sprSchBA_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo2)
                {
                    var AddtnlBankDetails_item =
                        new ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson();
                    AddtnlBankDetails_item.IFSCCode = Strings.Trim(sprSchBA_Sheet1.Cells[i, 0].Text);
                    AddtnlBankDetails_item.BankName = Strings.Trim(sprSchBA_Sheet1.Cells[i, 1].Text);
                    AddtnlBankDetails_item.BankAccountNo = Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text);
                    AddtnlBankDetails_item.AccountType =
                        Strings.Trim(Conversions.ToString(sprSchBA_Sheet1.Cells[i, 3].Value));
                    AddtnlBankDetails_item.UseForRefund =
                        Strings.Trim(Conversions.ToString(sprSchBA_Sheet1.Cells[i, 4].Value));
                    ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.Add(AddtnlBankDetails_item);
                    i = checked(i + 1);
                }

                if (sprBankForeign_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails
                        = new List<ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson>();

                    var loopTo3 = sprBankForeign_Sheet1.NonEmptyRowCount - 1;
                    i = 0;
                    while (i <= loopTo3)
                    {
                        var ForeignBankDetails_item =
                            new ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson();
                        ForeignBankDetails_item.SWIFTCode = sprBankForeign_Sheet1.Cells[i, 0].Text;
                        ForeignBankDetails_item.BankName = sprBankForeign_Sheet1.Cells[i, 1].Text;
                        if (sprBankForeign_Sheet1.Cells[i, 2].Text.Contains("-"))
                        {
                            ForeignBankDetails_item.CountryCode =
                                Strings.Split(sprBankForeign_Sheet1.Cells[i, 2].Text, "-", -1, CompareMethod.Binary)[1];
                        }

                        ForeignBankDetails_item.IBAN = sprBankForeign_Sheet1.Cells[i, 3].Text;

                        ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails
                           .Add(ForeignBankDetails_item);
                        i = checked(i + 1);
                    }

                }
                if (Operators.CompareString(cboYNOutsideIndia.Text, "Yes", false) == 0)
                    ITR7.PartB_TTI.AssetOutsideIndiaFlg = "YES";
                else
                    ITR7.PartB_TTI.AssetOutsideIndiaFlg = "NO";
            }
        }
    }
}
