/*
 * Copies deduction and asset schedules from a parsed return object into this form's spreadsheet
 * grids and text boxes. ImportSchedule80G_80GGA fills the four Schedule80G donation categories and
 * their totals, then the 80GGA, 80DD, 80U and 80GGC grids. ImportScheduleAL fills the
 * immovable-asset grid, a fixed block of movable-asset cells and the liability box. Each section
 * is read only when its object in the JSON tree is non-null, so an absent section leaves its
 * controls as they were; neither method clears a grid before writing. Grids grow on demand by
 * adding rows as the write index nears the end, and state codes and country codes are turned into
 * display text through DecodeState and GetCountryName.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    using static ElveTra.TPITRMod1;

    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the four Schedule80G donee grids (spr80GA to spr80GD) and their subtotal boxes,
        /// then the 80GGA, 80DD, 80U and 80GGC grids. The object is passed by ref but only read
        /// here. After the 80GGA and 80GGC grids are filled, their change handlers are called
        /// directly.
        /// </summary>
        private void ImportSchedule80G_80GGA(ref ITR2_26MainJson objJSon)
        {
            // Shared write index for the four 80G category grids; each category's loop starts
            // writing at row 0.
            short row = 0;
            if (objJSon.ITR.ITR2.Schedule80G != null)
            {
                if (objJSon.ITR.ITR2.Schedule80G.Don100Percent != null)
                {
                    if (objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan != null)
                    {
                        foreach (var item in objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan)
                        {
                            // Growth here compares the list's Count, not the current row, with
                            // RowCount - 1, so a row is added on each pass while Count >= RowCount
                            // - 1. Example: RowCount 3 and Count 5 grows the grid to 4, 5, 6 and 7
                            // on the first four passes, and the fifth pass adds nothing. Rows 0 to
                            // 4 receive data and rows 5 and 6 stay empty.
                            if ((objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan.Count) >= ((spr80GA_Sheet1.RowCount) - 1))
                                spr80GA_Sheet1.RowCount += 1;
                            // Column order differs from the JSON order: name is column 0 and PAN
                            // is column 5, with the address parts in columns 1 to 4 between them.
                            // Amounts are set through Value instead of Text, so the cells keep the
                            // numeric values.
                            spr80GA_Sheet1.Cells[row, 0].Text = item.DoneeWithPanName;
                            spr80GA_Sheet1.Cells[row, 5].Text = item.DoneePAN;
                            spr80GA_Sheet1.Cells[row, 1].Text = item.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[row, 2].Text = item.AddressDetail.CityOrTownOrDistrict;
                            // State codes are turned into display text with DecodeState before
                            // they are stored.
                            spr80GA_Sheet1.Cells[row, 3].Text = DecodeState(item.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[row, 4].Text = Convert.ToString(item.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[row, 6].Value = item.DonationAmtCash;
                            spr80GA_Sheet1.Cells[row, 7].Value = item.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[row, 8].Value = item.DonationAmt;
                            spr80GA_Sheet1.Cells[row, 9].Value = item.EligibleDonationAmt;
                            spr80GA_Sheet1.Cells[row, 10].Text = item.TransactionRefNum;
                            spr80GA_Sheet1.Cells[row, 11].Text = item.IFSCCode;
                            row += 1;
                        }
                    }

                    // Category totals come from the JSON's own Tot* fields and are not summed from
                    // the grid rows. They are written whenever the category object exists, even if
                    // its DoneeWithPan list is null.
                    txtCashDonationA.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                }

                if (objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd != null)
                {
                    if (objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan != null)
                    {
                        // row is reset before each later category so that its grid also starts at
                        // row 0. For this category the reset sits inside the list null check.
                        row = 0;
                        foreach (var item in objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                        {
                            if ((objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count) >= ((spr80GB_Sheet1.RowCount) - 1))
                                spr80GB_Sheet1.RowCount += 1;
                            spr80GB_Sheet1.Cells[row, 0].Text = item.DoneeWithPanName;
                            spr80GB_Sheet1.Cells[row, 5].Text = item.DoneePAN;
                            spr80GB_Sheet1.Cells[row, 1].Text = item.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[row, 2].Text = item.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[row, 3].Text = DecodeState(item.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[row, 4].Text = Convert.ToString(item.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[row, 6].Value = item.DonationAmtCash;
                            spr80GB_Sheet1.Cells[row, 7].Value = item.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[row, 8].Value = item.DonationAmt;
                            spr80GB_Sheet1.Cells[row, 9].Value = item.EligibleDonationAmt;
                            spr80GB_Sheet1.Cells[row, 10].Text = item.TransactionRefNum;
                            spr80GB_Sheet1.Cells[row, 11].Text = item.IFSCCode;
                            row += 1;
                        }
                    }
                    txtCashDonationB.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                }

                if (objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd != null)
                {
                    row = 0;
                    if (objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan != null)
                    {
                        foreach (var item in objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                        {
                            if ((objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count) >= ((spr80GC_Sheet1.RowCount) - 1))
                                spr80GC_Sheet1.RowCount += 1;
                            spr80GC_Sheet1.Cells[row, 0].Text = item.DoneeWithPanName;
                            spr80GC_Sheet1.Cells[row, 5].Text = item.DoneePAN;
                            spr80GC_Sheet1.Cells[row, 1].Text = item.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[row, 2].Text = item.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[row, 3].Text = DecodeState(item.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[row, 4].Text = Convert.ToString(item.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[row, 6].Value = item.DonationAmtCash;
                            spr80GC_Sheet1.Cells[row, 7].Value = item.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[row, 8].Value = item.DonationAmt;
                            spr80GC_Sheet1.Cells[row, 9].Value = item.EligibleDonationAmt;
                            spr80GC_Sheet1.Cells[row, 10].Text = item.TransactionRefNum;
                            spr80GC_Sheet1.Cells[row, 11].Text = item.IFSCCode;
                            row += 1;
                        }
                    }
                    txtCashDonationC.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                    txtELgAmtDonationC.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                }

                if (objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd != null)
                {
                    row = 0;
                    if (objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan != null)
                    {
                        foreach (var item in objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                        {
                            // The same Count-based growth is used as for the first three
                            // categories, but applied to spr80GD.
                            if ((objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count) >= ((spr80GD_Sheet1.RowCount) - 1))
                                spr80GD_Sheet1.RowCount += 1;
                            spr80GD_Sheet1.Cells[row, 0].Text = item.DoneeWithPanName;
                            spr80GD_Sheet1.Cells[row, 5].Text = item.DoneePAN;
                            spr80GD_Sheet1.Cells[row, 1].Text = item.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[row, 2].Text = item.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[row, 3].Text = DecodeState(item.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[row, 4].Text = Convert.ToString(item.AddressDetail.PinCode);
                            // Only this category carries ArnNbr, in column 6. That shifts the
                            // cash, other-mode, total and eligible amounts, the reference number
                            // and the IFSC code one column to the right compared with spr80GA to
                            // spr80GC.
                            spr80GD_Sheet1.Cells[row, 6].Value = item.ArnNbr;
                            spr80GD_Sheet1.Cells[row, 7].Value = item.DonationAmtCash;
                            spr80GD_Sheet1.Cells[row, 8].Value = item.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[row, 9].Value = item.DonationAmt;
                            spr80GD_Sheet1.Cells[row, 10].Value = item.EligibleDonationAmt;
                            spr80GD_Sheet1.Cells[row, 11].Text = item.TransactionRefNum;
                            spr80GD_Sheet1.Cells[row, 12].Text = item.IFSCCode;
                            row += 1;
                        }
                    }
                    // Name casing of these boxes is mixed (txtCashDonationd beside
                    // txtOthDonationD); they are used exactly as declared.
                    txtCashDonationd.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                }

                // Grand totals for all of Schedule80G are read from the JSON and written whenever
                // Schedule80G is present.
                txtTotalCashDonat80G.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80G.TotalEligibleDonationsUs80G);
            }

            // Index shared by the 80GGA, 80DD, 80U and 80GGC sections; it is set back to 0 before
            // each one.
            short rowIdx;
            rowIdx = 0;
            // Both the schedule and its detail list must be non-null before any row is written.
            if (objJSon.ITR.ITR2.Schedule80GGA != null && objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev != null)
            {
                foreach (var itemGGA in objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                {
                    // Index-based growth: a row is appended once the index reaches the last row,
                    // so after row i is written the grid has at least i + 2 rows. Example:
                    // RowCount 1 and rowIdx 0 gives 0 >= 0, so RowCount becomes 2, row 0 is filled
                    // and row 1 stays empty.
                    if (rowIdx >= ((spr80GGA_Sheet1.RowCount) - 1))
                        spr80GGA_Sheet1.RowCount += 1;
                    // The clause is stored as a Value, so a cell configured as a list or combo can
                    // match it to an item.
                    spr80GGA_Sheet1.Cells[rowIdx, 0].Value = itemGGA.RelevantClauseUndrDedClaimed;
                    spr80GGA_Sheet1.Cells[rowIdx, 1].Text = itemGGA.NameOfDonee;
                    spr80GGA_Sheet1.Cells[rowIdx, 2].Text = itemGGA.AddressDetail.AddrDetail;
                    spr80GGA_Sheet1.Cells[rowIdx, 3].Text = itemGGA.AddressDetail.CityOrTownOrDistrict;
                    spr80GGA_Sheet1.Cells[rowIdx, 4].Text = DecodeState(itemGGA.AddressDetail.StateCode);
                    spr80GGA_Sheet1.Cells[rowIdx, 5].Text = Convert.ToString(itemGGA.AddressDetail.PinCode);
                    spr80GGA_Sheet1.Cells[rowIdx, 6].Text = itemGGA.DoneePAN;
                    // Unlike the 80G grids, the amounts here are written as text through
                    // Convert.ToString.
                    spr80GGA_Sheet1.Cells[rowIdx, 7].Text = Convert.ToString(itemGGA.DonationAmtCash);
                    spr80GGA_Sheet1.Cells[rowIdx, 8].Text = Convert.ToString(itemGGA.DonationAmtOtherMode);
                    spr80GGA_Sheet1.Cells[rowIdx, 9].Text = Convert.ToString(itemGGA.DonationAmt);
                    spr80GGA_Sheet1.Cells[rowIdx, 10].Text = Convert.ToString(itemGGA.EligibleDonationAmt);
                    rowIdx += 1;
                }
            }

            // Runs the 80GGA grid's change handler once after all rows are written, with null
            // sender and arguments. It is called even when Schedule80GGA is absent from the JSON.
            spr80GGA_Change(null, null);

            rowIdx = 0;
            // Schedule80DD holds one record, so only row 0 is written. The grid grows only when it
            // has one row or fewer.
            if (objJSon.ITR.ITR2.Schedule80DD != null)
            {
                if ((rowIdx >= (spr80DD_Sheet1.RowCount - 1)))
                    spr80DD_Sheet1.RowCount += 1;
                spr80DD_Sheet1.Cells[rowIdx, 0].Value = objJSon.ITR.ITR2.Schedule80DD.NatureOfDisability;
                // Conversion.Val reads the leading number of the value. A zero, negative or
                // non-numeric amount leaves the cell untouched instead of writing something like
                // "0".
                if (Conversion.Val(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount) > 0)
                    spr80DD_Sheet1.Cells[rowIdx, 1].Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount);
                spr80DD_Sheet1.Cells[rowIdx, 2].Value = objJSon.ITR.ITR2.Schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[rowIdx, 3].Text = objJSon.ITR.ITR2.Schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[rowIdx, 4].Text = objJSon.ITR.ITR2.Schedule80DD.DependentAadhaar;
                // The date is converted only when Information.IsDate accepts it, so an empty or
                // unparseable string does not reach Convert.ToDateTime and throw. Otherwise the
                // date is reformatted as two-digit day, two-digit month and four-digit year.
                if (Information.IsDate(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate))
                    spr80DD_Sheet1.Cells[rowIdx, 5].Text = Strings.Format(Convert.ToDateTime(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                spr80DD_Sheet1.Cells[rowIdx, 6].Text = objJSon.ITR.ITR2.Schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[rowIdx, 7].Text = objJSon.ITR.ITR2.Schedule80DD.UDIDNum;
                spr80DD_Sheet1.Cells[rowIdx, 8].Value = objJSon.ITR.ITR2.Schedule80DD.TypeOfDisability;
                spr80DD_Sheet1.Cells[rowIdx, 9].Text = objJSon.ITR.ITR2.Schedule80DD.FormAckNum11A;
                // rowIdx is reset to 0 before the next section, so this increment is not read
                // afterwards.
                rowIdx = (short)(rowIdx + 1);
            }

            rowIdx = 0;
            // Schedule80U is also a single record in row 0. It has no dependent columns, so the
            // filing date is column 2 here, against column 5 in 80DD.
            if (objJSon.ITR.ITR2.Schedule80U != null)
            {
                if (rowIdx >= ((spr80U_Sheet1.RowCount) - 1))
                    spr80U_Sheet1.RowCount += 1;
                spr80U_Sheet1.Cells[rowIdx, 0].Value = objJSon.ITR.ITR2.Schedule80U.NatureOfDisability;
                if (Conversion.Val(objJSon.ITR.ITR2.Schedule80U.DeductionAmount) > 0)
                    spr80U_Sheet1.Cells[rowIdx, 1].Text = Convert.ToString(objJSon.ITR.ITR2.Schedule80U.DeductionAmount);
                if (Information.IsDate(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate))
                    spr80U_Sheet1.Cells[rowIdx, 2].Text = Strings.Format(Convert.ToDateTime(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                spr80U_Sheet1.Cells[rowIdx, 3].Text = objJSon.ITR.ITR2.Schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[rowIdx, 4].Text = objJSon.ITR.ITR2.Schedule80U.UDIDNum;
                spr80U_Sheet1.Cells[rowIdx, 5].Value = objJSon.ITR.ITR2.Schedule80U.TypeOfDisability;
                spr80U_Sheet1.Cells[rowIdx, 6].Text = objJSon.ITR.ITR2.Schedule80U.FormAckNum11A;
                rowIdx = (short)(rowIdx + 1);
            }


            rowIdx = 0;
            // Each 80GGC detail becomes one row. Donation date, amounts, party name, party PAN,
            // reference number and IFSC code go in columns 0 to 8.
            if (objJSon.ITR.ITR2.Schedule80GGC != null && objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails != null)
            {
                foreach (var item in objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails)
                {
                    if (rowIdx >= ((spr80GGC_Sheet1.RowCount) - 1))
                        spr80GGC_Sheet1.RowCount += 1;
                    // An invalid or missing donation date leaves column 0 as it was, while the
                    // rest of the row is still filled.
                    if (Information.IsDate(item.DonationDate))
                        spr80GGC_Sheet1.Cells[rowIdx, 0].Text = Strings.Format(Convert.ToDateTime(item.DonationDate), "dd/MM/yyyy");
                    spr80GGC_Sheet1.Cells[rowIdx, 1].Text = Convert.ToString(item.DonationAmtCash);
                    spr80GGC_Sheet1.Cells[rowIdx, 2].Text = Convert.ToString(item.DonationAmtOtherMode);
                    spr80GGC_Sheet1.Cells[rowIdx, 3].Text = Convert.ToString(item.DonationAmt);
                    spr80GGC_Sheet1.Cells[rowIdx, 4].Text = Convert.ToString(item.EligibleDonationAmt);
                    spr80GGC_Sheet1.Cells[rowIdx, 5].Text = item.PoliticalPartyName;
                    spr80GGC_Sheet1.Cells[rowIdx, 6].Text = item.PoliticalPartyPAN;
                    spr80GGC_Sheet1.Cells[rowIdx, 7].Text = item.TransactionRefNum;
                    spr80GGC_Sheet1.Cells[rowIdx, 8].Text = item.IFSCCode;
                    rowIdx += 1;
                }
            }
            // As with 80GGA, the change handler runs once after filling, with null arguments,
            // whether or not Schedule80GGC was present.
            spr80GGC_Change(null, null);
        }

        /// <summary>
        /// Fills the immovable-asset grid, the movable-asset block and the liability box from
        /// ScheduleAL. Nothing is written when ScheduleAL is null, and each inner section has its
        /// own null check.
        /// </summary>
        private void ImportScheduleAL(ref ITR2_26MainJson objJSon)
        {
            short i;

            if (objJSon.ITR.ITR2.ScheduleAL != null)
            {
                i = 0;
                if (objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails != null)
                {
                    foreach (var item in objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails)
                    {
                        // The same index-based growth as the 80GGA grid applies, keeping at least
                        // one empty row after the last asset written.
                        if (i >= (sprImmovableAsset_Sheet1.RowCount - 1))
                            sprImmovableAsset_Sheet1.RowCount += 1;
                        sprImmovableAsset_Sheet1.Cells[i, 0].Text = item.Description;
                        sprImmovableAsset_Sheet1.Cells[i, 1].Text = item.AddressAL.ResidenceNo;
                        sprImmovableAsset_Sheet1.Cells[i, 2].Text = item.AddressAL.ResidenceName;
                        sprImmovableAsset_Sheet1.Cells[i, 3].Text = item.AddressAL.RoadOrStreet;
                        sprImmovableAsset_Sheet1.Cells[i, 4].Text = item.AddressAL.LocalityOrArea;
                        sprImmovableAsset_Sheet1.Cells[i, 5].Text = item.AddressAL.CityOrTownOrDistrict;
                        sprImmovableAsset_Sheet1.Cells[i, 6].Text = DecodeState(item.AddressAL.StateCode);
                        // Code "91" is shown as the literal "INDIA-91". Any other code is shown as
                        // the text GetCountryName returns for it.
                        if (Operators.CompareString(item.AddressAL.CountryCode, "91", false) == 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[i, 7].Text = "INDIA-91";
                        }
                        else
                        {
                            sprImmovableAsset_Sheet1.Cells[i, 7].Text = GetCountryName(item.AddressAL.CountryCode);
                        }

                        // Column 8 first gets the PIN. For a non-"91" country the next step
                        // overwrites it with ZipCode, so domestic rows show the PIN and foreign
                        // rows show the zip code.
                        sprImmovableAsset_Sheet1.Cells[i, 8].Text = Convert.ToString(item.AddressAL.PinCode);
                        if (Operators.CompareString(item.AddressAL.CountryCode, "91", false) != 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[i, 8].Text = item.AddressAL.ZipCode;
                        }
                        sprImmovableAsset_Sheet1.Cells[i, 9].Text = Convert.ToString(item.Amount);
                        i += 1;
                    }
                }

                if (objJSon.ITR.ITR2.ScheduleAL.MovableAsset != null)
                {
                    // Movable assets go into fixed cells in column 1. Rows 1 to 3 hold jewellery,
                    // art and vehicles, and rows 5 to 9 hold deposits, shares, insurance, loans
                    // and cash. Rows 0 and 4 are not written by this method.
                    sprSchAL17_Sheet1.Cells[5, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.DepositsInBank);
                    sprSchAL17_Sheet1.Cells[6, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.SharesAndSecurities);
                    sprSchAL17_Sheet1.Cells[7, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.InsurancePolicies);
                    sprSchAL17_Sheet1.Cells[8, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven);
                    sprSchAL17_Sheet1.Cells[9, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.CashInHand);
                    sprSchAL17_Sheet1.Cells[1, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc);
                    sprSchAL17_Sheet1.Cells[2, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt);
                    sprSchAL17_Sheet1.Cells[3, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts);
                }
                // The liability amount is written whenever ScheduleAL exists, even when
                // MovableAsset or ImmovableDetails is null.
                txtScheduleAL.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleAL.LiabilityInRelatAssets);
            }
        }
    }
}
