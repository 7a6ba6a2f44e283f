using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        void CalculateTotalCG()
        {
            double nLT1 = 0d;
            double nLT2 = 0d;

            double nST1 = 0d;
            double nST2 = 0d;
            double nST3 = 0d;
            double neCb = 0d;
            double nelCb = 0d;

            int i = 0;
            nST1 = 0;
            nST2 = 0; nST3 = 0; nLT1 = 0d; nLT2 = 0d;
            for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                nST3 += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
            txtTotalCGSTCG.Text = Conversions.ToString(nST3 + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value));
            nST1 = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value);
            nST2 = Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value);
            nST3 = nST3 + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value)
                + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);
            if (Conversion.Val(txtTotalCGSTCG.Text) != 0d)
            {
                if (nST1 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-nST1);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(nST1);
                }
                if (nST2 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-nST2);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(nST2);
                }
                if (nST3 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-nST3);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(nST3);
                }
                neCb = Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value = neCb;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";

            }
            //////Long Term
            for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                nLT1 += Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value);
            // For Land & Building

            txtTotalLTCG.Text = Conversions.ToString(nLT1 + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value)
                + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[78, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[101, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[105, 4].Value));
            nLT1 = nLT1 + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[104, 4].Value);
            nLT2 = Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) +
            Conversion.Val(sprLTCG_Sheet1.Cells[78, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[102, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value);
            if (Conversion.Val(txtTotalLTCG.Text) != 0d)
            {
                if (nLT2 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-nLT2);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(nLT2);
                }
                if (nLT1 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-nLT1);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(nLT1);
                }
                nelCb = Conversion.Val(sprLTCG_Sheet1.Cells[105, 4].Value);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value = nelCb;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
            }
            CGSetOff();
        }
    }
}
