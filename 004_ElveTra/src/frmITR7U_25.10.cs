/*
 * Event handlers for a form built on FarPoint Spread grids and text boxes. Together they total a
 * details grid column, size grids to their tab pages, add rows when the user tabs past the end of
 * a sheet, and owner-draw the tab headers. They also recompute a chain of ITRU amounts and copy a
 * house-property column. Amounts live as text and are read with Conversion.Val, so blank text
 * counts as 0 and only a leading numeric prefix is used. The ITRU figures form a pipeline through
 * text boxes: aggregate liability, then additional liability, then net payable, then tax due. Each
 * step reads the box the step before it filled.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Sums one column of the details sheet into txtITRDetails, choosing the column from
        /// ITRDetailsTag. A tag that matches none of the listed strings keeps the starting value,
        /// column 1. Comparison is case-sensitive because the third argument is false. Example: tag
        /// "LTCG_Land" selects column 5, and rows holding 100 and 250 give 350.
        /// </summary>
        private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short num = 1;
            string itrDetailsTag = ITRDetailsTag;
            if (Operators.CompareString(itrDetailsTag, "ER_Expenses", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "ER_OthInc", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(itrDetailsTag, "EC_CapitalExp", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "EC_OthInc", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "AI_OthInc", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_Improve", false) == 0)
            {
                num = 3;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_DeemedInc", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(itrDetailsTag, "STCG_DeemedCG", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(itrDetailsTag, "STCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(itrDetailsTag, "STCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(itrDetailsTag, "BP_IncCredited", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "BP_Exempt", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "BP_Expendebited", false) == 0)
            {
                num = 1;
            }
            // The total is reset first because the loop adds each cell to whatever the box already
            // shows; without this, totals from earlier edits would pile up.
            txtITRDetails.Text = Conversions.ToString(0);
            // With no non-empty rows this is -1, the loop body never runs, and the box stays 0.
            // The checked cast to short throws OverflowException if NonEmptyRowCount - 1 exceeds
            // 32767.
            short num2 = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
            for (short num3 = 0; num3 <= num2; num3 = checked((short)unchecked(num3 + 1)))
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)num3, (int)num].Value)));
        }

        /// <summary>
        /// Fits the grids of one tab to that tab's page, 50 pixels smaller than the page. Example:
        /// TabPage1 at 900 wide makes each of its grids 850. Cases 9 and 10 set Height instead of
        /// Width. Any index not listed changes nothing.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                // The index maps to pages as coded here. For example, 2 uses TabPage10 and 21 uses
                // TabPage4, so the index is not the page number.
                case 0:
                    {
                        sprUnlisted.Width = checked(TabPage1.Width - 50);
                        sprRegApprUnderITADtls.Width = checked(TabPage1.Width - 50);
                        sprRegApprUnderOthITADtls.Width = checked(TabPage1.Width - 50);
                        break;
                    }

                case 1:
                    {
                        sprAuditDetails.Width = checked(TabPage2.Width - 50);
                        break;
                    }

                case 2:
                    {
                        sprMember.Width = checked(TabPage10.Width - 50);
                        sprSchLAuthorName.Width = checked(TabPage10.Width - 50);
                        sprSchLNamePY.Width = checked(TabPage10.Width - 50);
                        sprSchLContribution.Width = checked(TabPage10.Width - 50);
                        sprSchLRelativesName.Width = checked(TabPage10.Width - 50);
                        break;
                    }

                case 6:
                    {
                        sprAmtAccumulatedDetail.Width = checked(TabPage5.Width - 50);
                        sprScheduleD.Width = checked(TabPage5.Width - 50);
                        break;
                    }

                case 8:
                    {
                        sprSchKPartB.Width = checked(TabPage9.Width - 50);
                        sprSchjA2.Width = checked(TabPage9.Width - 50);
                        sprschJB.Width = checked(TabPage9.Width - 50);
                        sprSchKPartC.Width = checked(TabPage9.Width - 50);
                        sprSchKPartD.Width = checked(TabPage9.Width - 50);
                        sprSchKPartE.Width = checked(TabPage9.Width - 50);
                        break;
                    }

                case 9:
                    {
                        sprBalanceSheet.Height = checked(TabPage16.Height - 50);
                        break;
                    }

                case 10:
                    {
                        sprSchER.Height = checked(TabPage22.Height - 50);
                        break;
                    }

                case 13:
                    {
                        sprSchduleIE3.Width = checked(TabPage24.Width - 50);
                        sprSchduleIE4.Width = checked(TabPage24.Width - 50);
                        break;
                    }

                case 21:
                    {
                        sprTDS16A.Width = checked(TabPage4.Width - 50);
                        sprTDS26QB.Width = checked(TabPage4.Width - 50);
                        sprTCS.Width = checked(TabPage4.Width - 50);
                        break;
                    }

                case 25:
                    {
                        sprSchITR2FAA.Width = checked(TabPage17.Width - 50);
                        sprSchITR2FA2.Width = checked(TabPage17.Width - 50);
                        sprSchITR2FA3.Width = checked(TabPage17.Width - 50);
                        sprSchITR2FA4.Width = checked(TabPage17.Width - 50);
                        sprITR2SchFAB.Width = checked(TabPage17.Width - 50);
                        sprITR2SchFAC.Width = checked(TabPage17.Width - 50);
                        sprITR2SchFAD.Width = checked(TabPage17.Width - 50);
                        sprITR2SchFAE.Width = checked(TabPage17.Width - 50);
                        sprITR2SchFAF.Width = checked(TabPage17.Width - 50);
                        sprITR2SchFAG.Width = checked(TabPage17.Width - 50);
                        break;
                    }

                case 26:
                    {
                        sprDtlsSHEndPreviousYearUC.Width = checked(TabPage15.Width - 50);
                        sprDtlsEquityShareEndPrvYr.Width = checked(TabPage15.Width - 50);
                        sprSHDtlsAnyTimePrevYearUC.Width = checked(TabPage15.Width - 50);
                        break;
                    }
            }
        }

        /// <summary>
        /// Toggles the co-owner group. BringToFront on showing keeps it drawn above controls that
        /// overlap it on the form.
        /// </summary>
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (!grpITR2CoOwnProperty.Visible)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.BringToFront();
            }
            else
                grpITR2CoOwnProperty.Visible = false;
        }

        /// <summary>
        /// Rebuilds the total of the five head fields from scratch each time, so editing any one
        /// field gives a fresh sum rather than an increment. Example: 500000, -20000, 0, 15000 and
        /// 3000 give 498000.
        /// </summary>
        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        //Aggregate of tax payable of current year and last returns are not issued 
        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            // Base case: AmtPayable + RefundClaimed - (AmtPayableonLastValidRet + RegularSA +
            // AmtRefundable). Example: 10000 + 2000 - (3000 + 1000 + 500) = 7500.
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            // A positive claimed refund recomputes the not-issued figure and forces the issued
            // figure to 0, so only one of the pair carries the amount.
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            // A positive issued refund swaps in RefundIssue and zeroes the not-issued figure. This
            // block runs last, so if both refund fields are positive the issued result wins.
            if (Conversion.Val(txtITRURefundIssue.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// When the user advances forward past the last cell, one row is appended so entry can
        /// continue. The other Advance handlers below follow the same rule for their own sheets.
        /// </summary>
        private void sprReturn_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
        }

        private void sprReasons_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUReasons_Sheet1.RowCount = checked(sprITRUReasons_Sheet1.RowCount + 1);
        }

        private void sprITRUTxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
        }

        private void sprITRUTxPayment2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// Turns the combined aggregate liability, less the 234F amount, into the additional
        /// liability. Both outputs are zeroed first so stale values never survive a recompute. The
        /// rate comes from cboITRUTaxReturn's index: 0 gives 25%, 1 gives 50%, 2 gives 60% and 3
        /// gives 70%. Any other index, including -1 with nothing selected, gives 0, and so does a
        /// base of zero or less. Rounding goes to whole units, with halves rounded away from zero.
        /// Example: base 1002 at index 0 gives 250.5, rounded to 251.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double num = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (num > 0.0)
            {
                if (cboITRUTaxReturn.SelectedIndex == 0)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.25, 0, MidpointRounding.AwayFromZero));
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.5, 0, MidpointRounding.AwayFromZero));
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.6, 0, MidpointRounding.AwayFromZero));
                else if (cboITRUTaxReturn.SelectedIndex == 3)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.7, 0, MidpointRounding.AwayFromZero));
                else
                    txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            else
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            // The calls are direct and in this order: net payable must be rebuilt from the new
            // additional liability before tax due subtracts 140B from it. Null arguments work
            // because neither handler reads sender or e.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Rewrites the 140B amount as a plain number. Text "12x" becomes "12" and "abc" becomes
        /// "0".
        /// </summary>
        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable less 140B tax and is clamped at 0. Example: 4000 net and 5000
            // paid gives 0, not -1000.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0.0)
                txtITRUTaxDue.Text = Conversions.ToString(0);
        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable adds the additional liability to both aggregate figures. The 234F amount
            // is not subtracted here, only inside the rate base.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// "Yes" (exact case) recomputes the income on the last valid return; any other choice
        /// zeroes it. Either way, tax payable and refund are then copied into the ITRU fields,
        /// which starts the liability chain from the current return's figures.
        /// </summary>
        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
            {
                txtITRUTotHead_TextChanged(null, null);
            }
            else
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            // The difference between PartBTI and the total of heads, clamped at 0. Example: 400000
            // - 450000 gives 0.
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
            if (Conversion.Val(txtITRUtotInconLastValidRet.Text) < 0.0)
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Owner-draws each tab header. The selected tab is drawn in bold navy inside its bounds,
        /// left-aligned and vertically centred by StringFormat, using ITRTab's font and text. Other
        /// tabs use the form's Font in black, 6 pixels from the left edge and centred by measured
        /// height. Example: top 2, height 20, text height 13 gives 2 + 3.5 = 5.5, which Math.Round
        /// takes to 6.
        /// </summary>
        private void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
        {
            TabControl tabControl = (TabControl)sender;
            Graphics graphics = e.Graphics;
            string text = tabControl.TabPages[e.Index].Text;
            SizeF sizeF = graphics.MeasureString(text, tabControl.Font);
            int num = checked(e.Bounds.Left + 6);
            int num1 = checked((int)Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2f)));
            if (tabControl.SelectedIndex == e.Index)
            {
                StringFormat sFormat = new StringFormat();
                sFormat.Alignment = StringAlignment.Near;
                sFormat.LineAlignment = StringAlignment.Center;
                Font sFont = new Font(ITRTab.Font, FontStyle.Bold);
                e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text, sFont, Brushes.Navy, e.Bounds, new StringFormat(sFormat));
            }
            else
                graphics.DrawString(text, Font, Brushes.Black, num, num1);
        }

        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprAdvanceTax_Sheet1.RowCount = checked(sprAdvanceTax_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// This handler grows sprProjectOrInstDtls_Sheet1, not a sheet named after the handler.
        /// </summary>
        private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprProjectOrInstDtls_Sheet1.RowCount = checked(sprProjectOrInstDtls_Sheet1.RowCount + 1);
        }

        private void sprOtherDetailB1_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprOtherDetailB1_Sheet1.RowCount = checked(sprOtherDetailB1_Sheet1.RowCount + 1);
        }

        private void sprAuditDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprAuditDetails_Sheet1.RowCount = checked(sprAuditDetails_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// The body is empty, so advancing past the end of this sheet adds no row.
        /// </summary>
        private void sprAmtAccumulatedDetail_Advance(object sender, AdvanceEventArgs e)
        {
        }

        /// <summary>
        /// The Schedule K part C, D and E handlers each grow only their own sheet by one row per
        /// forward advance.
        /// </summary>
        private void sprSchKPartC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchKPartC_Sheet1.RowCount = checked(sprSchKPartC_Sheet1.RowCount + 1);
        }

        private void sprSchKPartD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchKPartD_Sheet1.RowCount = checked(sprSchKPartD_Sheet1.RowCount + 1);
        }

        private void sprSchKPartE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchKPartE_Sheet1.RowCount = checked(sprSchKPartE_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// The four Schedule L handlers grow their sheets in the same way. SetSpreadWidth case 2
        /// sizes these same grids.
        /// </summary>
        private void sprSchLAuthorName_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchLAuthorName_Sheet1.RowCount = checked(sprSchLAuthorName_Sheet1.RowCount + 1);
        }

        private void sprSchLNamePY_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchLNamePY_Sheet1.RowCount = checked(sprSchLNamePY_Sheet1.RowCount + 1);
        }

        private void sprSchLContribution_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchLContribution_Sheet1.RowCount = checked(sprSchLContribution_Sheet1.RowCount + 1);
        }

        private void sprSchLRelativesName_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchLRelativesName_Sheet1.RowCount = checked(sprSchLRelativesName_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// Appends one column to the house-property sheet and makes it a copy of the column before
        /// it. The copy takes that column's header width, header font, and the font, cell type and
        /// formula of each row. It needs at least one existing column, since index ColumnCount - 2
        /// is read. The header label is the new ColumnCount minus 1. Example: 3 columns become 4,
        /// labelled "3".
        /// </summary>
        private void HPAdvanceNext()
        {
            checked
            {
                sprHouseProperty_Sheet1.ColumnCount = checked(sprHouseProperty_Sheet1.ColumnCount + 1);
            }
            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
            }

            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString((double)sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(Conversions.ToString(1)));
            }

            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
            }

            // Only rows 0 through NonEmptyRowCount - 1 are copied, so cells below the last
            // non-empty row keep the defaults of the new column.
            int num = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                checked
                {
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                }

                checked
                {
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                }

                checked
                {
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
                }
            }
        }

        /// <summary>
        /// The TDS and TCS handlers grow their sheets by one row on a forward advance.
        /// SetSpreadWidth case 21 sizes these three grids.
        /// </summary>
        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprTDS16A_Sheet1.RowCount = checked(sprTDS16A_Sheet1.RowCount + 1);
        }

        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprTDS26QB_Sheet1.RowCount = checked(sprTDS26QB_Sheet1.RowCount + 1);
        }

        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprTCS_Sheet1.RowCount = checked(sprTCS_Sheet1.RowCount + 1);
        }
    }
}
