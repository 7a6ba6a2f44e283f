using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
namespace ElveTra
{
    public partial class frmITR6_24
    {
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (Operators.CompareString(ITR6.ScheduleBFLA?.BFLAEditFlag, "Y", false) == 0)
            {
                CBBFLAEditFlag.Checked = true;
            }
            else
            {
                CBBFLAEditFlag.Checked = false;
            }

            if (!Information.IsNothing(ITR6.ScheduleBFLA))
            {

                // Import from JSON file of ITR6.ScheduleBFLA
                short row = 0;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 1;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 3;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.SpeculationIncome))
                {
                    sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                row = 4;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.SpecifiedBusIncome))
                {
                    sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                row = 5;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 6;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 7;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 8;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 9;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 10;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 11;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 12;
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                row = 13;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.ProfitFrmRaceHorse))
                {
                    sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                row = 14;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.IncOSDTAA))
                {
                    sprSetoffBfLosses_Sheet1.Cells[row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                row = 15;
                sprSetoffBfLosses_Sheet1.Cells[row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);
                row = 16;
                sprSetoffBfLosses_Sheet1.Cells[row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
