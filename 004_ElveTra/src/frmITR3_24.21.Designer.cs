using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void sprITR2SchFAF_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string temp = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-") == true)
            {
                temp = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(temp, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
            }
        }

        private void sprITR2SchFAG_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAG_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string temp = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                temp = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(temp, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
            }

        }

        private void sprITR2SchFAG_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string temp = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-") == true)
            {
                temp = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(temp, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
            }
        }

        private void sprITR2SchFAG_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string temp = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-") == true)
            {
                temp = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(temp, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
            }
        }

        private void sprSTCG4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSTCG4_Sheet1.RowCount += 1;
            }
        }
        private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string temp = "";
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-") == true)
            {
                temp = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(temp, "-")[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
            }
            sprSTCG4_Sheet1.SetActiveCell(e.Row, 1);

        }

        private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80RA_Sheet1.RowCount += 1;
            }
        }

        private void sprDeduct9_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprDeduct9_Sheet1.RowCount += 1;
            }
        }

        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string temp = "";
            if (sprDeduct9_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                temp = sprDeduct9_Sheet1.Cells[e.Row, 0].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(temp, "-")[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
            }
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            FarPoint.Win.Spread.CellType.ButtonCellType ctButton = new FarPoint.Win.Spread.CellType.ButtonCellType();
            ctButton.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[57, 4].CellType = ctButton;
            sprSTCG_Sheet1.Cells[57, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            sprSTCG_Change(null, null);
        }

        private void btnLTCG9_Click(object sender, EventArgs e)
        {

            pnlLTCG9.Visible = false;
            FarPoint.Win.Spread.CellType.ButtonCellType ctButton = new FarPoint.Win.Spread.CellType.ButtonCellType();
            ctButton.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[105, 4].CellType = ctButton;
            sprLTCG_Sheet1.Cells[105, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
            sprLTCG_Change(null, null);
        }

        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOSOther_Sheet1.RowCount += 1;
            }
        }

        private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOSSI_Sheet1.RowCount += 1;
            }
        }

        private void sprOSPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOSPTI_Sheet1.RowCount += 1;
            }
        }

        private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOS2_Sheet1.RowCount += 1;
            }
        }

        private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtDTAA.Text = Conversions.ToString( 0);
            var loopTo = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            for (short i = (short)0; i <= loopTo; i = unchecked((short)(i + 1)))
            {
                if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString( Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value)));
                }
                else if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "No", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString( 0);
                }
                else
                {
                    txtDTAA.Text = Conversions.ToString( Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value)));
                }
            }

        }

        private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string temp = "";
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-") == true)
            {
                temp = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(temp, "-")[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
            }
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble((1).ToString()));
            }
            else
            {
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);


                switch (TPITRMod1.activeSpread.Name ?? "")
                {
                    case "sprSalary":
                        {
                            sprSalary_Change(null, null);
                            break;
                        }

                    case "sprOtherAllowanceDetails":
                        {
                            sprOtherAllowanceDetails_Change(null, null);
                            break;
                        }

                    case "sprDTAA":
                        {
                            sprOS2_Change(null, null);
                            break;
                        }

                    case "sprDeduction":
                        {
                            sprDeduction_Change(null, null);
                            break;
                        }

                    case "spr80GA":
                        {
                            spr80GA_Change(null, null);
                            break;
                        }

                    case "spr80GB":
                        {
                            spr80GB_Change(null, null);
                            break;
                        }

                    case "spr80GC":
                        {
                            spr80GC_Change(null, null);
                            break;
                        }

                    case "spr80GD":
                        {
                            spr80GD_Change(null, null);
                            break;
                        }

                    case "spr80GGA":
                        {
                            spr80GGA_Change(null, null);
                            break;
                        }

                    case "sprIncChargebleIT3":
                        {
                            sprIncChargebleIT3_Change(null, null);
                            break;
                        }

                    case "sprAdvanceTax":
                        {
                            sprAdvanceTax_Change(null, null);
                            break;
                        }

                    case "sprTDS16":
                        {
                            sprTDS16_Change(null, null);
                            break;
                        }

                    case "sprTDS16A":
                        {
                            sprTDS16A_Change(null, null);
                            break;
                        }

                    case "sprTDS26QB":
                        {
                            sprTDS26QB_Change(null, null);
                            break;
                        }

                    case "sprTCS":
                        {
                            sprTCS_Change(null, null);
                            break;
                        }

                    case "sprITR2SchdTR":
                        {
                            sprITR2SchdTR_Change(null, null);
                            break;
                        }

                    case "sprOSOther":
                        {
                            sprOSOther_Change(null, null);
                            break;
                        }

                    case "sprOS2":
                        {
                            sprOS2_Change(null, null);
                            break;
                        }

                    case "sprSchUD":
                        {
                            sprSchUD_Change(null, null);
                            break;
                        }

                    case "sprOtherExemptDetails":
                        {
                            sprOtherExemptDetails_Change(null, null);
                            break;
                        }

                    case "sprSch10AA":
                        {
                            sprSch10AA_Change(null, null);
                            break;
                        }

                    case "sprSchIFPartenerDetail":
                        {
                            sprSchIFPartenerDetail_Change(null, null);
                            break;
                        }

                    case "sprCG112A":
                        {
                            sprCG112A_Change(null, null);
                            break;
                        }

                    case "sprCG115AD":
                        {
                            sprCG115AD_Change(null, null);
                            break;
                        }

                    case "spr80RA":
                        {
                            spr80RA_Change(null, null);
                            break;
                        }

                    case "sprPTI":
                        {
                            sprPTI_Change(null, null);
                            break;
                        }

                    case "sprVDA":
                        {
                            sprVDA_Change(null, null);
                            break;
                        }
                }
            }
        }
    }
}
