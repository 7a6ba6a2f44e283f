using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
   public partial class frmITR2U_25 : Form
   {
      private void CalculateTotalCG()
      {
         double num = 0.0;
         double num2 = 0.0;
         double num3 = 0.0;
         double num4 = 0.0;
         double num5 = 0.0;
         double num6 = 0.0;
         double num7 = 0.0;
         double num8 = 0.0;
         double num9 = 0.0;
         short num10 = checked((short)(this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1));
         for (short i = 4; i <= num10; i = checked((short)unchecked(i + 1)))
         {
            num5 += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[12, (int)i].Value));
         }
         this.txtTotalCGSTCG.Text = Conversions.ToString(num5 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[12, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[52, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[58, 4].Value)));
         num5 = num5 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[56, 4].Value)) + this.dblSTCGBuyBackShareApp;
         num6 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[14, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[54, 4].Value)) + this.dblSTCGBuyBackShare20;
         num4 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[53, 4].Value));
         num7 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[55, 4].Value)) + this.dblSTCGBuyBackShare30;
         if (this.ChkManual.Checked)
         {
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            if (num4 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-num4);
               this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(num4);
            }
            if (num6 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-num6);
               this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(num6);
            }
            if (num7 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-num7);
               this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(num7);
            }
            if (num5 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-num5);
               this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(num5);
            }
            num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value));
            if (num2 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-num2);
               this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(num2);
            }
            if (num2 > 0.0 & Conversion.Val(this.txtTotalCGSTCG.Text) == 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
         }
         num = 0.0;
         short num11 = checked((short)(this.sprLTCGLand_Sheet1.ColumnCount - 1));
         for (short i = 4; i <= num11; i = checked((short)unchecked(i + 1)))
         {
            num += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCGLand_Sheet1.Cells[15, (int)i].Value));
         }
         this.txtTotalLTCG.Text = Conversions.ToString(num + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[23, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[39, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[60, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[72, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[90, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[112, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[122, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[139, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[147, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[150, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[157, 4].Value)));
         num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[40, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[61, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[74, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[91, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[93, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[113, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[123, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[151, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[153, 4].Value)) + this.dblLTCGBuyBackShare10;
         num9 = Conversion.Val(this.txtTotalAfter23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[25, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[41, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[62, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[75, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[92, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[114, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[124, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[141, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[149, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[152, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[154, 4].Value)) + this.dblLTCGBuyBackShare125;
         num8 = Conversion.Val(this.txtTotalBefore23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[24, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[73, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[140, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[148, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[155, 4].Value));
         if (this.ChkManual.Checked)
         {
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
            if (num3 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-num3);
               this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(num3);
            }
            if (num9 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-num9);
               this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(num9);
            }
            if (num8 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-num8);
               this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(num8);
            }
            num = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value));
            if (num < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = (object)-num;
               this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = (object)num;
            }
            if (num > 0.0 & Conversion.Val(this.txtTotalLTCG.Text) == 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
            }
         }
      }

      private void CGIntraSetoff()
      {
         TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + Conversions.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
         DataTable table = new DataTable();
         table = Connect.GetTable(TPITRMod1.strsql);
         string text = "";
         short num = 0;
         int num2 = 1;
         do
         {
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 3].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 4].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 5].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 7].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 8].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 9].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 10].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[num2, 11].Text = "";
            num2 = checked(num2 + 1);
         }
         while (num2 <= 9);
         if (table.Rows.Count > 0)
         {
            short num3 = checked((short)(table.Rows.Count - 1));
            for (short i = 0; i <= num3; i = checked((short)unchecked(i + 1)))
            {
               text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[(int)i]["TypeOfCapital"].ToString())), "", RuntimeHelpers.GetObjectValue(table.Rows[(int)i]["TypeOfCapital"].ToString())));
               switch (text)
               {
                  case "Loss to be set off":
                     num = 0;
                     break;
                  case "Short Term Capital Gain @ 15 %":
                     num = 1;
                     break;
                  case "Short Term Capital Gain @ 20 %":
                     num = 2;
                     break;
                  case "Short Term Capital Gain @ 30 %":
                     num = 3;
                     break;
                  case "Short Term Capital Gain @ App.":
                     num = 4;
                     break;
                  case "Long Term Capital Gain @ 10%":
                     num = 6;
                     break;
                  case "Long Term Capital Gain @ 12.5 %":
                     num = 7;
                     break;
                  case "Long Term Capital Gain @20%":
                     num = 8;
                     break;
                  case "Total Loss set off ":
                     num = 10;
                     break;
                  case "Loss remaining after set off ":
                     num = 11;
                     break;
               }
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 2].Value = Conversion.Val(table.Rows[(int)i]["Income"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 3].Value = Conversion.Val(table.Rows[(int)i]["STCG15"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 4].Value = Conversion.Val(table.Rows[(int)i]["STCG20"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 5].Value = Conversion.Val(table.Rows[(int)i]["STCG30"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 6].Value = Conversion.Val(table.Rows[(int)i]["STCGApp"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 8].Value = Conversion.Val(table.Rows[(int)i]["LTCG10"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 9].Value = Conversion.Val(table.Rows[(int)i]["LTCG125"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 10].Value = Conversion.Val(table.Rows[(int)i]["LTCG20"].ToString());
               this.sprCGSetOffLOsses_Sheet1.Cells[num, 12].Value = Conversion.Val(table.Rows[(int)i]["CGafterSetOff"].ToString());
            }
         }
      }
   }
}
