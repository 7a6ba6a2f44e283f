using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using BriteRex.API21;
using static ElveTra.frmITR7_25;
using Path = System.IO.Path;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
	public partial class frmITR7_25 : Form
	{
        #region Schedule BP NEW 2024-25
        private void GenerateScheduleBP(ref ITR7_25MainJson.ITR7Json ITR7)
        {
            int col = 4;

            ITR7.CorpScheduleBP = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson();

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, col].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[2, col].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[3, col].Value)));


            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeJson();
            if (dtBP_IncCredited.Rows.Count > 0)
            {
                int loopTo = dtBP_IncCredited.Rows.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    string IncType = dtBP_IncCredited.Rows[i]["Col1"].ToString();
                    switch (IncType ?? "")
                    {
                        case "House Property":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "Capital Gains":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "Other Sources":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "Dividend":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "OtherThan Dividend":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "US 115BBH net of  Cost of Acquisition":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                                break;
                            }
                    }
                }
            }
            else
            {
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = 0;
            }

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[5, col].Value)));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[7, col].Value)));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[8, col].Value)));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
            if (dtBP_Exempt.Rows.Count > 0)
            {
                int loopTo1 = dtBP_Exempt.Rows.Count - 1;
                for (int I = 0; I <= loopTo1; I++)
                {
                    if (dtBP_Exempt.Rows[I]["Col1"].ToString().Contains("Dividend"))
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt = (long)Math.Round(Conversion.Val(dtBP_Exempt.Rows[I]["Col2"].ToString()));
                    }
                    else
                    {
                        if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls == null)
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls = new List<ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon>();
                        ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon ExmptIncDtl = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon();
                        {
                            ExmptIncDtl.OperatingRevenueName = Strings.Trim(dtBP_Exempt.Rows[I]["Col1"].ToString());
                            ExmptIncDtl.OperatingRevenueAmt = (long)Math.Round(Conversion.Val(dtBP_Exempt.Rows[I]["Col2"].ToString()));
                        }

                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls.Add(ExmptIncDtl);
                    }
                }
            }

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[9, col].Value)));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[10, col].Value)));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, col].Value)));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeExpenseJson();
            if (dtBP_Expendebited.Rows.Count > 0)
            {
                int loopTo2 = dtBP_Expendebited.Rows.Count - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    string ExpType = dtBP_Expendebited.Rows[i]["Col1"].ToString();
                    switch (ExpType ?? "")
                    {
                        case "House Property":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "Capital Gains":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "Other Sources":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                                break;
                            }

                        case "US 115BBH other than Cost of Acquisition":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                                break;
                            }
                    }
                }
            }
            else
            {
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = 0;
            }

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, col].Value)));
            
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[14, col].Value)));


            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[15, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32 = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DepreciationAllowITAct32Json();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[17, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[18, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[19, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[20, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[21, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[22, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[23, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[24, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[25, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[26, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[27, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[28, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[29, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[30, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[31, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[32, col].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[33, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[35, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[36, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[37, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[38, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[39, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[40, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[41, col].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[42, col].Value));


            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DeemedProfitBusUsJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[46, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[47, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[48, col].Value));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[49, col].Value));

            ITR7.CorpScheduleBP.SpecBusinessInc = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.SpecBusinessIncJson();


            ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[51, col].Value));

            ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[52, col].Value));

            ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[53, col].Value));

            ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[54, col].Value));


            ITR7.CorpScheduleBP.IncSpecifiedBusiness = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson();

            ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[56, col].Value));

            ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[57, col].Value));

            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[58, col].Value));
            
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[59, col].Value));

            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[60, col].Value));
            
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[61, col].Value));

            if (
               !string.IsNullOrEmpty(sprSchBP_Sheet1.Cells[62, col].Text))
            {
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls = new List<ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson>();
                ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson DedUs35ADSubSec5Dtl = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson();
                {
                    DedUs35ADSubSec5Dtl.DedUs35ADSubSec5 = Conversions.ToString(sprSchBP_Sheet1.Cells[62, col].Value);
                }

                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls.Add(DedUs35ADSubSec5Dtl);
            }

            ITR7.CorpScheduleBP.IncChrgUnHdProftGain = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[63, col].Value));

            ITR7.CorpScheduleBP.BusSetoffCurrYr = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon();
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value));

            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpeculativeIncJSon();
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 2].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 3].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));

            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc = new ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpecifiedIncJSon();
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 2].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 3].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value));

            ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[6, 3].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value));
        }

        #endregion
    }
}
