using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleBP(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            const int colNum = 4;
            double totalsum = 0;
            DataRow dr;

            if ((ITR7.CorpScheduleBP != null))
            {
                if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec != null))
                {

                    sprSchBP_Sheet1.Cells[1, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL;
                    sprSchBP_Sheet1.Cells[2, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus;
                    sprSchBP_Sheet1.Cells[3, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus;

                    if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty != null)
                    {
                        dr = dtBP_IncCredited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                        dr["Col1"] = "House Property";
                        dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty;
                        dr["ITRType"] = "ITR-7";
                        dtBP_IncCredited.Rows.Add(dr);
                    }
                    if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains != null)
                    {
                        dr = dtBP_IncCredited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                        dr["Col1"] = "Capital Gains";
                        dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains;
                        dr["ITRType"] = "ITR-7";
                        dtBP_IncCredited.Rows.Add(dr);
                    }
                    if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources != null)
                    {
                        dr = dtBP_IncCredited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                        dr["Col1"] = "Other Sources";
                        dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources;
                        dr["ITRType"] = "ITR-7";
                        dtBP_IncCredited.Rows.Add(dr);
                    }
                    if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend != null)
                    {
                        dr = dtBP_IncCredited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                        dr["Col1"] = "Dividend";
                        dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                        dr["ITRType"] = "ITR-7";
                        dtBP_IncCredited.Rows.Add(dr);
                    }
                    if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend != null)
                    {
                        dr = dtBP_IncCredited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                        dr["Col1"] = "OtherThan Dividend";
                        dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                        dr["ITRType"] = "ITR-7";
                        dtBP_IncCredited.Rows.Add(dr);
                    }
                    if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH != null)
                    {
                        dr = dtBP_IncCredited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                        dr["Col1"] = "US 115BBH net of  Cost of Acquisition";
                        dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH;
                        dr["ITRType"] = "ITR-7";
                        dtBP_IncCredited.Rows.Add(dr);

                    }


                    for (i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
                        totalsum = totalsum + Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString());

                    sprSchBP_Sheet1.Cells[4, colNum].Value = totalsum;

                    sprSchBP_Sheet1.Cells[5, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG;

                    if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL != null))
                    {
                        sprSchBP_Sheet1.Cells[7, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc;
                        sprSchBP_Sheet1.Cells[8, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc;

                        dtBP_Exempt.Clear();

                        // Exempted Income

                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl != null))
                        {
                            dr = dtBP_Exempt.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[9, 3].Tag;
                            dr["Col1"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Exempt.Rows.Add(dr);

                            if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls != null))
                            {

                                foreach (var item in ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                                {

                                    DataRow dr4 = dtBP_Exempt.NewRow();
                                    dr4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr4["AY"] = TPITRMod1.strAY;
                                    dr4["Description"] = sprSchBP_Sheet1.Cells[9, 3].Tag;
                                    dr4["Col1"] = item.OperatingRevenueName;
                                    dr4["Col2"] = item.OperatingRevenueAmt;
                                    dr4["ITRType"] = "ITR-7";
                                    dtBP_Exempt.Rows.Add(dr4);
                                }

                            }
                        }

                        sprSchBP_Sheet1.Cells[9, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc;
                        sprSchBP_Sheet1.Cells[10, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc;
                    }

                    sprSchBP_Sheet1.Cells[11, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus;

                    dtBP_Expendebited.Clear();

                    totalsum = 0;
                    // Expenses
                    if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads != null))
                    {
                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty != null))
                        {
                            DataRow dr6 = dtBP_Expendebited.NewRow();
                            dr6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr6["AY"] = TPITRMod1.strAY;
                            dr6["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr6["Col1"] = "House Property";
                            dr6["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty;
                            dr6["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr6);

                            totalsum = totalsum + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty);
                        }
                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains != null))
                        {
                            DataRow dr7 = dtBP_Expendebited.NewRow();
                            dr7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr7["AY"] = TPITRMod1.strAY;
                            dr7["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr7["Col1"] = "Capital Gains";
                            dr7["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains;
                            dr7["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr7);

                            totalsum = totalsum + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains);
                        }
                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources != null))
                        {
                            DataRow dr8 = dtBP_Expendebited.NewRow();
                            dr8["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr8["AY"] = TPITRMod1.strAY;
                            dr8["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr8["Col1"] = "Other Sources";
                            dr8["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources;
                            dr8["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr8);

                            totalsum = totalsum + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources);
                        }
                    }

                    if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc != null))
                    {

                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty != null))
                        {
                            DataRow dr9 = dtBP_Expendebited.NewRow();
                            dr9["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr9["AY"] = TPITRMod1.strAY;
                            dr9["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr9["Col1"] = "House Property";
                            dr9["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty;
                            dr9["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr9);

                            totalsum = totalsum + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty);
                        }
                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains != null))
                        {
                            DataRow dr10 = dtBP_Expendebited.NewRow();
                            dr10["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr10["AY"] = TPITRMod1.strAY;
                            dr10["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr10["Col1"] = "Capital Gains";
                            dr10["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains;
                            dr10["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr10);

                            totalsum = totalsum + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains);
                        }
                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources != null))
                        {
                            DataRow dr11 = dtBP_Expendebited.NewRow();
                            dr11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr11["AY"] = TPITRMod1.strAY;
                            dr11["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr11["Col1"] = "Other Sources";
                            dr11["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources;
                            dr11["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr11);

                            totalsum = totalsum + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources);
                        }
                        if ((ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH != null))
                        {
                            DataRow dr12 = dtBP_Expendebited.NewRow();
                            dr12["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr12["AY"] = TPITRMod1.strAY;
                            dr12["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr12["Col1"] = "US 115BBH other than Cost of Acquisition";
                            dr12["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH;
                            dr12["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr12);
                            totalsum = totalsum + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH);
                        }
                    }


                    sprSchBP_Sheet1.Cells[12, colNum].Value = totalsum;

                    sprSchBP_Sheet1.Cells[13, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL;
                    sprSchBP_Sheet1.Cells[14, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus;
                    sprSchBP_Sheet1.Cells[15, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct;

                    sprSchBP_Sheet1.Cells[17, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii;
                    sprSchBP_Sheet1.Cells[18, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i;
                    sprSchBP_Sheet1.Cells[19, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct;

                    sprSchBP_Sheet1.Cells[20, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc;
                    sprSchBP_Sheet1.Cells[21, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36;
                    sprSchBP_Sheet1.Cells[22, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37;
                    sprSchBP_Sheet1.Cells[23, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40;
                    sprSchBP_Sheet1.Cells[24, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A;
                    sprSchBP_Sheet1.Cells[25, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B;
                    sprSchBP_Sheet1.Cells[26, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct;
                    sprSchBP_Sheet1.Cells[27, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41;
                    sprSchBP_Sheet1.Cells[28, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB;
                    sprSchBP_Sheet1.Cells[29, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA;
                    sprSchBP_Sheet1.Cells[30, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA;
                    sprSchBP_Sheet1.Cells[31, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL;
                    sprSchBP_Sheet1.Cells[32, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc;
                    sprSchBP_Sheet1.Cells[33, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii;
                    sprSchBP_Sheet1.Cells[35, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC;
                    sprSchBP_Sheet1.Cells[36, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt;
                    sprSchBP_Sheet1.Cells[37, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow;
                    sprSchBP_Sheet1.Cells[38, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow;
                    sprSchBP_Sheet1.Cells[39, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct;

                    sprSchBP_Sheet1.Cells[40, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj;
                    sprSchBP_Sheet1.Cells[41, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts;
                    sprSchBP_Sheet1.Cells[42, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec;
                    sprSchBP_Sheet1.Cells[46, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE;
                    sprSchBP_Sheet1.Cells[47, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs;
                    sprSchBP_Sheet1.Cells[48, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec;
                    sprSchBP_Sheet1.Cells[49, colNum].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C;

                    if ((ITR7.CorpScheduleBP.SpecBusinessInc != null))
                    {
                        sprSchBP_Sheet1.Cells[51, colNum].Value = ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus;
                        sprSchBP_Sheet1.Cells[52, colNum].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA;
                        sprSchBP_Sheet1.Cells[53, colNum].Value = ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA;
                        sprSchBP_Sheet1.Cells[54, colNum].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus;
                    }

                    if ((ITR7.CorpScheduleBP.IncSpecifiedBusiness != null))
                    {
                        sprSchBP_Sheet1.Cells[56, colNum].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus;
                        sprSchBP_Sheet1.Cells[57, colNum].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA;
                        sprSchBP_Sheet1.Cells[58, colNum].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD;
                        sprSchBP_Sheet1.Cells[59, colNum].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness;
                        sprSchBP_Sheet1.Cells[60, colNum].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD;
                        sprSchBP_Sheet1.Cells[61, colNum].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal;
                    }

                    sprSchBP_Sheet1.Cells[63, colNum].Value = ITR7.CorpScheduleBP.IncChrgUnHdProftGain;

                }

                sprBPSetOff_Sheet1.Cells[3, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss;
                sprBPSetOff_Sheet1.Cells[4, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead;
                sprBPSetOff_Sheet1.Cells[4, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff;
                sprBPSetOff_Sheet1.Cells[4, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff;
                sprBPSetOff_Sheet1.Cells[5, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead;
                sprBPSetOff_Sheet1.Cells[5, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff;
                sprBPSetOff_Sheet1.Cells[5, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff;

                sprBPSetOff_Sheet1.Cells[6, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus;
                sprBPSetOff_Sheet1.Cells[7, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus;
            }
        }
    }
}
