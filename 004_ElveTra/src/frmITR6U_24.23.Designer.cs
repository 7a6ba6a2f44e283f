using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {

        private void ImportScheduleBFLA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if ((ITR6.ScheduleBFLA?.BFLAEditFlag ?? "") == "Y")
            {
                CBBFLAEditFlag.Checked = true;
            }
            else
            {
                CBBFLAEditFlag.Checked = false;
            }

            if ((ITR6.ScheduleBFLA is object))
            {
                short Row;

                Row = (short)0;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)1;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)3;
                if (ITR6.ScheduleBFLA.SpeculationIncome is object)
                {
                    sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                Row = (short)4;
                if (ITR6.ScheduleBFLA.SpecifiedBusIncome is object)
                {
                    sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                Row = (short)5;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)6;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)7;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)8;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);


                Row = (short)9;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)10;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)11;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)12;
                sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                Row = (short)13;
                if (ITR6.ScheduleBFLA.ProfitFrmRaceHorse is object)
                {
                    sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                Row = (short)14;
                if (ITR6.ScheduleBFLA.IncOSDTAA is object)
                {
                    sprSetoffBfLosses_Sheet1.Cells[Row, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                Row = (short)15;
                sprSetoffBfLosses_Sheet1.Cells[Row, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);

                Row = (short)16;
                sprSetoffBfLosses_Sheet1.Cells[Row, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
