using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;
namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        private void ImportSchedule80IA_80IB_80IC_80P(
            ref ITR5Json ITR5)
        {
            if (!Information.IsNothing((object)ITR5.Schedule80_IA))
            {
                if (!Information.IsNothing((object)ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
                        txtINFRAFAC.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
                        txtPOWER.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule80_IA.TotSchedule80_IA));
            }
            if (!Information.IsNothing((object)ITR5.Schedule80_IB))
            {
                if (!Information.IsNothing((object)ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80LocOrDescCode) && !Information.IsNothing((object)ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80LocOrDescCode) && !Information.IsNothing((object)ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
                        txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80LocOrDescCode) && !Information.IsNothing((object)ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
                        txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80LocOrDescCode) && !Information.IsNothing((object)ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
                        txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80LocOrDescCode) && !Information.IsNothing((object)ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
                        txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule80_IB.TotSchedule80_IB));
            }
            if (!Information.IsNothing((object)ITR5.Schedule80_IC))
            {
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
                        txtINDSTRL_SIKKIM.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_HP.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_UTTARANCHAL.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_ASSAM.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_ARUNPRADESH.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_MANIPUR.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_MIZORAM.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_MEGHALAYA.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_NAGALND.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson schedule80DeductAmtDtlsJson in ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
                        txtINDSRTL_TRIPURA.Text = Conversions.ToString(Conversion.Val((object)schedule80DeductAmtDtlsJson.DeductAmountSec80));
                }
                txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast));
                txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule80_IC.TotSchedule80_IC));
            }
            if (!Information.IsNothing((object)ITR5.Schedule80P))
            {
                short num = 0;
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2aiCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2ai";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2aiCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2ai;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2aiiCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2aii";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2aiiCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2aii;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2aiiiCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2aiii";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2aiiiCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2aiii;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiiAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2aivCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2aiv";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2aivCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2aiv;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aivAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2avCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2av";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2avCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2av;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2avAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2aviCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2avi";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2aviCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2avi;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2aviiCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2avii";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2aviiCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2avii;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviiAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2bCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2b";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2bCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2b;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2bAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2ciCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2ci";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2ciCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2ci;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2ciiCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2cii";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2ciiCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2cii;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciiAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2dCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2d";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2dCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2d;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2dAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2eCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2e";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2eCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2e;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2eAmt);
                    num = checked((short)((int)num + 1));
                }
                if (!Information.IsNothing((object)ITR5.Schedule80P.Sec80P2fCode))
                {
                    if (num >= checked(spr80P_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView sheetView = spr80P_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    spr80P_Sheet1.Cells[(int)num, 0].Value = (object)"Sec80P2f";
                    spr80P_Sheet1.Cells[(int)num, 1].Value = (object)ITR5.Schedule80P.Sec80P2fCode;
                    spr80P_Sheet1.Cells[(int)num, 2].Value = (object)ITR5.Schedule80P.Sec80P2f;
                    spr80P_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2fAmt);
                    num = checked((short)((int)num + 1));
                }
                txt80PTotal.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotal);
                txt80PEligiAmt.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotalAmt);
            }
            spr80P_Change(null, null);
        }
    }
}
