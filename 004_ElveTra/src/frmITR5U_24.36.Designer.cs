using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void Cal_Capital112A(short intRow)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false)))
            {
                sprCG112A_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 4].Value)));
            }
            sprCG112A_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 9].Value)), 4);
            if (sprCG112A_Sheet1.Cells[intRow, 10].Text.Length > 14 & checked(sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14) > 0 & checked(sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14) <= 4)
            {
                sprCG112A_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 9].Value)), checked(sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14));
            }
            sprCG112A_Sheet1.Cells[intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 10].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 10].Value))));
            sprCG112A_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1]
            {
            Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 8].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 8].Value)))
            }, null, null, null));
            sprCG112A_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 11].Value)));
            sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[intRow, 12].Value)));
        }

        private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital115AD(checked((short)e.Row));
        }

        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = sprCG115AD_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void DeleteRowToolStripMenuItem_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                return;
            }
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduct", false) != 0)
            {
                if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSOther", false) == 0)
                {
                    sprOSOther_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDTAA", false) == 0)
                {
                    sprOS2_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDeduction", false) == 0)
                {
                    sprDeduction_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GA", false) == 0)
                {
                    spr80GA_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GB", false) == 0)
                {
                    spr80GB_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GC", false) == 0)
                {
                    spr80GC_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GD", false) == 0)
                {
                    spr80GD_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprIncChargebleIT3", false) == 0)
                {
                    sprIncChargebleIT3_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprAdvanceTax", false) == 0)
                {
                    sprAdvanceTax_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS16A", false) == 0)
                {
                    sprTDS16A_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS26QB", false) == 0)
                {
                    sprTDS26QB_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTCS", false) == 0)
                {
                    sprTCS_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITR2SchdTR", false) == 0)
                {
                    sprITR2SchdTR_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOS2", false) == 0)
                {
                    sprOS2_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchUD", false) == 0)
                {
                    sprSchUD_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITRDetails", false) == 0)
                {
                    sprITRDetails_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSch10AA", false) == 0)
                {
                    sprSch10AA_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprMemberInfo", false) == 0)
                {
                    sprMemberInfo_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprPTI", false) == 0)
                {
                    sprPTI_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GGA", false) == 0)
                {
                    spr80GGA_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80RA", false) == 0)
                {
                    spr80RA_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54D", false) == 0)
                {
                    sprCGDeduction54D_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54EC", false) == 0)
                {
                    sprCGDeduction54EC_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54G", false) == 0)
                {
                    sprCGDeduction54G_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSSI", false) == 0)
                {
                    sprOSSI_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchICDS", false) == 0)
                {
                    sprSchICDS_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80P", false) == 0)
                {
                    spr80P_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprVDA", false) == 0)
                {
                    sprVDA_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GGC", false) == 0)
                {
                    spr80GGC_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprsch80LA", false) == 0)
                {
                    sprsch80LA_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr115TDPaymentDetails", false) == 0)
                {
                    spr115TDPaymentDetails_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprEmtDTAA", false) == 0)
                {
                    sprEmtDTAA_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOtherExemptDetails", false) == 0)
                {
                    sprExempt_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSTCG4", false) == 0)
                {
                    sprSTCG4_Change(null, null);
                }
                else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDeduct9", false) == 0)
                {
                    sprDeduct9_Change(null, null);
                }
            }
        }

        private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void sprCGDeduction54D_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54D;
        }

        private void sprCGDeduction54EC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54EC;
        }

        private void sprCGDeduction54G_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54G;
        }

        private void sprCGDeduction54GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54GA;
        }

        private void sprCGSetOffLOsses_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGSetOffLOsses;
        }

        private void sprSetOffCY_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSetOffCY;
        }

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }

        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprCurrYearSetoff_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCurrYearSetoff;
        }

        private void sprSetoffBfLosses_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSetoffBfLosses;
        }

        private void sprBfCfLosses_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBfCfLosses;
        }

        private void spr80RA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80RA;
        }

        private void spr80P_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80P;
        }

        private void sprSchAMTC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchAMTC;
        }

        private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }

        private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }

        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }

        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }

        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        private void sprValidation_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprValidation;
        }

        private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprUnlisted;
        }

        private void sprAuditReport_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditReport;
        }

        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        private void sprOSAccruDtls_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSAccruDtls;
        }

        private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtOfShare.Text = Conversions.ToString(0);
            txtCapitalBalance.Text = Conversions.ToString(0);
            checked
            {
                int num = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= num; i++)
                {
                    txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value)));
                    txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value)));
                }
            }
        }

        private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = sprAuditReport_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void spr80GGA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGA);
        }

        private void spr80GGA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGA);
        }

        private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = spr80RA_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprsch80LA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprsch80LA);
        }

        private void sprsch80LA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprsch80LA);
        }

        private void sprSch80IAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSch80IAC);
        }

        private void sprSch80IAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSch80IAC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGC);
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGC);
        }

        private void spr80RA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        private void spr80RA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string text = "";
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
        }

        private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)));
        }

        private void btnSavePL_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                clsSaveData clsSaveData = new clsSaveData();
                clsSaveData.SaveBSFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
                clsSaveData.SavePLFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }
    }
}
