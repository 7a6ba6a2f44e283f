/*
 * Builds the donation schedules of an ITR6 return object from the form's spreadsheet grids and
 * totals text boxes. GenerateSchedule80G_80RA reads four grids into the four Schedule80G donation
 * categories, then one grid into Schedule80GGA and another into Schedule80RA. Each grid row
 * becomes one donee object with its own address object. Each category's totals are copied from
 * text boxes rather than summed from the rows. Every number is parsed with Conversion.Val and
 * rounded to a whole value inside a checked block, so an out-of-range value raises an exception
 * instead of wrapping.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.Pdf.AcroForms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Fills the return passed in by reference. Schedule80G is replaced with a new object on
        /// every call. Schedule80GGA and Schedule80RA are assigned only when their grids hold rows,
        /// and otherwise keep whatever the caller's object already had.
        /// </summary>
        private void GenerateSchedule80G_80RA(ref ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Created unconditionally, so the four overall 80G totals further down are written
            // even when all four category grids are empty. A category whose grid is empty leaves
            // its property unset on this new object.
            ITR6.Schedule80G = new ITR6_26MainJson.ITRJSon.Schedule80GJSon();

            // In a checked context, each (long) or (int) cast of a rounded double throws
            // OverflowException when the value is outside the target range. A huge number typed
            // into any cell or total box therefore aborts the whole method, leaving the return
            // partly filled.
            checked
            {
                // Category A's object, donee list and totals are built only if its grid reports at
                // least one non-empty row.
                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR6.Schedule80G.Don100Percent = new ITR6_26MainJson.ITRJSon.Don100PercentJSon();
                    ITR6.Schedule80G.Don100Percent.DoneeDetail = new List<ITR6_26MainJson.ITRJSon.DoneeDetailJSon>();
                    // The upper bound is inclusive: with NonEmptyRowCount of 3, rows 0, 1 and 2
                    // are read. Rows are taken by position, so the donee list keeps the grid's row
                    // order.
                    int loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo; i++)
                    {
                        var donee = new ITR6_26MainJson.ITRJSon.DoneeDetailJSon();
                        // Columns 0 to 11 map in order, except PAN, which is read from column 5
                        // after the address columns 1 to 4.
                        donee.DoneeName = spr80GA_Sheet1.Cells[i, 0].Text;
                        donee.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                        donee.AddressDetail = new ITR6_26MainJson.ITRJSon.AddressDetailJSon();
                        donee.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                        // The state shown in column 3 is converted to the schema's state code by
                        // TPITRMod1.EncodeState.
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                        // Conversion.Val reads the leading numeric part of the text and yields 0
                        // when there is none, so a blank pin becomes 0. Math.Round defaults to
                        // round-half-to-even, so 2.5 becomes 2 and 3.5 becomes 4.
                        donee.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Text));
                        // Amounts are read from the cell's stored Value rather than its display
                        // Text, so the parse does not depend on how the cell formats what it
                        // shows.
                        donee.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value));
                        donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                        donee.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                        donee.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                        donee.TransactionRefNum = spr80GA_Sheet1.Cells[i, 10].Text;
                        donee.IFSCCode = spr80GA_Sheet1.Cells[i, 11].Text;
                        ITR6.Schedule80G.Don100Percent.DoneeDetail.Add(donee);
                    }

                    // These totals come from the text boxes, not from the rows just added. They
                    // match the rows only if the form has kept those boxes in step with the grid.
                    ITR6.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                    ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                    ITR6.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                    ITR6.Schedule80G.Don100Percent.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                }

                // Category B uses the same column layout as category A but fills its own donee and
                // address types.
                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR6.Schedule80G.Don50PercentNoApprReqd = new ITR6_26MainJson.ITRJSon.Don50PercentNoApprReqdJSon();
                    ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<ITR6_26MainJson.ITRJSon.Doneedetail1JSon>();
                    // As above, rows 0 through NonEmptyRowCount - 1 are read in grid order.
                    int loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo1; i++)
                    {
                        var donee = new ITR6_26MainJson.ITRJSon.Doneedetail1JSon();
                        donee.DoneeName = spr80GB_Sheet1.Cells[i, 0].Text;
                        donee.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                        donee.AddressDetail = new ITR6_26MainJson.ITRJSon.Addressdetail1JSon();
                        donee.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                        donee.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Text));
                        donee.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value));
                        donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                        donee.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                        donee.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                        donee.TransactionRefNum = spr80GB_Sheet1.Cells[i, 10].Text;
                        donee.IFSCCode = spr80GB_Sheet1.Cells[i, 11].Text;
                        ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(donee);
                    }

                    // Category B totals come from the B text boxes, parsed and rounded the same
                    // way as the row amounts.
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
                }

                // Category C uses the same layout again. Its total properties share names with
                // category A's, TotDon100Percent and TotElgDon100Percent, but they are set on the
                // separate C object.
                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR6.Schedule80G.Don100PercentApprReqd = new ITR6_26MainJson.ITRJSon.Don100PercentApprReqdJSon();
                    ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<ITR6_26MainJson.ITRJSon.Doneedetail2JSon>();
                    int loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo2; i++)
                    {
                        var donee = new ITR6_26MainJson.ITRJSon.Doneedetail2JSon();
                        donee.DoneeName = spr80GC_Sheet1.Cells[i, 0].Text;
                        donee.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                        donee.AddressDetail = new ITR6_26MainJson.ITRJSon.Addressdetail2JSon();
                        donee.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                        donee.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Text));
                        donee.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value));
                        donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                        donee.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                        donee.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                        donee.TransactionRefNum = spr80GC_Sheet1.Cells[i, 10].Text;
                        donee.IFSCCode = spr80GC_Sheet1.Cells[i, 11].Text;
                        ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(donee);
                    }

                    ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                    ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                    ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                    ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
                }

                // Category D's grid has an extra column for the ARN.
                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR6.Schedule80G.Don50PercentApprReqd = new ITR6_26MainJson.ITRJSon.Don50PercentApprReqdJSon();
                    ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<ITR6_26MainJson.ITRJSon.Doneedetail3JSon>();
                    int loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo3; i++)
                    {
                        var donee = new ITR6_26MainJson.ITRJSon.Doneedetail3JSon();
                        donee.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
                        donee.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                        // The ARN sits at column 6. This pushes the four amounts to columns 7 to
                        // 10, and the reference number and IFSC to 11 and 12.
                        donee.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                        donee.AddressDetail = new ITR6_26MainJson.ITRJSon.Addressdetail3JSon();
                        donee.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                        donee.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Text));
                        donee.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                        donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                        donee.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                        donee.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                        donee.TransactionRefNum = spr80GD_Sheet1.Cells[i, 11].Text;
                        donee.IFSCCode = spr80GD_Sheet1.Cells[i, 12].Text;
                        ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(donee);
                    }

                    ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                    ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                    ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                    ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
                }

                // These overall totals are written regardless of the category grids. If every grid
                // is empty they are still taken from the text boxes, where empty text gives 0.
                ITR6.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                ITR6.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                ITR6.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
                ITR6.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));

                // Schedule80GGA is created only when its grid has rows. Otherwise the property is
                // left exactly as the caller supplied it.
                if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR6.Schedule80GGA = new ITR6_26MainJson.ITRJSon.Schedule80GGAJSon();
                    ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR6_26MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon>();
                    int loopTo4 = spr80GGA_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo4; i++)
                    {
                        var donee = new ITR6_26MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon();
                        // Column 0 is taken through Conversions.ToString of the cell's Value, not
                        // its Text, so the clause is the stored item rather than the displayed
                        // label. Because this grid starts with the clause, the name is in column 1
                        // and every later column shifts right by one compared with the 80G grids,
                        // with PAN at column 6.
                        donee.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                        donee.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                        donee.AddressDetail = new ITR6_26MainJson.ITRJSon.Addressdetail4JSon();
                        donee.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                        // Unlike the other grids, this pin is cast to int. Under checked, a value
                        // above Int32.MaxValue throws OverflowException here, even where a long
                        // would have held it.
                        donee.AddressDetail.PinCode = (int)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text));
                        donee.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                        donee.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                        donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                        donee.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                        // Amounts are in columns 7 to 10. The eligible amount goes to
                        // EligibleDonationAmt rather than the DonationElgAmt used by the 80G
                        // donees.
                        donee.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
                        ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(donee);
                    }

                    // Totals are read from the 80GGA text boxes and rounded as elsewhere. This
                    // happens only inside the non-empty branch, so they are not written when the
                    // grid is empty.
                    ITR6.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                    ITR6.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                    ITR6.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                    ITR6.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
                }
                // 80RA

                if (spr80RA_Sheet1.NonEmptyRowCount > 0)
                {
                    // Schedule80RA is created only when its grid has rows. Its columns are name 0,
                    // address 1 to 4, PAN 5 and amounts 6 to 9. It has no clause, reference or
                    // IFSC columns.
                    ITR6.Schedule80RA = new ITR6_26MainJson.ITRJSon.Schedule80RAJSon();
                    ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev = new List<ITR6_26MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon>();


                    int loopTo5 = spr80RA_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo5; i++)
                    {
                        // Each row gets a fresh donee and address object, so no state carries from
                        // one row to the next.
                        var donee = new ITR6_26MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon();
                        donee.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
                        donee.AddressDetail = new ITR6_26MainJson.ITRJSon.Addressdetail5JSon();
                        donee.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[i, 3].Text);
                        // Here the pin is cast to long, as in the 80G grids, so only values beyond
                        // the long range overflow.
                        donee.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 4].Text));
                        donee.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
                        donee.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                        donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                        donee.DonationAmt = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                        donee.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
                        ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev.Add(donee);
                    }

                    ITR6.Schedule80RA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                    ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                    ITR6.Schedule80RA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                    ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
                }
            }
        }
    }
}
