/*
 * Copies the deduction schedules of a parsed ITR3 return object into this form's FarPoint grids,
 * text boxes and combo boxes. Each import first checks the schedule with Information.IsNothing and
 * does nothing at all when it is missing, so existing controls keep their contents rather than
 * being cleared. Donee lists are written one item per grid row, growing the sheet as needed, and
 * the schedule's stored totals are then copied into text boxes with Conversions.ToString. The ITR3
 * argument is passed by ref but only read here, and ImportSchedule80RA keeps its row counter in
 * the form-level i rather than a local.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;

namespace ElveTra;

public partial class frmITR3_26 : Form
{
    /// <summary>
    /// Fills four grids, spr80GA to spr80GD, from the four donation sections of Schedule80G, then
    /// writes each section's totals and the schedule-wide totals into text boxes.
    /// </summary>
    private void ImportSchedule80G(ref ITR3JSon ITR3)
    {
        // When Schedule80G is null nothing is written, so every 80G grid and total box keeps what
        // it held before.
        if (!Information.IsNothing(ITR3.Schedule80G))
        {
            // Row index shared by all four section loops; it starts at 0 here and is reset to 0
            // before sections B, C and D so each section begins at the top of its own sheet. The
            // checked short increment throws OverflowException past 32767 rows.
            var num = (short)0;

            // 100% donations
            if (!Information.IsNothing(ITR3.Schedule80G.Don100Percent))
            {
                if (!Information.IsNothing(ITR3.Schedule80G.Don100Percent.DoneeWithPan))
                {
                    foreach (var item in ITR3.Schedule80G.Don100Percent.DoneeWithPan)
                    {
                        var doneeWithPan = item;
                        // The test uses the list's Count, not the current row, so it gives the
                        // same answer on every pass. If Count is at least RowCount minus 1, each
                        // item adds one row. With Count 3 and RowCount 2, 3 >= 1, so three rows
                        // are added, giving 5. Otherwise Count is at most RowCount minus 2, and
                        // rows 0 to Count minus 1 already fit.
                        if (ITR3.Schedule80G.Don100Percent.DoneeWithPan.Count >= checked(spr80GA_Sheet1.RowCount - 1))
                        {
                            // Both locals refer to the same sheet, so this simply raises
                            // spr80GA_Sheet1.RowCount by one under checked arithmetic.
                            FarPoint.Win.Spread.SheetView arg = spr80GA_Sheet1;
                            var sheetView = arg;
                            arg.RowCount = checked(sheetView.RowCount + 1);
                        }
                        // The column layout is: name 0, address 1, city 2, state 3, PIN 4, PAN 5,
                        // cash 6, other mode 7, total 8, eligible 9, reference 10, IFSC 11.
                        // Strings go to Text, while amounts go to Value so the cells hold the
                        // numbers themselves.
                        spr80GA_Sheet1.Cells[num, 0].Text = doneeWithPan.DoneeWithPanName;
                        spr80GA_Sheet1.Cells[num, 5].Text = doneeWithPan.DoneePAN;
                        spr80GA_Sheet1.Cells[num, 1].Text = doneeWithPan.AddressDetail.AddrDetail;
                        spr80GA_Sheet1.Cells[num, 2].Text = doneeWithPan.AddressDetail.CityOrTownOrDistrict;
                        // The state code is passed through TPITRMod1.DecodeState before display
                        // instead of being shown as stored.
                        spr80GA_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(doneeWithPan.AddressDetail.StateCode);
                        // PinCode is turned into text with Conversions.ToString before going into
                        // a Text cell.
                        spr80GA_Sheet1.Cells[num, 4].Text = Conversions.ToString(doneeWithPan.AddressDetail.PinCode);
                        spr80GA_Sheet1.Cells[num, 6].Value = doneeWithPan.DonationAmtCash;
                        spr80GA_Sheet1.Cells[num, 7].Value = doneeWithPan.DonationAmtOtherMode;
                        spr80GA_Sheet1.Cells[num, 8].Value = doneeWithPan.DonationAmt;
                        spr80GA_Sheet1.Cells[num, 9].Value = doneeWithPan.EligibleDonationAmt;
                        spr80GA_Sheet1.Cells[num, 10].Text = doneeWithPan.TransactionRefNum;
                        spr80GA_Sheet1.Cells[num, 11].Text = doneeWithPan.IFSCCode;
                        num = checked((short)(num + 1));
                    }
                }
                // The totals are read from the JSON section rather than summed from the grid. They
                // are written even when the DoneeWithPan list is null, as long as the section
                // itself exists.
                txtCashDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentCash);
                txtOthDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                txtAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100Percent);
                txtELgAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent);
            }

            // 50 percent donations which doesn not require approval
            if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd))
            {
                // Restarting at row 0 puts section B's first donee in the first row of spr80GB,
                // whatever count section A reached.
                num = 0;
                if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                {
                    foreach (var item2 in ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                    {
                        var doneeWithPan2 = item2;
                        // This is the same Count-based growth rule as section A, applied to
                        // spr80GB_Sheet1.
                        if (ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= checked(spr80GB_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView arg2 = spr80GB_Sheet1;
                            var sheetView2 = arg2;
                            arg2.RowCount = checked(sheetView2.RowCount + 1);
                        }
                        spr80GB_Sheet1.Cells[num, 0].Text = doneeWithPan2.DoneeWithPanName;
                        spr80GB_Sheet1.Cells[num, 5].Text = doneeWithPan2.DoneePAN;
                        spr80GB_Sheet1.Cells[num, 1].Text = doneeWithPan2.AddressDetail.AddrDetail;
                        spr80GB_Sheet1.Cells[num, 2].Text = doneeWithPan2.AddressDetail.CityOrTownOrDistrict;
                        spr80GB_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(doneeWithPan2.AddressDetail.StateCode);
                        spr80GB_Sheet1.Cells[num, 4].Text = Conversions.ToString(doneeWithPan2.AddressDetail.PinCode);
                        spr80GB_Sheet1.Cells[num, 6].Value = doneeWithPan2.DonationAmtCash;
                        spr80GB_Sheet1.Cells[num, 7].Value = doneeWithPan2.DonationAmtOtherMode;
                        spr80GB_Sheet1.Cells[num, 8].Value = doneeWithPan2.DonationAmt;
                        spr80GB_Sheet1.Cells[num, 9].Value = doneeWithPan2.EligibleDonationAmt;
                        spr80GB_Sheet1.Cells[num, 10].Text = doneeWithPan2.TransactionRefNum;
                        spr80GB_Sheet1.Cells[num, 11].Text = doneeWithPan2.IFSCCode;
                        num = checked((short)(num + 1));
                    }
                }
                // The section B totals come straight from the JSON, using the same guard as
                // section A.
                txtCashDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                txtOthDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                txtAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                txtELgAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
            }

            // 100% donation requiring approval
            if (!Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd))
            {
                // Restarting at row 0 puts section C's first donee in the first row of spr80GC.
                num = 0;
                if (!Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                {
                    foreach (var item3 in ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                    {
                        var doneeWithPan3 = item3;
                        // This is the same Count-based growth rule, applied to spr80GC_Sheet1.
                        if (ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= checked(spr80GC_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView arg3 = spr80GC_Sheet1;
                            var sheetView3 = arg3;
                            arg3.RowCount = checked(sheetView3.RowCount + 1);
                        }
                        spr80GC_Sheet1.Cells[num, 0].Text = doneeWithPan3.DoneeWithPanName;
                        spr80GC_Sheet1.Cells[num, 5].Text = doneeWithPan3.DoneePAN;
                        spr80GC_Sheet1.Cells[num, 1].Text = doneeWithPan3.AddressDetail.AddrDetail;
                        spr80GC_Sheet1.Cells[num, 2].Text = doneeWithPan3.AddressDetail.CityOrTownOrDistrict;
                        spr80GC_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(doneeWithPan3.AddressDetail.StateCode);
                        spr80GC_Sheet1.Cells[num, 4].Text = Conversions.ToString(doneeWithPan3.AddressDetail.PinCode);
                        spr80GC_Sheet1.Cells[num, 6].Value = doneeWithPan3.DonationAmtCash;
                        spr80GC_Sheet1.Cells[num, 7].Value = doneeWithPan3.DonationAmtOtherMode;
                        spr80GC_Sheet1.Cells[num, 8].Value = doneeWithPan3.DonationAmt;
                        spr80GC_Sheet1.Cells[num, 9].Value = doneeWithPan3.EligibleDonationAmt;
                        spr80GC_Sheet1.Cells[num, 10].Text = doneeWithPan3.TransactionRefNum;
                        spr80GC_Sheet1.Cells[num, 11].Text = doneeWithPan3.IFSCCode;
                        num = checked((short)(num + 1));
                    }
                }
                txtCashDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                txtOthDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                txtAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                txtELgAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
            }

            // 50% donations requiring approval
            if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd))
            {
                // Restarting at row 0 puts section D's first donee in the first row of spr80GD.
                num = 0;
                if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                {
                    foreach (var item4 in ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                    {
                        var doneeWithPan4 = item4;
                        // This is the same Count-based growth rule, applied to spr80GD_Sheet1.
                        if (ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= checked(spr80GD_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView arg4 = spr80GD_Sheet1;
                            var sheetView4 = arg4;
                            arg4.RowCount = checked(sheetView4.RowCount + 1);
                        }
                        spr80GD_Sheet1.Cells[num, 0].Text = doneeWithPan4.DoneeWithPanName;
                        spr80GD_Sheet1.Cells[num, 5].Text = doneeWithPan4.DoneePAN;
                        // Section D adds an ArnNbr column at index 6. This moves the four amounts
                        // to columns 7 to 10, the reference to 11 and IFSC to 12, so this grid's
                        // layout differs from the other three.
                        spr80GD_Sheet1.Cells[num, 6].Text = doneeWithPan4.ArnNbr;
                        spr80GD_Sheet1.Cells[num, 1].Text = doneeWithPan4.AddressDetail.AddrDetail;
                        spr80GD_Sheet1.Cells[num, 2].Text = doneeWithPan4.AddressDetail.CityOrTownOrDistrict;
                        spr80GD_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(doneeWithPan4.AddressDetail.StateCode);
                        spr80GD_Sheet1.Cells[num, 4].Text = Conversions.ToString(doneeWithPan4.AddressDetail.PinCode);
                        spr80GD_Sheet1.Cells[num, 7].Value = doneeWithPan4.DonationAmtCash;
                        spr80GD_Sheet1.Cells[num, 8].Value = doneeWithPan4.DonationAmtOtherMode;
                        spr80GD_Sheet1.Cells[num, 9].Value = doneeWithPan4.DonationAmt;
                        spr80GD_Sheet1.Cells[num, 10].Value = doneeWithPan4.EligibleDonationAmt;
                        spr80GD_Sheet1.Cells[num, 11].Text = doneeWithPan4.TransactionRefNum;
                        spr80GD_Sheet1.Cells[num, 12].Text = doneeWithPan4.IFSCCode;
                        num = checked((short)(num + 1));
                    }
                }
                // The section D totals come from the JSON and fill the D set of boxes.
                txtCashDonationd.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                txtOthDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                txtAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                txtELgAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
            }
            // The grand totals are written whenever Schedule80G exists, even if all four sections
            // are null. They are taken from the JSON, not summed from the section boxes.
            txtTotalCashDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GCash);
            txtTotalOthDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GOtherMode);
            txtTotalDonations.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80G);
            txtTotalElgDonation.Text = Conversions.ToString(ITR3.Schedule80G.TotalEligibleDonationsUs80G);
        }
    }

    /// <summary>
    /// Copies the health-insurance figures of Schedule80D into two combo boxes and a set of text
    /// boxes. Everything is read from the Sec80DSelfFamSrCtznHealth object.
    /// </summary>
    private void ImportSchedule80D(ref ITR3JSon ITR3)
    {
        if (!Information.IsNothing(ITR3.Schedule80D))
        {
            // Maps the self/family flag to a combo index: "Y" gives 0, "N" gives 1 and "S" gives
            // 2. TextCompare false makes the comparison binary and case-sensitive, so "y" matches
            // nothing. Any unmatched value leaves the current selection unchanged.
            if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", TextCompare: false) == 0)
            {
                cboSeniorCitizenFlag.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", TextCompare: false) == 0)
            {
                cboSeniorCitizenFlag.SelectedIndex = 1;
            }
            else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", TextCompare: false) == 0)
            {
                cboSeniorCitizenFlag.SelectedIndex = 2;
            }
            // Each amount is shown as text through Conversions.ToString. No value is validated or
            // recalculated before it is displayed.
            txtSelfAndFamily.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
            txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
            txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
            txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
            txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
            txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
            // Maps the parents flag in the same way: "Y" gives 0, "N" gives 1 and "P" gives 2.
            // Here the third letter is P, not S. Any other value leaves
            // cboParentsSeniorCitizenFlag as it was.
            if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", TextCompare: false) == 0)
            {
                cboParentsSeniorCitizenFlag.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", TextCompare: false) == 0)
            {
                cboParentsSeniorCitizenFlag.SelectedIndex = 1;
            }
            else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", TextCompare: false) == 0)
            {
                cboParentsSeniorCitizenFlag.SelectedIndex = 2;
            }
            txtParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
            txtHlthInsPremParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
            txtPrevHlthChckUpParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
            txtParentsSeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
            txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
            txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
            txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
            // The eligible deduction is copied as stored in the JSON, not derived from the amounts
            // above.
            txtEligibleAmountOfDedn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);

        }
    }

    /// <summary>
    /// Writes each research-association donation into spr80RA_Sheet1 and then copies the schedule
    /// totals into four text boxes.
    /// </summary>
    private void ImportSchedule80RA(ref ITR3JSon ITR3)
    {
        // import schedule 80RA
        if (!Information.IsNothing(ITR3.Schedule80RA))
        {
            if (!Information.IsNothing(ITR3.Schedule80RA.DonationDtlsRsrchAssctn))
            {
                // i is a member of the form, not a local. After this loop it holds the number of
                // rows written, and any other code that uses i sees that value.
                i = 0;
                foreach (var items in ITR3.Schedule80RA.DonationDtlsRsrchAssctn)
                {
                    var donation = items;
                    // Unlike the 80G loops, growth here depends on the current row. With RowCount
                    // 3, rows 0 and 1 fit, and at i = 2 the test 2 >= 2 adds a row, giving 4.
                    // After each write, at least one empty row remains below the last filled row.
                    if (i >= checked(spr80RA_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView arg = spr80RA_Sheet1;
                        FarPoint.Win.Spread.SheetView arg2 = arg;
                        arg.RowCount = checked(arg2.RowCount + 1);
                    }
                    // The layout is: name 0, address 1, city 2, state 3, PIN 4, PAN 5, cash 6,
                    // other mode 7, total 8, eligible 9. There are no reference or IFSC columns in
                    // this grid.
                    spr80RA_Sheet1.Cells[i, 0].Text = donation.NameOfDonee;
                    spr80RA_Sheet1.Cells[i, 1].Text = donation.AddressDetail.AddrDetail;
                    spr80RA_Sheet1.Cells[i, 2].Text = donation.AddressDetail.CityOrTownOrDistrict;
                    spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(donation.AddressDetail.StateCode);
                    spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(donation.AddressDetail.PinCode);
                    spr80RA_Sheet1.Cells[i, 5].Text = donation.DoneePAN;
                    spr80RA_Sheet1.Cells[i, 6].Value = donation.DonationAmtCash;
                    spr80RA_Sheet1.Cells[i, 7].Value = donation.DonationAmtOtherMode;
                    spr80RA_Sheet1.Cells[i, 8].Value = donation.DonationAmt;
                    spr80RA_Sheet1.Cells[i, 9].Value = donation.EligibleDonationAmt;
                    i = checked(i + 1);
                }
                // These totals sit inside the list check, so when DonationDtlsRsrchAssctn is null
                // the 80RA total boxes are not written. This differs from 80G, where section
                // totals are written even without a donee list.
                txt80RACash.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtCash80RA);
                txt80RAOthMode.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA);
                txt8RADonation.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationsUs80RA);
                txt80RAEligibleDon.Text = Conversions.ToString(ITR3.Schedule80RA.TotalEligibleDonationAmt80RA);
            }
        }
    }
}
