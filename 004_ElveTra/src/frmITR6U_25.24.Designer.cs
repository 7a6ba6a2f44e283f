using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private int i;
        private int j;

        private void ImportSchedule80_IA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.Schedule80_IA))
            {
                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_IAJSon.Sch80DeductAmtDtlsJSon item in ITR6.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
                {
                    if (i == 0)
                    {
                        sprSch80IA_Sheet1.Cells[0, 2].Value = Conversion.Val(item.DeductAmountSec80);
                        i = checked(i + 1);
                    }
                    else
                    {
                        sprSch80IA_Sheet1.Cells[0, 3].Value = Conversion.Val(item.DeductAmountSec80);
                    }
                }

                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_IAJSon.Sch80DeductAmtDtlsJSon item in ITR6.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
                {
                    if (i == 0)
                    {
                        sprSch80IA_Sheet1.Cells[1, 2].Value = Conversion.Val(item.DeductAmountSec80);
                        i = checked(i + 1);
                    }
                    else
                    {
                        sprSch80IA_Sheet1.Cells[1, 3].Value = Conversion.Val(item.DeductAmountSec80);
                    }
                }

                i = 0;
                if (!Information.IsNothing(ITR6.Schedule80_IA.DeductUs80_IA_4_v))
                {
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_IAJSon.Sch80DeductAmtDtlsJSon item in ITR6.Schedule80_IA.DeductUs80_IA_4_v.Sch80DeductAmtDtls)
                    {
                        if (i == 0)
                        {
                            sprSch80IA_Sheet1.Cells[2, 2].Value = Conversion.Val(item.DeductAmountSec80);
                            i = checked(i + 1);
                        }
                        else
                        {
                            sprSch80IA_Sheet1.Cells[2, 3].Value = Conversion.Val(item.DeductAmountSec80);
                        }
                    }

                    i = 0;
                }

                sprSch80IA_Sheet1.Cells[3, 2].Value = Conversion.Val(ITR6.Schedule80_IA.TotSchedule80_IA);
            }
        }

        private void ImportSchedule80_IB(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.Schedule80_IB))
            {
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
                    sprSch80IB_Sheet1.Cells[1, 2].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
                    sprSch80IB_Sheet1.Cells[2, 2].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
                    sprSch80IB_Sheet1.Cells[3, 2].Value = Conversion.Val(item.DeductAmountSec80);
                if (!Information.IsNothing(ITR6.Schedule80_IB))
                {
                    if (!Information.IsNothing(ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und))
                    {
                        foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
                            sprSch80IB_Sheet1.Cells[4, 2].Value = Conversion.Val(item.DeductAmountSec80);
                    }

                    sprSch80IB_Sheet1.Cells[5, 2].Value = Conversion.Val(ITR6.Schedule80_IB.TotSchedule80_IB);
                }
            }
        }

        private void ImportSchedule80_IC(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.Schedule80_IC))
            {
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[4, 3].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[5, 3].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[6, 3].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[7, 3].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[8, 3].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[9, 3].Value = Conversion.Val(item.DeductAmountSec80);
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[10, 3].Value = Conversion.Val(item.DeductAmountSec80);
                if (!Information.IsNothing(ITR6.Schedule80_IC.DeductInNorthEast.Sikkim_Und))
                {
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson item in ITR6.Schedule80_IC.DeductInNorthEast.Sikkim_Und.Sch80DeductAmtDtls)
                        spr80ICIE_Sheet1.Cells[0, 3].Value = Conversion.Val(item.DeductAmountSec80);
                }

                spr80ICIE_Sheet1.Cells[11, 3].Value = Conversion.Val(ITR6.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast);
                spr80ICIE_Sheet1.Cells[12, 3].Value = Conversion.Val(ITR6.Schedule80_IC.TotSchedule80_IC);
            }
        }

        private void ImportScheduleVIA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.ScheduleVIA))
            {
                sprDeduction_Sheet1.RowCount = 30;
                i = 0;
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80G);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1)";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1A)";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
                    i = checked(i + 1);
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80M";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80M);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls))
                {
                    short j = 0;
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleVIAJSon.UsrDeductUndChapVIAJSon.Section80MDtlsJson item in ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls)
                    {
                        if (j >= checked(spr80M_Sheet1.RowCount - 1))
                        {
                            var withBlock = spr80M_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }

                        spr80M_Sheet1.Cells[j, 0].Value = item.Section80MType;
                        if (Information.IsDate(item.Section80MDate))
                        {
                            spr80M_Sheet1.Cells[j, 1].Text = Conversions.ToDate(item.Section80MDate).ToString("dd/MM/yyyy");
                        }

                        spr80M_Sheet1.Cells[j, 2].Text = Conversions.ToString(item.Section80MAmnt);
                        j = checked((short)(j + 1));
                    }
                }

                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80PA);
                    i = checked(i + 1);
                }
            }

            sprDeduction_Change(null, null);
        }

        private void ImportScheduleSI(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            j = 0;
            if (!Information.IsNothing(ITR6.ScheduleSI))
            {
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.SplCodeRateTaxJSon item in ITR6.ScheduleSI.SplCodeRateTax)
                {
                    if (item.SplRateInc > 0L)
                    {
                        if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                        {
                            var withBlock = sprIncChargebleIT3_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }

                        sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = item.SecCode;
                        sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(item.SplRatePercent / 100d);
                        sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(item.SplRateInc);
                        sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(item.SplRateIncTax);
                        j = checked(j + 1);
                    }
                }
            }
        }
    }
}
