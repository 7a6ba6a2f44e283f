/*
 * Loads three deduction schedules from an already-parsed ITR3 JSON object into this form's
 * controls. Schedule 80G fills four donation spreadsheets and their total boxes, 80D sets two flag
 * combo boxes and the health-expense text boxes, and 80RA fills one donation spreadsheet and its
 * totals. Each method acts only when its schedule object is non-null, writes grid rows from row 0
 * and adds rows as it goes. Totals are copied from the JSON rather than summed from the rows.
 * State codes pass through DecodeState before display, and the 80RA import counts rows with the
 * form member i instead of a local.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using System.Windows.Forms;
using static ElveTra.TPITRMod1;


namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        #region ImportJsonSchedule80G

        /// <summary>
        /// Fills the sheets for the four 80G categories: 100 percent, 50 percent without approval,
        /// 100 percent with approval and 50 percent with approval. Each gets its own spreadsheet (A
        /// to D) and its own row of four total boxes. ITR3 is only read, never reassigned, even
        /// though it is passed by ref.
        /// </summary>
        private void ImportSchedule80G(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // One counter serves all four categories and is reset to 0 before each later category.
            // Because it is a short and every increment is checked, more than 32767 entries in one
            // list throws an OverflowException.
            short rowIndex = 0;

            // When Schedule80G is null, nothing on the 80G controls changes, not even the grand
            // totals.
            if (!Information.IsNothing(ITR3.Schedule80G))
            {
                // Import Don100Percent
                if (!Information.IsNothing(ITR3.Schedule80G.Don100Percent))
                {
                    // DonationDtls
                    if (!Information.IsNothing(ITR3.Schedule80G.Don100Percent.DoneeWithPan))
                    {
                        // Each donee becomes one grid row. Only the rows written here change, and
                        // any rows below the last imported entry keep their previous contents.
                        foreach (var DonationDtls in ITR3.Schedule80G.Don100Percent.DoneeWithPan)
                        {
                            // The test uses the list's Count, not the current row, so while Count
                            // is at least RowCount - 1 one row is added per entry. With 5 donees
                            // and a 3-row sheet the RowCount goes 4, 5, 6, 7 and then stops at 5
                            // >= 6. The sheet always stays ahead of rowIndex because it gains a
                            // row on each pass until it has Count + 2 rows.
                            if (ITR3.Schedule80G.Don100Percent.DoneeWithPan.Count >= (spr80GA_Sheet1.RowCount - 1))
                            {
                                var withBlock = spr80GA_Sheet1;
                                withBlock.RowCount = withBlock.RowCount + 1;
                            }

                            // Populate rows in the 80G Spread sheet
                            spr80GA_Sheet1.Cells[(int)rowIndex, 0].Text = DonationDtls.DoneeWithPanName;
                            // Columns 0 to 5 hold name, address, city, state, PIN and PAN. The PAN
                            // is written out of column order, which does not matter because every
                            // cell is addressed by index.
                            spr80GA_Sheet1.Cells[(int)rowIndex, 5].Text = DonationDtls.DoneePAN;
                            spr80GA_Sheet1.Cells[(int)rowIndex, 1].Text = DonationDtls.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[(int)rowIndex, 2].Text = DonationDtls.AddressDetail.CityOrTownOrDistrict;
                            // The grid shows the result of DecodeState for the JSON state code,
                            // not the raw code.
                            spr80GA_Sheet1.Cells[(int)rowIndex, 3].Text = DecodeState(DonationDtls.AddressDetail.StateCode);
                            // The PIN is converted with Conversions.ToString, so a numeric PIN
                            // shows as text.
                            spr80GA_Sheet1.Cells[(int)rowIndex, 4].Text = Conversions.ToString(DonationDtls.AddressDetail.PinCode);
                            // The four amounts go into Value rather than Text, so columns 6 to 9
                            // keep the numeric type from the JSON for any later arithmetic or
                            // formatting done by the spreadsheet.
                            spr80GA_Sheet1.Cells[(int)rowIndex, 6].Value = DonationDtls.DonationAmtCash;
                            spr80GA_Sheet1.Cells[(int)rowIndex, 7].Value = DonationDtls.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[(int)rowIndex, 8].Value = DonationDtls.DonationAmt;
                            spr80GA_Sheet1.Cells[(int)rowIndex, 9].Value = DonationDtls.EligibleDonationAmt;
                            // The increment happens after the writes, so the first donee lands in
                            // row 0.
                            rowIndex = checked((short)(rowIndex + 1));
                        }
                    }

                    // Populate Totals for Don100Percent
                    txtCashDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentCash);
                    // The category totals are set whenever the category object exists, even when
                    // its DoneeWithPan list is null and no rows were written.
                    txtOthDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                }

                // Import Don50PercentNoApprReqd
                if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd))
                {
                    // The reset is needed because rowIndex still holds the count of category A
                    // rows.
                    rowIndex = 0;
                    if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                    {
                        foreach (var NoAprDonationDtls in ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                        {
                            // Same growth rule as category A, applied to sheet B. It uses this
                            // list's Count, and the rule only ever adds rows, never removes them.
                            if (ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= (spr80GB_Sheet1.RowCount - 1))
                            {
                                var withBlock1 = spr80GB_Sheet1;
                                withBlock1.RowCount = withBlock1.RowCount + 1;
                            }
                            spr80GB_Sheet1.Cells[(int)rowIndex, 0].Text = NoAprDonationDtls.DoneeWithPanName;
                            spr80GB_Sheet1.Cells[(int)rowIndex, 5].Text = NoAprDonationDtls.DoneePAN;
                            spr80GB_Sheet1.Cells[(int)rowIndex, 1].Text = NoAprDonationDtls.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[(int)rowIndex, 2].Text = NoAprDonationDtls.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[(int)rowIndex, 3].Text = DecodeState(NoAprDonationDtls.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[(int)rowIndex, 4].Text = Conversions.ToString(NoAprDonationDtls.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[(int)rowIndex, 6].Value = NoAprDonationDtls.DonationAmtCash;
                            spr80GB_Sheet1.Cells[(int)rowIndex, 7].Value = NoAprDonationDtls.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[(int)rowIndex, 8].Value = NoAprDonationDtls.DonationAmt;
                            spr80GB_Sheet1.Cells[(int)rowIndex, 9].Value = NoAprDonationDtls.EligibleDonationAmt;
                            rowIndex = checked((short)(rowIndex + 1));
                        }
                    }
                    // These fields are not checked against the rows; the grid and the text boxes
                    // can disagree if the JSON's totals do.
                    txtCashDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                }

                // Import Don100PercentApprReqd
                if (!Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd))
                {
                    rowIndex = 0;
                    if (!Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                    {
                        foreach (var ApprdDonationDtls in ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                        {
                            // Sheet C follows the same layout and growth rule as sheet A.
                            if (ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= (spr80GC_Sheet1.RowCount - 1))
                            {
                                var withBlock2 = spr80GC_Sheet1;
                                withBlock2.RowCount = withBlock2.RowCount + 1;
                            }
                            spr80GC_Sheet1.Cells[(int)rowIndex, 0].Text = ApprdDonationDtls.DoneeWithPanName;
                            spr80GC_Sheet1.Cells[(int)rowIndex, 5].Text = ApprdDonationDtls.DoneePAN;
                            spr80GC_Sheet1.Cells[(int)rowIndex, 1].Text = ApprdDonationDtls.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[(int)rowIndex, 2].Text = ApprdDonationDtls.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[(int)rowIndex, 3].Text = DecodeState(ApprdDonationDtls.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[(int)rowIndex, 4].Text = Conversions.ToString(ApprdDonationDtls.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[(int)rowIndex, 6].Value = ApprdDonationDtls.DonationAmtCash;
                            spr80GC_Sheet1.Cells[(int)rowIndex, 7].Value = ApprdDonationDtls.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[(int)rowIndex, 8].Value = ApprdDonationDtls.DonationAmt;
                            spr80GC_Sheet1.Cells[(int)rowIndex, 9].Value = ApprdDonationDtls.EligibleDonationAmt;
                            rowIndex = checked((short)(rowIndex + 1));
                        }
                    }
                    txtCashDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                }

                // Import Don50PercentApprReqd
                if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd))
                {
                    rowIndex = 0;
                    if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                    {
                        foreach (var AprdDonationDtls in ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                        {
                            // Sheet D has one more column than A to C.
                            if (ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= (spr80GD_Sheet1.RowCount - 1))
                            {
                                var withBlock3 = spr80GD_Sheet1;
                                withBlock3.RowCount = withBlock3.RowCount + 1;
                            }
                            spr80GD_Sheet1.Cells[(int)rowIndex, 0].Text = AprdDonationDtls.DoneeWithPanName;
                            spr80GD_Sheet1.Cells[(int)rowIndex, 5].Text = AprdDonationDtls.DoneePAN;
                            // The ArnNbr goes into column 6, which moves the four amounts one
                            // place right to columns 7 to 10.
                            spr80GD_Sheet1.Cells[(int)rowIndex, 6].Text = AprdDonationDtls.ArnNbr;
                            spr80GD_Sheet1.Cells[(int)rowIndex, 1].Text = AprdDonationDtls.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[(int)rowIndex, 2].Text = AprdDonationDtls.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[(int)rowIndex, 3].Text = DecodeState(AprdDonationDtls.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[(int)rowIndex, 4].Text = Conversions.ToString(AprdDonationDtls.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[(int)rowIndex, 7].Value = AprdDonationDtls.DonationAmtCash;
                            spr80GD_Sheet1.Cells[(int)rowIndex, 8].Value = AprdDonationDtls.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[(int)rowIndex, 9].Value = AprdDonationDtls.DonationAmt;
                            spr80GD_Sheet1.Cells[(int)rowIndex, 10].Value = AprdDonationDtls.EligibleDonationAmt;
                            rowIndex = checked((short)(rowIndex + 1));
                        }
                    }
                    // These four boxes are the category D totals, filled like those of the other
                    // categories.
                    txtCashDonationd.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                }

                // Import Totals for Schedule 80G
                txtTotalCashDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GCash);
                // The grand totals come straight from Schedule80G and are written after all four
                // categories, whichever of them were present.
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR3.Schedule80G.TotalEligibleDonationsUs80G);
            }
        }

        #endregion ImportJsonSchedule80G


        #region ImportJsonSchedule80D

        /// <summary>
        /// Fills the 80D controls from Sec80DSelfFamSrCtznHealth. Only Schedule80D itself is
        /// null-checked, so that sub-object is expected to be present whenever Schedule80D is.
        /// </summary>
        private void ImportSchedule80D(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.Schedule80D))
            {
                // The flag maps to a combo index: "Y" is 0, "N" is 1 and "S" is 2. The comparison
                // is binary (the false argument), so "y" matches none of them. Any other value
                // leaves the current selection unchanged.
                if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 2;
                }

                // The self-and-family amounts are shown as text through Conversions.ToString, not
                // as typed numbers.
                txtSelfAndFamily.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);

                // Repeat the same for ParentsSeniorCitizenFlag
                if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
                {
                    // The parents flag follows the same pattern, but its third code is "P" rather
                    // than "S". For example, "P" selects index 2, while "S" here matches nothing
                    // and leaves the selection as it was.
                    cboParentsSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 2;
                }

                // The parents' amounts are shown as text, in the same way as the self-and-family
                // amounts.
                txtParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                txtHlthInsPremParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                txtParentsSeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                // The eligible deduction is copied from the JSON, not worked out from the amounts
                // above.
                txtEligibleAmountOfDedn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
            }
        }
        #endregion ImportJsonSchedule80D



        #region ImportJsonSchedule80RA

        /// <summary>
        /// Fills the 80RA grid and its four total boxes. Both the schedule and its donation list
        /// must be non-null; otherwise even the totals are left alone, unlike the 80G categories.
        /// </summary>
        private void ImportSchedule80RA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.Schedule80RA) && !Information.IsNothing(ITR3.Schedule80RA.DonationDtlsRsrchAssctn))
            {
                FarPoint.Win.Spread.SheetView withBlock;

                // The counter i is a form member, not a local. This method sets it to 0 and leaves
                // it equal to the number of donees imported.
                i = 0;

                foreach (var DoneeDtls in ITR3.Schedule80RA.DonationDtlsRsrchAssctn)
                {
                    // Unlike the 80G sheets, this check uses the current row. With a 3-row sheet,
                    // nothing is added at rows 0 and 1, and rows are added at i = 2 (2 >= 2) and
                    // at every later i. The sheet therefore always keeps at least one empty row
                    // below the last donee.
                    if (i >= (spr80RA_Sheet1.RowCount - 1))
                    {
                        withBlock = spr80RA_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    // The columns are name, address, city, state, PIN and PAN, followed by the
                    // four amounts in 6 to 9, the same layout as the 80G A to C sheets.
                    spr80RA_Sheet1.Cells[(int)i, 0].Text = DoneeDtls.NameOfDonee;
                    spr80RA_Sheet1.Cells[(int)i, 1].Text = DoneeDtls.AddressDetail.AddrDetail;
                    spr80RA_Sheet1.Cells[(int)i, 2].Text = DoneeDtls.AddressDetail.CityOrTownOrDistrict;
                    spr80RA_Sheet1.Cells[(int)i, 3].Text = DecodeState(DoneeDtls.AddressDetail.StateCode);
                    spr80RA_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(DoneeDtls.AddressDetail.PinCode);
                    spr80RA_Sheet1.Cells[(int)i, 5].Text = DoneeDtls.DoneePAN;
                    spr80RA_Sheet1.Cells[(int)i, 6].Value = DoneeDtls.DonationAmtCash;
                    spr80RA_Sheet1.Cells[(int)i, 7].Value = DoneeDtls.DonationAmtOtherMode;
                    spr80RA_Sheet1.Cells[(int)i, 8].Value = DoneeDtls.DonationAmt;
                    spr80RA_Sheet1.Cells[(int)i, 9].Value = DoneeDtls.EligibleDonationAmt;
                    // The increment is checked, so an overflow of i throws instead of wrapping to
                    // a negative row.
                    i = checked(i + 1);
                }
                // The totals are copied from Schedule80RA as given and are set only on this
                // non-null path.
                txt80RACash.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtCash80RA);
                txt80RAOthMode.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA);
                txt8RADonation.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationsUs80RA);
                txt80RAEligibleDon.Text = Conversions.ToString(ITR3.Schedule80RA.TotalEligibleDonationAmt80RA);
            }
        }
        #endregion ImportJsonSchedule80RA
    }
}
