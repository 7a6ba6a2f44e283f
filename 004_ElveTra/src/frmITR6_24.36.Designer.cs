using System;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using ElvaTec;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using ElveTra;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {

        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            pnlstcg4.Visible = false;
            sprSTCG4_Change(null, null);
            sprSTCG_Change(null, null);
        }

        private void sprSTCG4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                var withBlock = this.sprSTCG4_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtNotTaxUsDTAAStcg.Text = "";
            txtTotalAmtTaxUsDTAAStcg.Text = "";
            txtTotalDTA.Text = "";

            for (var i = 0; i <= checked(this.sprSTCG4_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTotalDTA.Text = Conversions.ToString(Conversion.Val(txtTotalDTA.Text) + Conversion.Val(this.sprSTCG4_Sheet1.Cells[i, 0].Value));
                txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text) + Conversion.Val(this.sprSTCG4_Sheet1.Cells[i, 0].Value));

                if (Operators.CompareString(this.sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0)
                {
                    txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text) + Conversion.Val(this.sprSTCG4_Sheet1.Cells[i, 0].Value));
                }
            }

            this.sprSTCG_Sheet1.Cells[57, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text);
        }

        private void CalculateTotalCG()
        {
            double stcg, stcg_el, stcg_OtherthanEL;
            double ltcg = 0;
            double ltcg_el = 0;

            stcg = 0; stcg_el = 0; stcg_OtherthanEL = 0;
            double ltcell = 0;
            double stcell = 0;

            for (var j = 4; j <= checked(this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1); j++)
                stcg_OtherthanEL = stcg_OtherthanEL + Conversion.Val(this.sprSTCGLand_Sheet1.Cells[12, j].Value);
            txtTotalCGSTCG.Text = Conversions.ToString(stcg_OtherthanEL + Conversion.Val(this.sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[53, 4].Value) - Conversion.Val(this.sprSTCG_Sheet1.Cells[57, 4].Value));
            stcg = Conversion.Val(this.sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[54, 4].Value);
            stcg_el = Conversion.Val(this.sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[55, 4].Value);
            stcg_OtherthanEL = stcg_OtherthanEL + Conversion.Val(this.sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[56, 4].Value);
            ltcell = Conversion.Val(this.sprSTCG_Sheet1.Cells[57, 4].Value);

            this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ltcell);
            //     :Total Deduction Amt Capital Gain
            if (Conversion.Val(stcg) < 0)
            {
                //     :S.T.C.G Deduction
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(0 - Conversion.Val(stcg));
                this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            }
            else
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(stcg);
            }
            if (Conversion.Val(stcg_el) < 0)
            {
                //     :S.T.C.G EL Deduction
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(0 - Conversion.Val(stcg_el));
                this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            }
            else
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(stcg_el);
            }
            if (Conversion.Val(stcg_OtherthanEL) < 0)
            {
                //     :S.T.C.G Other than EL Deduction
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(0 - Conversion.Val(stcg_OtherthanEL));
                this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            }
            else
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(stcg_OtherthanEL);
            }

            for (var j = 4; j <= checked(this.sprLTCGLand_Sheet1.NonEmptyColumnCount - 1); j++)
                ltcg_el = ltcg_el + Conversion.Val(this.sprLTCGLand_Sheet1.Cells[13, j].Value);
            txtTotalLTCG.Text = Conversions.ToString(ltcg_el + Conversion.Val(this.sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[89, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[94, 4].Value) - Conversion.Val(this.sprLTCG_Sheet1.Cells[98, 4].Value));
            ltcg_el = ltcg_el + Conversion.Val(this.sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[89, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[97, 4].Value);
            ltcg = Conversion.Val(this.sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[95, 4].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[96, 4].Value);
            stcell = Conversion.Val(this.sprLTCG_Sheet1.Cells[98, 4].Value);

            this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(stcell);
            if (Conversion.Val(ltcg) < 0)
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(0 - Conversion.Val(ltcg));
                this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
            else
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ltcg);
            }
            if (Conversion.Val(ltcg_el) < 0)
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(0 - Conversion.Val(ltcg_el));
                this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            }
            else
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ltcg_el);
            }

            CGSetOff();

        }
    }
}
