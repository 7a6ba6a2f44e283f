/*
 * Copies the schedules of a deserialized ITR3 return into this form's grids and text boxes, one
 * schedule at a time: SPI into sprMinorIncome, SI into sprIncChargebleIT3, EI into text boxes and
 * three grids, PTI into sprPTI and IF into the partner-firm grid. A single short row counter is
 * reset to 0 before each grid is filled, so every grid is written from its first row and earlier
 * cell contents are overwritten, not appended to. Rows are added on demand as the counter nears
 * the sheet's row count. After the SI and PTI grids are filled, their change handlers are invoked
 * so the form's totals follow the imported rows.
 */
using System.Drawing.Printing;
using FarPoint.Win;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using static BriteRex.API21.ITR3U_25MainJson;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads only from ITR3 and writes only to form controls, so it must run after the form's
        /// grids exist. A null schedule is skipped and leaves its controls untouched.
        /// </summary>
        private void ImportScheduleSI_SPI(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Shared row index for every grid below. Each increment casts back to short, so it can
            // address rows up to 32767.
            short i = 0;
            // Both the schedule and its list must be non-null, because the loop below enumerates
            // the list.
            if (ITR3.ScheduleSPI is object && ITR3.ScheduleSPI.SpecifiedPerson is object)
            {
                // The finally block is empty and there is no catch, so an exception from any row
                // propagates out of this method and the later schedules are not imported.
                try
                {
                    foreach (var SpecifiedPerson in ITR3.ScheduleSPI.SpecifiedPerson)
                    {
                        // Adds a row on each pass while the entry count is at least RowCount - 1.
                        // With 3 entries and 2 rows: pass one gives 3 rows, pass two (3 >= 2)
                        // gives 4, pass three (3 >= 3) gives 5, leaving spare rows below the data.
                        if (ITR3.ScheduleSPI.SpecifiedPerson.Count >= sprMinorIncome_Sheet1.RowCount - 1)
                            sprMinorIncome_Sheet1.RowCount += 1;
                        // A second growth test against the sheet's non-empty row count, so a row
                        // is also added when the write position reaches the last filled row.
                        if (i >= sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
                            sprMinorIncome_Sheet1.RowCount += 1;
                        sprMinorIncome_Sheet1.Cells[i, 0].Text = SpecifiedPerson.SpecifiedPersonName;
                        sprMinorIncome_Sheet1.Cells[i, 1].Text = SpecifiedPerson.PANofSpecPerson;
                        sprMinorIncome_Sheet1.Cells[i, 2].Text = SpecifiedPerson.AaadhaarOfSpecPerson;
                        sprMinorIncome_Sheet1.Cells[i, 3].Text = SpecifiedPerson.ReltnShip;
                        sprMinorIncome_Sheet1.Cells[i, 4].Text = Conversions.ToString(SpecifiedPerson.AmtIncluded);
                        // Value, not Text, is set here, so the cell's own type decides how the
                        // head-of-income value is shown.
                        sprMinorIncome_Sheet1.Cells[i, 5].Value = SpecifiedPerson.HeadIncIncluded;
                        i = (short)(i + 1);
                    }
                }
                finally
                {
                    // Nothing
                }
            }

            // Reset so the SI grid is written from its first row.
            i = 0;
            if (ITR3.ScheduleSI is object)
            {
                try
                {
                    foreach (var SplCodeRateTax in ITR3.ScheduleSI.SplCodeRateTax)
                    {
                        // Only entries whose special-rate income parses to a positive number get a
                        // row. Conversion.Val reads the leading numeric part and gives 0 when
                        // there is none, so such entries are skipped and leave no gap in the grid.
                        if (Conversion.Val(SplCodeRateTax.SplRateInc) > 0.0d)
                        {
                            // Grows the sheet only when the write position has passed the last
                            // existing row, so exactly one row is added per kept entry beyond the
                            // sheet's current size.
                            if (i >= sprIncChargebleIT3_Sheet1.RowCount)
                                sprIncChargebleIT3_Sheet1.RowCount += 1;
                            sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = SplCodeRateTax.SecCode;
                            // The rate is stored as a fraction of 100: a percent of 30 is written
                            // as 0.3.
                            sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(SplCodeRateTax.SplRatePercent) / 100.0d);
                            sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(SplCodeRateTax.SplRateInc);
                            sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(SplCodeRateTax.SplTaxIncome);
                            sprIncChargebleIT3_Sheet1.Cells[i, 4].Text = Conversions.ToString(SplCodeRateTax.SplRateIncTax);

                            // When the return carries no taxable amount for a positive-income
                            // line, column 3 is recomputed instead of left at 0. The & operator
                            // evaluates both tests.
                            if (Conversion.Val(SplCodeRateTax.SplTaxIncome) == 0d & Conversion.Val(SplCodeRateTax.SplRateInc) > 0.0d)
                            {
                                var I3Calc = new clsITRCalc();
                                // Column 3 receives the smaller of the SIRate result and the
                                // line's income: with SIRate 1200 and income 1000 it shows 1000,
                                // with SIRate 800 it shows 800. SIRate is called a second time in
                                // the else branch.
                                if (I3Calc.SIRate(SplCodeRateTax.SplRateIncTax, SplCodeRateTax.SplRatePercent) > Conversion.Val(SplCodeRateTax.SplRateInc))
                                {
                                    sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(SplCodeRateTax.SplRateInc);
                                }
                                else
                                {
                                    sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(I3Calc.SIRate(SplCodeRateTax.SplRateIncTax, SplCodeRateTax.SplRatePercent));
                                }
                            }

                            i = (short)(i + 1);
                        }
                    }
                }
                finally
                {
                    // Nothing
                }
                // The total comes from the return itself, not from a sum of the rows written
                // above.
                txtSITotInc.Text = Conversions.ToString(ITR3.ScheduleSI.TotSplRateInc);
                // Calls the grid's change handler directly, with event arguments for cell 0,0 on a
                // new view wrapping the grid, so the handler's recalculation runs once against the
                // imported rows as if a cell had been edited.
                sprIncChargebleIT3_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            }

            // The EI text boxes and grids are written only when the EI schedule is present. Each
            // amount is converted to text with Conversions.ToString.
            if (ITR3.ScheduleEI is object)
            {
                txtInterestExmptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.InterestInc);
                txtNetAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(ITR3.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.UnabAgriLossPrev8);
                txtAgriIncRule7and8.Text = Conversions.ToString(ITR3.ScheduleEI.AgriIncRule7and8);
                txtGrossAgri.Text = Conversions.ToString(ITR3.ScheduleEI.NetAgriIncOrOthrIncRule7);


                // Reset so the agricultural-land grid starts at row 0.
                i = 0;
                if (ITR3.ScheduleEI.ExcNetAgriInc is object)
                {
                    try
                    {
                        foreach (var ExcNetAgriIncDtls in ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                        {
                            // Same growth rule as the SPI grid: a row is added each pass while the
                            // detail count is at least RowCount - 1.
                            if (ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls.Count >= sprEIagri_Sheet1.RowCount - 1)
                                sprEIagri_Sheet1.RowCount += 1;
                            // Unlike the SPI grid, this second test compares against RowCount, so
                            // a row is also added whenever the write position reaches the sheet's
                            // last row.
                            if (i >= sprEIagri_Sheet1.RowCount - 1)
                                sprEIagri_Sheet1.RowCount += 1;
                            sprEIagri_Sheet1.Cells[i, 0].Text = ExcNetAgriIncDtls.NameOfDistrict;
                            sprEIagri_Sheet1.Cells[i, 1].Text = Conversions.ToString(ExcNetAgriIncDtls.PinCode);
                            sprEIagri_Sheet1.Cells[i, 2].Text = Conversions.ToString(ExcNetAgriIncDtls.MeasurementOfLand);
                            // The two land flags are set through Value so the cells' own types
                            // interpret them.
                            sprEIagri_Sheet1.Cells[i, 3].Value = ExcNetAgriIncDtls.AgriLandOwnedFlag;
                            sprEIagri_Sheet1.Cells[i, 4].Value = ExcNetAgriIncDtls.AgriLandIrrigatedFlag;
                            i = (short)(i + 1);
                        }
                    }
                    finally
                    {
                        // nothing
                    }
                }

                // The other-exempt grid starts at row 0 and is shared by the dividend line and the
                // detail lines below.
                i = 0;
                if (ITR3.ScheduleEI.OthersInc is object)
                {
                    // A non-zero dividend amount takes row 0, so the detail lines start at row 1.
                    // With a zero dividend they start at row 0.
                    if (ITR3.ScheduleEI.OthersInc.OthDividendAmt != 0L)
                    {
                        if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = ITR3.ScheduleEI.OthersInc.NatureofDescDivName;
                        sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleEI.OthersInc.OthDividendAmt);
                        i = (short)(i + 1);
                    }

                    // The detail list is enumerated only when non-null. The dividend row above
                    // does not depend on it.
                    if (ITR3.ScheduleEI.OthersInc.OthersIncDtls is object)
                    {
                        try
                        {
                            foreach (var OthersIncDtls in ITR3.ScheduleEI.OthersInc.OthersIncDtls)
                            {
                                // Each pass adds a row while the detail count is at least RowCount
                                // - 1. The next test also adds one when the write position reaches
                                // the last row, so both can add a row in the same pass.
                                if (ITR3.ScheduleEI.OthersInc.OthersIncDtls.Count >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                                if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                                sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = OthersIncDtls.NatureDesc;
                                sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = Conversions.ToString(OthersIncDtls.OthAmount);
                                sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = OthersIncDtls.OthNatOfInc;
                                i = (short)(i + 1);
                            }
                        }
                        finally
                        {
                            // nothing
                        }
                    }
                }

                // Writes the Others value through Conversions.ToString when it is non-null. A null
                // value leaves the text box unchanged.
                if (ITR3.ScheduleEI.Others is object)
                {
                    txtOtherExemptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.Others);
                }

                i = 0;
                // Both the DTAA container and its detail list must be non-null before the loop.
                if (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA is object && ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls is object)
                {
                    try
                    {
                        foreach (var IncNotChrgblAsPerDTAADtls in ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                        {
                            // Same two-step growth as the other detail grids: one test on the
                            // entry count, one on the write position.
                            if (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls.Count >= sprEmtDTAA_Sheet1.RowCount - 1)
                                sprEmtDTAA_Sheet1.RowCount += 1;
                            if (i >= sprEmtDTAA_Sheet1.RowCount - 1)
                                sprEmtDTAA_Sheet1.RowCount += 1;
                            sprEmtDTAA_Sheet1.Cells[i, 0].Text = Conversions.ToString(IncNotChrgblAsPerDTAADtls.AmountOfIncome);
                            sprEmtDTAA_Sheet1.Cells[i, 1].Text = IncNotChrgblAsPerDTAADtls.NatureOfIncome;
                            sprEmtDTAA_Sheet1.Cells[i, 2].Text = IncNotChrgblAsPerDTAADtls.CountryName;
                            sprEmtDTAA_Sheet1.Cells[i, 3].Text = IncNotChrgblAsPerDTAADtls.CountryCodeExcludingIndia;
                            sprEmtDTAA_Sheet1.Cells[i, 4].Text = IncNotChrgblAsPerDTAADtls.ArticleOfDTAA;
                            // Head of income and the TRC flag go through Value, the other columns
                            // through Text.
                            sprEmtDTAA_Sheet1.Cells[i, 5].Value = IncNotChrgblAsPerDTAADtls.HeadOfIncome;
                            sprEmtDTAA_Sheet1.Cells[i, 6].Value = IncNotChrgblAsPerDTAADtls.TRCFlag;
                            i = (short)(i + 1);
                        }
                    }
                    finally
                    {
                        // nothing
                    }
                }

                // These two totals are written whenever the EI schedule exists, even if none of
                // its grids were filled.
                txtExemptPass.Text = Conversions.ToString(ITR3.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(ITR3.ScheduleEI.TotalExemptInc);
            }

            // One counter runs across all PTI entries, so the rows of each entry follow directly
            // after those of the one before it.
            i = 0;
            if (ITR3.SchedulePTI is object)
            {
                try
                {
                    // Each PTI entry can produce up to ten rows, one for each income category
                    // below whose amount parses to non-zero. Columns 0 to 2 repeat the entry's
                    // fund flag, name and PAN on each row, column 3 holds a fixed category label
                    // and columns 5 to 8 hold the amounts.
                    foreach (var SchedulePTIDtls in ITR3.SchedulePTI.SchedulePTIDtls)
                    {
                        // Grows the sheet when the write position is past the last row. The test
                        // below grows it again when the position is on the last row.
                        if (i >= sprPTI_Sheet1.RowCount)
                            sprPTI_Sheet1.RowCount += 1;


                        // Fund flag, name and PAN are read once per entry and reused for every
                        // category row that entry produces.
                        string tInvestFund = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        string tBusinessName = SchedulePTIDtls.BusinessName;
                        string tBusinessPAN = SchedulePTIDtls.BusinessPAN;
                        if (i >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;

                        // The house-property row is written only when its block exists and its
                        // amount is non-zero. It gets no extra growth test of its own because the
                        // entry-level tests above just ran.
                        if (SchedulePTIDtls.IncFromHP is object && Conversion.Val(SchedulePTIDtls.IncFromHP.AmountOfInc) != 0.0d)
                        {
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "House Property";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // Each category after the first runs its own growth test before writing,
                        // because earlier categories of the same entry may have advanced the
                        // counter.
                        if (SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A is object && Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0.0d)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "STCG_Sec111A";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // For the two "Others" gain categories the row is grown before the amount
                        // test, so a present block with a zero amount can still add an empty row
                        // without advancing the counter.
                        if (SchedulePTIDtls.CapitalGainsPTI.STCG_Others is object)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            if (Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0d)
                            {
                                sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                                sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                                sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                                sprPTI_Sheet1.Cells[i, 3].Text = "STCG_Others";
                                sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc);
                                sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount);
                                i = (short)(i + 1);
                            }
                        }

                        // Long-term gains follow the same pattern as the short-term 111A row: a
                        // null check and a non-zero amount check before anything is written.
                        if (SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A is object && Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0d)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "LTCG_Sec112A";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // Same grow-then-test order as STCG_Others.
                        if (SchedulePTIDtls.CapitalGainsPTI.LTCG_Others is object)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            if (Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0d)
                            {
                                sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                                sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                                sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                                sprPTI_Sheet1.Cells[i, 3].Text = "LTCG_Others";
                                sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                                sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount);
                                i = (short)(i + 1);
                            }
                        }

                        // This category writes no loss-share value in column 6, so that cell keeps
                        // whatever it held before.
                        if (SchedulePTIDtls.IncClmdPTI.Sec23FBB is object && Conversion.Val(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0d)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "Sec23FBB";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.TDSAmount);
                            i = (short)(i + 1);
                        }


                        // The section B and C rows take their amounts from a nested block and are
                        // the only rows that put a section code in column 4.
                        if (SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl is object && Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0d)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "SectionBIncomeExmptDetails";
                            sprPTI_Sheet1.Cells[i, 4].Text = SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // Same layout as the section B row, read from the section C block.
                        if (SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl is object && Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0d)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "SectionCIncomeExmptDetails";
                            sprPTI_Sheet1.Cells[i, 4].Text = SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            i = (short)(i + 1);
                        }
                        // Dividend and other-sources rows, like Sec23FBB, leave column 6
                        // unwritten.
                        if (SchedulePTIDtls.OS_Dividend is object && Conversion.Val(SchedulePTIDtls.OS_Dividend.AmountOfInc) != 0.0d)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "Dividend";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.TDSAmount);
                            i = (short)(i + 1);
                        }

                        if (SchedulePTIDtls.OS_Others is object && Conversion.Val(SchedulePTIDtls.OS_Others.AmountOfInc) != 0.0d)
                        {
                            if (i >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[i, 0].Value = tInvestFund;
                            sprPTI_Sheet1.Cells[i, 1].Text = tBusinessName;
                            sprPTI_Sheet1.Cells[i, 2].Text = tBusinessPAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "Others";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.TDSAmount);
                            i = (short)(i + 1);
                        }
                    }
                }
                finally
                {
                    // nothing
                }
            }
            // The PTI change handler runs with null arguments whether or not a PTI schedule was
            // present, so its recalculation always happens once per import.
            sprPTI_Change(null, null);
            i = 0;
            // The partner-firm grid is filled only when the IF schedule exists.
            if (ITR3.ScheduleIF is object)
            {
                i = 0;
                if (ITR3.ScheduleIF.PartnerFirmDetails is object)
                {
                    try
                    {
                        foreach (var PartnerFirmDetails in ITR3.ScheduleIF.PartnerFirmDetails)
                        {
                            // Only the entry count is tested here, with no test on the write
                            // position. Each pass adds a row while the count is at least RowCount
                            // - 1.
                            if (ITR3.ScheduleIF.PartnerFirmDetails.Count >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
                                sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = PartnerFirmDetails.FirmName;
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = PartnerFirmDetails.FirmPAN;
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = PartnerFirmDetails.IsLiableToAudit;
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = PartnerFirmDetails.Sec92EFirmFlag;
                            // The profit share is stored as a fraction, as in the SI grid: 50
                            // becomes 0.5.
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(PartnerFirmDetails.ProfitSharePercent) / 100.0d);
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text = Conversions.ToString(PartnerFirmDetails.ProfitShareAmt);
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text = Conversions.ToString(PartnerFirmDetails.FirmCapBalOn31Mar);
                            i = (short)(i + 1);
                        }
                    }
                    finally
                    {
                        // nothing
                    }
                }

                // Both IF totals are copied from the return and are set even when the firm list is
                // null.
                txtTotalAmtOfShare.Text = Conversions.ToString(ITR3.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Conversions.ToString(ITR3.ScheduleIF.TotalFirmCapBalOn31Mar);
            }
        }
    }
}
