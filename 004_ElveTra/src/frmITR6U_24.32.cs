/*
 * Copies the deduction schedules entered on the form's spreadsheet grids and total text boxes into
 * an ITR6 JSON object graph. Both methods take the ITR6 object by reference and set schedule
 * properties on it. Each schedule is built only when its grid has at least one non-empty row, so
 * an empty grid leaves that property as the caller had it. The one exception is Schedule80G, which
 * is always created and always gets its four grand totals. Rows become new detail objects appended
 * in grid order. Totals are read from text boxes rather than summed from the rows, numbers are
 * rounded to whole values, and dates are rewritten as yyyy-MM-dd.
 */
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.CodeDom.Compiler;
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using FarPoint.Win.Spread;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        /// <summary>
        /// Builds the four 80G donation categories (A to D grids), the 80G grand totals, and the
        /// 80GGA and 80RA schedules. The A, B and C grids share one column layout. The D, 80GGA and
        /// 80RA grids each place their fields in different columns, so column indexes must be kept
        /// in step with each grid's design.
        /// </summary>
        private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Schedule80G is replaced on every call, before any grid is checked, so anything
            // already on it is discarded. Its grand totals further down are written even when all
            // four category grids are empty.
            ITR6.Schedule80G = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GJSon();
            int idx;
            
            // The category object and its list are created only inside this guard. With no rows,
            // Don100Percent is never assigned here.
            if (spr80GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don100Percent = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Don100PercentJSon();
                ITR6.Schedule80G.Don100Percent.DoneeDetail = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.DoneeDetailJSon>();
                // Rows 0 through NonEmptyRowCount - 1 are read in order. For example, a count of 3
                // reads rows 0, 1 and 2 and adds three donee entries in that order.
                int loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1;
                for (idx = 0; idx <= loopTo; idx++)
                {
                    var objSch80GD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.DoneeDetailJSon();
                    // Column layout for this grid: 0 name, 1 to 4 address, 5 PAN, 6 to 9 amounts.
                    // The PAN sits after the address block, not next to the name.
                    objSch80GD.DoneeName = spr80GA_Sheet1.Cells[idx, 0].Text;
                    objSch80GD.DoneePAN = spr80GA_Sheet1.Cells[idx, 5].Text;
                    objSch80GD.AddressDetail = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.AddressDetailJSon();
                    objSch80GD.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[idx, 1].Text;
                    objSch80GD.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[idx, 2].Text;
                    // The state cell's displayed text is passed to TPITRMod1.EncodeState, and its
                    // result is stored as StateCode.
                    objSch80GD.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[idx, 3].Text);
                    // Conversion.Val reads the leading number and skips spaces, so "400 001" gives
                    // 400001. Text that does not start with a digit gives 0.
                    objSch80GD.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[idx, 4].Text));
                    // Amounts use the cell Value rather than its Text, so display formatting such
                    // as thousands separators never reaches Val. Val would stop at a comma:
                    // "1,500" would give 1. Math.Round uses banker's rounding here, so 2.5 becomes
                    // 2 and 3.5 becomes 4.
                    objSch80GD.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[idx, 6].Value));
                    objSch80GD.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[idx, 7].Value));
                    objSch80GD.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[idx, 8].Value));
                    objSch80GD.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[idx, 9].Value));
                    ITR6.Schedule80G.Don100Percent.DoneeDetail.Add(objSch80GD);
                }
                // Category totals come from the text boxes under the grid, not from the rows just
                // read. Whatever the form shows there is what goes into the JSON.
                ITR6.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
            }
            
            // Second category (B grid). It uses the same column layout and conversions as the A
            // grid but fills Don50PercentNoApprReqd and its own detail types.
            if (spr80GB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Don50PercentNoApprReqdJSon();
                ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail1JSon>();
                int loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1;
                for (idx = 0; idx <= loopTo1; idx++)
                {
                    var objSch80GD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail1JSon();
                    objSch80GD.DoneeName = spr80GB_Sheet1.Cells[idx, 0].Text;
                    objSch80GD.DoneePAN = spr80GB_Sheet1.Cells[idx, 5].Text;
                    objSch80GD.AddressDetail = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Addressdetail1JSon();
                    objSch80GD.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[idx, 1].Text;
                    objSch80GD.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[idx, 2].Text;
                    objSch80GD.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[idx, 3].Text);
                    objSch80GD.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[idx, 4].Text));
                    objSch80GD.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[idx, 6].Value));
                    objSch80GD.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[idx, 7].Value));
                    objSch80GD.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[idx, 8].Value));
                    objSch80GD.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[idx, 9].Value));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(objSch80GD);
                }
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
            }
            // Third category (C grid). The column layout matches the A grid, and the results go
            // into Don100PercentApprReqd.
            if (spr80GC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Don100PercentApprReqdJSon();
                ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail2JSon>();
                int loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1;
                for (idx = 0; idx <= loopTo2; idx++)
                {
                    var objSch80GD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail2JSon();
                    objSch80GD.DoneeName = spr80GC_Sheet1.Cells[idx, 0].Text;
                    objSch80GD.DoneePAN = spr80GC_Sheet1.Cells[idx, 5].Text;
                    objSch80GD.AddressDetail = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Addressdetail2JSon();
                    objSch80GD.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[idx, 1].Text;
                    objSch80GD.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[idx, 2].Text;
                    objSch80GD.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[idx, 3].Text);
                    objSch80GD.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[idx, 4].Text));
                    objSch80GD.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[idx, 6].Value));
                    objSch80GD.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[idx, 7].Value));
                    objSch80GD.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[idx, 8].Value));
                    objSch80GD.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[idx, 9].Value));
                    ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(objSch80GD);
                }
                // These four totals come from the C text boxes.
                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
            }
            // Fourth category (D grid). This grid carries one extra column, the ARN number at
            // column 6, so every amount sits one column further right than in grids A to C.
            if (spr80GD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Don50PercentApprReqdJSon();
                ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail3JSon>();
                int loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1;
                for (idx = 0; idx <= loopTo3; idx++)
                {
                    var objSch80GD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail3JSon();
                    objSch80GD.DoneeName = spr80GD_Sheet1.Cells[idx, 0].Text;
                    objSch80GD.DoneePAN = spr80GD_Sheet1.Cells[idx, 5].Text;
                    // ARN is taken as the cell's displayed text, unconverted.
                    objSch80GD.ArnNbr = spr80GD_Sheet1.Cells[idx, 6].Text;
                    objSch80GD.AddressDetail = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Addressdetail3JSon();
                    objSch80GD.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[idx, 1].Text;
                    objSch80GD.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[idx, 2].Text;
                    objSch80GD.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[idx, 3].Text);
                    objSch80GD.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[idx, 4].Text));
                    // Amounts here are read from columns 7 to 10 because of the ARN column.
                    objSch80GD.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[idx, 7].Value));
                    objSch80GD.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[idx, 8].Value));
                    objSch80GD.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[idx, 9].Value));
                    objSch80GD.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[idx, 10].Value));
                    ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(objSch80GD);
                }
                // Totals for the D category. The cash text box name uses a lower-case "d", unlike
                // its siblings.
                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
            }
            
            // Grand totals for all 80G categories, read from the summary text boxes. They are
            // assigned whether or not any category block above ran, so an all-empty 80G section
            // still gets them, typically as 0 from Val.
            ITR6.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
            ITR6.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
            ITR6.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
            ITR6.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));
            
            // 80GGA goes into its own schedule object, created only when its grid has rows.
            if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GGAJSon();
                ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon>();
                int loopTo4 = spr80GGA_Sheet1.NonEmptyRowCount - 1;
                for (idx = 0; idx <= loopTo4; idx++)
                {
                    var objSch80GD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon();
                    // Column layout for this grid: 0 clause, 1 name, 2 to 5 address, 6 PAN, 7 to
                    // 10 amounts. The clause is read from the cell Value converted to a string, so
                    // the JSON gets the stored value, which for a list cell can differ from the
                    // shown text.
                    objSch80GD.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[idx, 0].Value);
                    objSch80GD.NameOfDonee = spr80GGA_Sheet1.Cells[idx, 1].Text;
                    objSch80GD.AddressDetail = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Addressdetail4JSon();
                    objSch80GD.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[idx, 2].Text;
                    objSch80GD.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[idx, 3].Text;
                    objSch80GD.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[idx, 4].Text);
                    // Unlike the other schedules, this PIN code is cast to int rather than long.
                    objSch80GD.AddressDetail.PinCode = (int)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[idx, 5].Text));
                    objSch80GD.DoneePAN = spr80GGA_Sheet1.Cells[idx, 6].Text;
                    objSch80GD.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[idx, 7].Value));
                    objSch80GD.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[idx, 8].Value));
                    objSch80GD.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[idx, 9].Value));
                    // The eligible amount goes to EligibleDonationAmt here, whereas the 80G detail
                    // types call it DonationElgAmt.
                    objSch80GD.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[idx, 10].Value));
                    ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(objSch80GD);
                }
                ITR6.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR6.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR6.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR6.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }
            
            // 80RA uses the A-grid column order: 0 name, 1 to 4 address, 5 PAN, 6 to 9 amounts.
            // Rows are stored in their own detail type.
            if (spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80RA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80RAJSon();
                ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon>();
                int loopTo5 = spr80RA_Sheet1.NonEmptyRowCount - 1;
                for (idx = 0; idx <= loopTo5; idx++)
                {
                    var objSch80GD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon();
                    objSch80GD.NameOfDonee = spr80RA_Sheet1.Cells[idx, 0].Text;
                    objSch80GD.AddressDetail = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Addressdetail5JSon();
                    objSch80GD.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[idx, 1].Text;
                    objSch80GD.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[idx, 2].Text;
                    objSch80GD.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[idx, 3].Text);
                    objSch80GD.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[idx, 4].Text));
                    objSch80GD.DoneePAN = spr80RA_Sheet1.Cells[idx, 5].Text;
                    objSch80GD.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[idx, 6].Value));
                    objSch80GD.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[idx, 7].Value));
                    objSch80GD.DonationAmt = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[idx, 8].Value));
                    // Column 9 holds the eligible amount for this grid.
                    objSch80GD.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[idx, 9].Value));
                    ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev.Add(objSch80GD);
                }
                ITR6.Schedule80RA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR6.Schedule80RA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }
        }
        /// <summary>
        /// Builds the 80GGC, 80IAC and 80LA schedules, each only when its grid has non-empty rows.
        /// The loop counter i is not declared in this method.
        /// </summary>
        private void GenerateSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GGCJSon();
                // The detail type is nested inside Schedule80GGCJSon, unlike the 80G detail types,
                // which sit directly under ITRJSon.
                ITR6.Schedule80GGC.Schedule80GGCDetails = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon>();
                int loopTo = spr80GGC_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var objSch80GGCDetail = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon();
                    // The date is written only when the cell text parses as a date under the
                    // current culture. Otherwise DonationDate stays unset on that entry rather
                    // than failing.
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        // The date is re-emitted in ISO form. For example, text read as 15 August
                        // 2023 becomes "2023-08-15".
                        objSch80GGCDetail.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    // Columns 1 to 4 hold the cash, other-mode, total and eligible amounts. They
                    // are parsed from the cell Text with Val and rounded to whole values.
                    objSch80GGCDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text));
                    objSch80GGCDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text));
                    objSch80GGCDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text));
                    objSch80GGCDetail.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text));
                    // The transaction reference and IFSC are copied exactly as displayed.
                    objSch80GGCDetail.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    objSch80GGCDetail.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR6.Schedule80GGC.Schedule80GGCDetails.Add(objSch80GGCDetail);
                }
                ITR6.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                ITR6.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }
            // Schedule80IAC is a single object with no row list. Each loop pass assigns the same
            // properties, so a later row replaces an earlier row's values. The date is the
            // exception: when a later row's date cell does not parse, the previous row's date
            // remains.
            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80IAC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80IACJSon();
                int loopTo1 = sprSch80IAC_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text))
                    {
                        ITR6.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    ITR6.Schedule80IAC.NatureOfBusiness = sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR6.Schedule80IAC.InterMnstBoardCertNum = sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    // The first assessment year is kept as text, not parsed as a number.
                    ITR6.Schedule80IAC.FstAYDeduction = sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    ITR6.Schedule80IAC.AmtDedCurAY = (long)Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text));
                }
            }
            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                // 80LA keeps one detail entry per row plus a single total.
                ITR6.Schedule80LA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80LAJson();
                ITR6.Schedule80LA.Schedule80LADtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon>();
                int loopTo2 = sprsch80LA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var objSch80LADtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon();
                    objSch80LADtls.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    // Entity type and income type come from the cell Value as a string, so the
                    // stored value is used rather than the displayed text.
                    objSch80LADtls.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    objSch80LADtls.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    objSch80LADtls.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    // The registration date follows the same rule as the other dates: it is
                    // written only when the cell parses as a date, and then formatted as
                    // yyyy-MM-dd.
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text))
                    {
                        objSch80LADtls.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    }
                    objSch80LADtls.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    objSch80LADtls.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    objSch80LADtls.AmtDedCurAY = (long)Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text));
                    ITR6.Schedule80LA.Schedule80LADtls.Add(objSch80LADtls);
                }
                // The schedule total comes from the form's total text box, not from the sum of the
                // AmtDedCurAY values above.
                ITR6.Schedule80LA.Total = (long)Math.Round(Conversion.Val(txtsch80LATotal.Text));
            }
        }
    }
}
