/*
 * Builds the 80G donation part of an ITR2 return object from four donation grid sheets and their
 * total text boxes, and recomputes a set of income text boxes from one another as their text
 * changes. GenerateSchedule80G takes the return by ref and replaces its Schedule80G. It fills one
 * donation section for each sheet that has rows, then copies the schedule-wide totals. Each
 * TextChanged handler writes a box whose name matches another handler here, which forms chains
 * such as total, balance after set-off, gross total income and balance total income. Smaller
 * handlers paint the tab headers, toggle the co-owner panel and add grid rows when the user moves
 * past the last cell.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR2_26MainJson;
using static BriteRex.API21.ITR2_26MainJson.ITRJson;
using static BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80GJson;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Parses every number with Conversion.Val, which gives 0 for empty text and stops at the
        /// first character that cannot belong to a number. The result is rounded to long by
        /// Math.Round's default round-half-to-even rule, so 1500.5 becomes 1500 and 1501.5 becomes
        /// 1502. A section is built only when its sheet reports non-empty rows; otherwise this
        /// method never assigns that section on the new schedule.
        /// </summary>
        private void GenerateSchedule80G(ref ITRJson.ITR2Json ITR2)
        {
            // A fresh schedule is created on every call, so nothing from an earlier generation
            // stays on this return object.
            ITR2.Schedule80G = new Schedule80GJson();
            int intCounter;
            if (spr80GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don100Percent = new Don100PercentJson();
                ITR2.Schedule80G.Don100Percent.DoneeWithPan = new List<DoneeWithPanJson>();
                // Rows are read by index from 0 through NonEmptyRowCount − 1; with a count of 3
                // the loop visits rows 0, 1 and 2.
                var loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1;
                for (intCounter = 0; intCounter <= loopTo; intCounter++)
                {
                    DoneeWithPanJson DoneeWithPan = new DoneeWithPanJson();
                    // Column layout shared by sheets A, B and C: 0 name, 1 address, 2 city, 3
                    // state, 4 PIN, 5 PAN, 6 cash, 7 other mode, 8 total, 9 eligible amount, 10
                    // transaction reference, 11 IFSC.
                    DoneeWithPan.DoneeWithPanName = spr80GA_Sheet1.Cells[intCounter, 0].Text;
                    DoneeWithPan.DoneePAN = spr80GA_Sheet1.Cells[intCounter, 5].Text;
                    DoneeWithPan.AddressDetail = new AddressDetail80GJson();
                    DoneeWithPan.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[intCounter, 1].Text;
                    DoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[intCounter, 2].Text;
                    // The state is stored as whatever TPITRMod1.EncodeState returns for the cell's
                    // displayed text, not as that text itself.
                    DoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[intCounter, 3].Text);
                    // In this sheet the PIN comes from the displayed Text, so any non-digit
                    // character ends the number Val reads.
                    DoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[intCounter, 4].Text));
                    // Amounts come from the cell's Value rather than its displayed Text; Val on
                    // text such as "1,000" would stop at the comma and yield 1.
                    DoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[intCounter, 6].Value)));
                    DoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[intCounter, 7].Value)));
                    DoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[intCounter, 8].Value)));
                    DoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[intCounter, 9].Value)));
                    DoneeWithPan.TransactionRefNum = spr80GA_Sheet1.Cells[intCounter, 10].Text;
                    DoneeWithPan.IFSCCode = spr80GA_Sheet1.Cells[intCounter, 11].Text;
                    ITR2.Schedule80G.Don100Percent.DoneeWithPan.Add(DoneeWithPan);
                }
                // Section totals are taken from the form's text boxes, not summed from the rows
                // above, so they match the entries only when those boxes agree with the grid.
                ITR2.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
            }
            if (spr80GB_Sheet1.NonEmptyRowCount > 0)
            {
                // Sheet B uses sheet A's column layout and steps and fills the section for 50
                // percent donations that need no approval.
                ITR2.Schedule80G.Don50PercentNoApprReqd = new Don50PercentNoApprReqdJson();
                ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<DoneeWithPanJson>();
                var loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1;
                for (intCounter = 0; intCounter <= loopTo1; intCounter++)
                {
                    DoneeWithPanJson DoneeWithPan = new DoneeWithPanJson();
                    DoneeWithPan.DoneeWithPanName = spr80GB_Sheet1.Cells[intCounter, 0].Text;
                    DoneeWithPan.DoneePAN = spr80GB_Sheet1.Cells[intCounter, 5].Text;
                    DoneeWithPan.AddressDetail = new AddressDetail80GJson();
                    DoneeWithPan.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[intCounter, 1].Text;
                    DoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[intCounter, 2].Text;
                    DoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[intCounter, 3].Text);
                    DoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[intCounter, 4].Text));
                    DoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[intCounter, 6].Value)));
                    DoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[intCounter, 7].Value)));
                    DoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[intCounter, 8].Value)));
                    DoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[intCounter, 9].Value)));
                    DoneeWithPan.TransactionRefNum = spr80GB_Sheet1.Cells[intCounter, 10].Text;
                    DoneeWithPan.IFSCCode = spr80GB_Sheet1.Cells[intCounter, 11].Text;
                    ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(DoneeWithPan);
                }
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
            }
            if (spr80GC_Sheet1.NonEmptyRowCount > 0)
            {
                // Sheet C matches sheet A except that the PIN is read from the cell Value instead
                // of its Text.
                ITR2.Schedule80G.Don100PercentApprReqd = new Don100PercentApprReqdJson();
                ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<DoneeWithPanJson>();
                var loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1;
                for (intCounter = 0; intCounter <= loopTo2; intCounter++)
                {
                    DoneeWithPanJson DoneeWithPan = new DoneeWithPanJson();
                    DoneeWithPan.DoneeWithPanName = spr80GC_Sheet1.Cells[intCounter, 0].Text;
                    DoneeWithPan.DoneePAN = spr80GC_Sheet1.Cells[intCounter, 5].Text;
                    DoneeWithPan.AddressDetail = new AddressDetail80GJson();
                    DoneeWithPan.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[intCounter, 1].Text;
                    DoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[intCounter, 2].Text;
                    DoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[intCounter, 3].Text);
                    DoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[intCounter, 4].Value)));
                    DoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[intCounter, 6].Value)));
                    DoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[intCounter, 7].Value)));
                    DoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[intCounter, 8].Value)));
                    DoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[intCounter, 9].Value)));
                    DoneeWithPan.TransactionRefNum = spr80GC_Sheet1.Cells[intCounter, 10].Text;
                    DoneeWithPan.IFSCCode = spr80GC_Sheet1.Cells[intCounter, 11].Text;
                    ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(DoneeWithPan);
                }
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
            }
            if (spr80GD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don50PercentApprReqd = new Don50PercentApprReqdJson();
                ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<DoneeWithPanJson>();
                var loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1;
                for (intCounter = 0; intCounter <= loopTo3; intCounter++)
                {
                    DoneeWithPanJson DoneeWithPan = new DoneeWithPanJson();
                    DoneeWithPan.DoneeWithPanName = spr80GD_Sheet1.Cells[intCounter, 0].Text;
                    DoneeWithPan.DoneePAN = spr80GD_Sheet1.Cells[intCounter, 5].Text;
                    // Sheet D has an extra ARN column at index 6, so its amounts sit in columns 7
                    // to 10 and the reference and IFSC move to 11 and 12. Any change to this
                    // grid's columns must shift all of these indexes together.
                    DoneeWithPan.ArnNbr = spr80GD_Sheet1.Cells[intCounter, 6].Text;
                    DoneeWithPan.AddressDetail = new AddressDetail80GJson();
                    DoneeWithPan.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[intCounter, 1].Text;
                    DoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[intCounter, 2].Text;
                    DoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[intCounter, 3].Text);
                    DoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[intCounter, 4].Value)));
                    DoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[intCounter, 7].Value)));

                    DoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[intCounter, 8].Value)));
                    DoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[intCounter, 9].Value)));
                    DoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[intCounter, 10].Value)));
                    DoneeWithPan.TransactionRefNum = spr80GD_Sheet1.Cells[intCounter, 11].Text;
                    DoneeWithPan.IFSCCode = spr80GD_Sheet1.Cells[intCounter, 12].Text;
                    ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(DoneeWithPan);
                }
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
            }
            // These four schedule-wide totals are written even when all four sheets are empty, and
            // in that case they are the only values set on the new schedule.
            ITR2.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
            ITR2.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
            ITR2.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
            ITR2.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));
        }
        // End of GenerateSchedule80G

        private void TabControl1_DrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            // The sender is cast to TabControl, so this handler throws InvalidCastException if
            // another kind of control raises it.
            System.Windows.Forms.TabControl MyTabControl = (System.Windows.Forms.TabControl)sender;
            var TextBrush = e.Graphics;
            string TabName = MyTabControl.TabPages[e.Index].Text;
            SizeF s = TextBrush.MeasureString(TabName, MyTabControl.Font);
            // Unselected tab text starts 6 pixels in from the tab's left edge and is centred
            // vertically by hand. With a bounds top of 2, height 20 and measured text height 13, y
            // = 2 + 3.5 = 5.5, which Math.Round takes to 6.
            int xxRound = e.Bounds.Left + 6;
            int yyRound = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - s.Height) / 2f);
            // The selected tab is drawn bold in navy across its full bounds, and StringFormat does
            // the vertical centring. Other tabs are drawn in black with the form's own font at the
            // computed point.
            if (MyTabControl.SelectedIndex == e.Index)
            {
                StringFormat stringFlags = new StringFormat();
                stringFlags.Alignment = StringAlignment.Near;
                stringFlags.LineAlignment = StringAlignment.Center;
                // The bold font and the selected tab's text are read from TabControl1 directly,
                // whatever control raised the event.
                Font f = new Font(TabControl1.Font, FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, f, Brushes.Navy, e.Bounds, new StringFormat(stringFlags));
            }
            else
            {
                TextBrush.DrawString(TabName, this.Font, Brushes.Black, xxRound, yyRound);
            }
        }


        /// <summary>
        /// Toggles the co-owner panel. When it is hidden, it is shown at a fixed position and size
        /// above sibling controls, and the tenant panel is hidden. When it is visible it is only
        /// hidden, and the tenant panel stays as it is.
        /// </summary>
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (!grbCoOwnProperty.Visible)
            {
                grbCoOwnProperty.Visible = true;
                grbCoOwnProperty.Location = new System.Drawing.Point(11, 56);
                grbCoOwnProperty.BringToFront();
                grbCoOwnProperty.Size = new Size(700, 229);
                grbTenant.Visible = false;
            }
            else
                grbCoOwnProperty.Visible = false;
        }

        private void sprSalary_Advance(object sender, AdvanceEventArgs e)
        {
            // On a forward advance past the grid's last cell, the sheet gains one row at its end
            // so entry can go on. The checked addition throws OverflowException instead of
            // wrapping if RowCount were int.MaxValue.
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprSalary_Sheet1 = sprSalary_Sheet1;
                var_sprSalary_Sheet1.RowCount = checked(var_sprSalary_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Grows the first 80G sheet by one row on a forward advance, the same way the salary grid
        /// does.
        /// </summary>
        private void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_spr80GA_Sheet1 = spr80GA_Sheet1;
                var_spr80GA_Sheet1.RowCount = checked(var_spr80GA_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Sheet B inserts the new row at index NonEmptyRowCount instead of raising RowCount, so
        /// the row lands right after the filled rows and any blank rows already below move down by
        /// one.
        /// </summary>
        private void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// The remaining Advance handlers follow the salary grid's pattern, each adding one row to
        /// the end of its own sheet.
        /// </summary>
        private void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_spr80GC_Sheet1 = spr80GC_Sheet1;
                var_spr80GC_Sheet1.RowCount = checked(var_spr80GC_Sheet1.RowCount + 1);
            }
        }

        private void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_spr80GD_Sheet1 = spr80GD_Sheet1;
                var_spr80GD_Sheet1.RowCount = checked(var_spr80GD_Sheet1.RowCount + 1);
            }
        }

        private void sprMinorIncome_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprMinorIncome_Sheet1 = sprMinorIncome_Sheet1;
                var_sprMinorIncome_Sheet1.RowCount = checked(var_sprMinorIncome_Sheet1.RowCount + 1);
            }
        }

        private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprIncChargebleIT3_Sheet1 = sprIncChargebleIT3_Sheet1;
                var_sprIncChargebleIT3_Sheet1.RowCount = checked(var_sprIncChargebleIT3_Sheet1.RowCount + 1);
            }
        }

        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprAdvanceTax_Sheet1 = sprAdvanceTax_Sheet1;
                var_sprAdvanceTax_Sheet1.RowCount = checked(var_sprAdvanceTax_Sheet1.RowCount + 1);
            }
        }

        private void sprTDS16_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprTDS16_Sheet1 = sprTDS16_Sheet1;
                var_sprTDS16_Sheet1.RowCount = checked(var_sprTDS16_Sheet1.RowCount + 1);
            }
        }

        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprTDS16A_Sheet1 = sprTDS16A_Sheet1;
                var_sprTDS16A_Sheet1.RowCount = checked(var_sprTDS16A_Sheet1.RowCount + 1);
            }
        }

        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            // Sums the four short-term rate boxes txtSTCG20Per, txtSTCG30Per, txtSTCGAppRate and
            // txtSTCGSpecialRateDTAA. For example 50000, empty, 12000 and 3000 give "65000",
            // because an empty box counts as 0.
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG20Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGSpecialRateDTAA.Text));
        }

        private void txtLTCGwithIndex_TextChanged(object sender, EventArgs e)
        {
            // The long-term total is txtLTCG125Per plus txtLTCGSpecialRateDTAA, written back as
            // plain number text.
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCGSpecialRateDTAA.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotalSTCG.Text) < 0d)
            {
                txtTotalSTCG.Text = Conversions.ToString(0);
            }

            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }


        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            // The other-source total adds the other income, special rate and race horse boxes.
            // txtIncSplRate's handler computes the same sum, so a change to either box refreshes
            // it.
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtIncSplRate_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            // Three income boxes are clamped at zero in place before the sum, so a loss in any of
            // them shows as 0 and adds nothing. IIf evaluates both branches and returns an object,
            // which Conversions.ToString turns into "0" or the number's text.
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotalOtherSourceIncome.Text) < 0d, 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPIncome.Text) < 0d, 0, Conversion.Val(txtHPIncome.Text)));
            txtBTI3e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBTI3e.Text) < 0d, 0, Conversion.Val(txtBTI3e.Text)));
            // Salary itself is not clamped. For example, salary 300000 with house property -50000
            // (now 0), business 40000 and other sources 10000 gives 350000.
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBTI3e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            // Balance after set-off is the total minus current-year losses, floored at 0. For
            // example 500000 less 120000 gives 380000, while 100000 less 150000 gives 0.
            if (Conversion.Val(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text)) < 0d)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            // Applies the same floor one step later with brought-forward losses: 380000 less 50000
            // gives 330000, and 30000 less 50000 gives 0.
            if (Conversion.Val(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text)) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        private void txtSplIncome_TextChanged(object sender, EventArgs e)
        {
            // Under the new regime this handler sets the shared TPITRMod1.dblExemptionSlab to
            // 400000. When blnNewTaxRegime is false, the slab keeps whatever value it already had.
            if (blnNewTaxRegime == true) {
                TPITRMod1.dblExemptionSlab = 400000;
            }
            long BalanceTaxableIncome = (long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text));
            // The special-income box is copied into the schedule SI total as a whole number;
            // "75000.5" becomes "75000" and "75001.5" becomes "75002" under round-half-to-even.
            long totalIncome = (long)Math.Round(Conversion.Val(txtSplIncome.Text));
            txtSchSITotalIncome.Text = Conversions.ToString(totalIncome);
        }

        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Balance total income is gross total income less txtDeductionChapVIA, floored at 0.
            // For example 200000 less 250000 gives 0.
            if (Conversion.Val(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text)) < 0d)
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                // A positive difference goes through TPITRMod1.RoundNumberToNearest10 and then
                // Math.Round, so the box always shows a whole number.
                txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))));
            }
        }

    }
}
