using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Windows.Forms;
namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {

        private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short intColNo = 1;
            string currentITRDetailsTag = ITRDetailsTag;
            switch (currentITRDetailsTag ?? "")
            {
                case "ER_Expenses":
                    {
                        intColNo = 1;
                        break;
                    }

                case "ER_OthInc":
                    {
                        intColNo = 2;
                        break;
                    }

                case "EC_CapitalExp":
                    {
                        intColNo = 1;
                        break;
                    }

                case "EC_OthInc":
                    {
                        intColNo = 1;
                        break;
                    }

                case "AI_OthInc":
                    {
                        intColNo = 1;
                        break;
                    }

                case "LTCG_Improve":
                    {
                        intColNo = 3;
                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        intColNo = 4;
                        break;
                    }

                case "LTCG_LandDed":
                    {
                        intColNo = 2;
                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        intColNo = 4;
                        break;
                    }

                case "STCG_LandDed":
                    {
                        intColNo = 2;
                        break;
                    }

                case "STCG_Land":
                    {
                        intColNo = 5;
                        break;
                    }

                case "LTCG_Land":
                    {
                        intColNo = 5;
                        break;
                    }

                case "BP_IncCredited":
                    {
                        intColNo = 1;
                        break;
                    }

                case "BP_Exempt":
                    {
                        intColNo = 1;
                        break;
                    }

                case "BP_Expendebited":
                    {
                        intColNo = 1;
                        break;
                    }
            }

            txtITRDetails.Text = Conversions.ToString(0);

            var loopTo = Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(sprITRDetails_Sheet1.Cells[i, intColNo].Value));
        }

        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    {
                        sprUnlisted.Width = (TabPage1.Width - 50);
                        sprRegApprUnderITADtls.Width = (TabPage1.Width - 50);
                        sprRegApprUnderOthITADtls.Width = (TabPage1.Width - 50);
                        break;
                    }

                case 1:
                    {
                        sprAuditDetails.Width = (TabPage2.Width - 50);
                        break;
                    }

                case 2:
                    {
                        sprMember.Width = (TabPage10.Width - 50);
                        sprSchLAuthorName.Width = (TabPage10.Width - 50);
                        sprSchLNamePY.Width = (TabPage10.Width - 50);
                        sprSchLContribution.Width = (TabPage10.Width - 50);
                        sprSchLRelativesName.Width = (TabPage10.Width - 50);
                        break;
                    }

                case 6:
                    {
                        sprAmtAccumulatedDetail.Width = (TabPage5.Width - 50);
                        sprScheduleD.Width = (TabPage5.Width - 50);
                        break;
                    }

                case 8:
                    {
                        sprSchKPartB.Width = (TabPage9.Width - 50);
                        sprSchjA2.Width = (TabPage9.Width - 50);
                        sprschJB.Width = (TabPage9.Width - 50);
                        sprSchKPartC.Width = (TabPage9.Width - 50);
                        sprSchKPartD.Width = (TabPage9.Width - 50);
                        sprSchKPartE.Width = (TabPage9.Width - 50);
                        break;
                    }

                case 9:
                    {
                        sprBalanceSheet.Height = (TabPage16.Height - 50);
                        break;
                    }

                case 10:
                    {
                        sprSchER.Height = (TabPage22.Height - 50);
                        break;
                    }

                case 13:
                    {
                        sprSchduleIE3.Width = (TabPage24.Width - 50);
                        sprSchduleIE4.Width = (TabPage24.Width - 50);
                        break;
                    }

                case 21:
                    {
                        sprTDS16A.Width = (TabPage4.Width - 50);
                        sprTDS26QB.Width = (TabPage4.Width - 50);
                        sprTCS.Width = (TabPage4.Width - 50);
                        break;
                    }

                case 25:
                    {
                        sprSchITR2FAA.Width = (TabPage17.Width - 50);
                        sprSchITR2FA2.Width = (TabPage17.Width - 50);
                        sprSchITR2FA3.Width = (TabPage17.Width - 50);
                        sprSchITR2FA4.Width = (TabPage17.Width - 50);
                        sprITR2SchFAB.Width = (TabPage17.Width - 50);
                        sprITR2SchFAC.Width = (TabPage17.Width - 50);
                        sprITR2SchFAD.Width = (TabPage17.Width - 50);
                        sprITR2SchFAE.Width = (TabPage17.Width - 50);
                        sprITR2SchFAF.Width = (TabPage17.Width - 50);
                        sprITR2SchFAG.Width = (TabPage17.Width - 50);
                        break;
                    }

                case 26:
                    {
                        sprDtlsSHEndPreviousYearUC.Width = (TabPage15.Width - 50);
                        sprDtlsEquityShareEndPrvYr.Width = (TabPage15.Width - 50);
                        sprSHDtlsAnyTimePrevYearUC.Width = (TabPage15.Width - 50);
                        break;
                    }
            }
        }

        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (grpITR2CoOwnProperty.Visible == false)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.BringToFront();
            }
            else
            {
                grpITR2CoOwnProperty.Visible = false;
            }
        }

        private void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
        {
            var tbcSender = (TabControl)sender;
            var g = e.Graphics;
            string tabName = tbcSender.TabPages[e.Index].Text;
            var sizeText = g.MeasureString(tabName, tbcSender.Font);
            int posx = e.Bounds.Left + 6;
            int posy = Convert.ToInt32(Math.Round(e.Bounds.Top + (e.Bounds.Height - sizeText.Height) / 2f));
            // if this tab is the current selected tab draw its text in bold navy
            if (tbcSender.SelectedIndex == e.Index)
            {
                var sf = new StringFormat();
                sf.Alignment = StringAlignment.Near;
                sf.LineAlignment = StringAlignment.Center;
                var font = new Font(ITRTab.Font, FontStyle.Bold);
                e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text, font, Brushes.Navy, e.Bounds, new StringFormat(sf));
                return;
            }
            // Draw the text of any other tab
            g.DrawString(tabName, this.Font, Brushes.Black, posx, posy);
        }

        private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAdvanceTax_Sheet1.RowCount += 1;
            }
        }

        private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprProjectOrInstDtls_Sheet1.RowCount += 1;
            }
        }

        private void sprOtherDetailB1_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOtherDetailB1_Sheet1.RowCount += 1;
            }
        }

        private void sprAuditDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAuditDetails_Sheet1.RowCount += 1;
            }
        }

        private void sprAmtAccumulatedDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
        }

        private void sprSchKPartC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchKPartC_Sheet1.RowCount += 1;
            }
        }

        private void sprSchKPartD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchKPartD_Sheet1.RowCount += 1;
            }
        }

        private void sprSchKPartE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchKPartE_Sheet1.RowCount += 1;
            }
        }

        private void sprSchLAuthorName_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchLAuthorName_Sheet1.RowCount += 1;
            }
        }

        private void sprSchLNamePY_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchLNamePY_Sheet1.RowCount += 1;
            }
        }

        private void sprSchLContribution_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchLContribution_Sheet1.RowCount += 1;
            }
        }

        private void sprSchLRelativesName_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchLRelativesName_Sheet1.RowCount += 1;
            }
        }

        private void HPAdvanceNext()
        {
            sprHouseProperty_Sheet1.ColumnCount += 1;
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
            var loopTo = (short)(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
            for (int j = 0; j <= loopTo; j++)
            {

                sprHouseProperty_Sheet1.Cells[j, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[j, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                sprHouseProperty_Sheet1.Cells[j, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[j, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                sprHouseProperty_Sheet1.Cells[j, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[j, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
            }
        }

        private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS26QB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QB_Sheet1.RowCount += 1;
            }
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTCS_Sheet1.RowCount += 1;
            }
        }

        private void ClearForm()
        {
            foreach (System.Windows.Forms.TabPage tabItem in ITRTab.TabPages)
            {
                foreach (object c in tabItem.Controls)
                {
                    if (c is FarPoint.Win.Spread.FpSpread)
                    {
                        var spr = (FarPoint.Win.Spread.FpSpread)c;
                        short intCols = 0;
                        short intStRow = 0;
                        intStRow = 0;
                        switch (((FarPoint.Win.Spread.FpSpread)c).Name ?? "")
                        {
                            case "sprHouseProperty":
                            case "sprSchER":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "spr115BBI":
                            case "SprScheduleR":
                            case "sprSchIA":
                            case "sprSchDA":
                                {
                                    intCols = 1;
                                    break;
                                }

                            case "sprDetails":
                            case "sprMATC":
                            case "sprSch115TD":
                            case "sprSchLA":
                                {
                                    intCols = 2;
                                    break;
                                }

                            case "sprSCHAMT":
                                {
                                    intCols = 3;
                                    break;
                                }

                            case "sprSchBP":
                            case "sprMAT":
                                {
                                    intCols = 4;
                                    break;
                                }

                            case "sprCG":
                                {
                                    intCols = 6;
                                    break;
                                }

                            case "sprSchAMTC":
                                {
                                    spr.ActiveSheet.Cells[0, 5].Text = "";
                                    spr.ActiveSheet.Cells[1, 5].Text = "";
                                    spr.ActiveSheet.Cells[2, 5].Text = "";
                                    spr.ActiveSheet.Cells[12, 5].Text = "";
                                    spr.ActiveSheet.Cells[13, 5].Text = "";
                                    intStRow = 7;
                                    intCols = 1;
                                    break;
                                }

                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprSTCGLand":
                            case "sprLTCGLand":
                                {
                                    intCols = 4;
                                    intStRow = 1;
                                    break;
                                }

                            case "sprBalanceSheet":
                                {
                                    intCols = 6;
                                    intStRow = 0;
                                    break;
                                }

                            case "sprCGSetOffLOsses":
                                {
                                    intCols = 3;
                                    intStRow = 0;
                                    break;
                                }

                            case "sprSchET":
                                {
                                    intCols = 2;
                                    intStRow = 0;
                                    break;
                                }

                            case "sprBPSetOff":
                                {
                                    intCols = 2;
                                    intStRow = 3;
                                    break;
                                }

                            case "sprCurrYearSetoff":
                                {
                                    continue;
                                }
                        }

                        if (intStRow == 0 & intCols == 0)
                        {
                            spr.ActiveSheet.RowCount = 0;
                            spr.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            var loopTo = Convert.ToInt16(spr.ActiveSheet.NonEmptyRowCount - 1);
                            for (short i = intStRow, loopTo1 = loopTo; i <= loopTo1; i++)
                            {
                                var loopTo2 = Convert.ToInt16(spr.ActiveSheet.NonEmptyColumnCount - 1);
                                for (short j = intCols, loopTo3 = loopTo2; j <= loopTo3; j++)
                                {
                                    if (spr.ActiveSheet.Cells[i, j].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                        spr.ActiveSheet.Cells[i, j].Value = false;
                                    if (Operators.CompareString(spr.ActiveSheet.Cells[i, j].Formula, "", false) == 0)
                                        spr.ActiveSheet.Cells[i, j].Text = "";
                                }
                            }
                        }
                    }
                }

                object tbpTemp = tabItem;
                TPITRMod1.ClearControlText(ref tbpTemp);
            }
            CreateRow_ScheduleI();
            FillITRDetails("");
            grbITRDetails.Visible = false;
        }

        private void CreateRow_ScheduleI()
        {
            int x;
            sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
            int intTempInt = Convert.ToInt32(Math.Round(Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - Conversions.ToDouble("1")));
            int intTempInt2 = intTempInt + 1;
            x = 5;
            do
            {
                sprAmtAccumulatedDetail_Sheet1.Cells[x, 0].Text = Strings.Trim(Conversion.Str(intTempInt) + "-" + Strings.Right(Conversion.Str(intTempInt2), 2));
                intTempInt -= 1;
                intTempInt2 -= 1;
                x += -1;
            }
            while (x >= 0);
        }
    }
}
