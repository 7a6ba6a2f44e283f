/*
 * Loads an already parsed ITR6 JSON return into this form's spreadsheet sheets and text boxes, one
 * schedule per method. Each method first checks that its schedule object exists, then walks the
 * schedule's detail list and writes one sheet row per item. Before writing, it adds one row to the
 * sheet when the running index gets close to RowCount. Totals and flags go into text boxes and
 * combo text. Row counters start again at 0 for each list, so imported rows are written from the
 * top of each sheet. After filling, some sheets have their change handler called directly with
 * null arguments.
 */
namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Sheet that receives the foreign source income rows. Each country entry from ScheduleFSI
        /// can produce up to four rows here, one for each income head it carries.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1 { get; set; }

        /// <summary>
        /// Fills the foreign source income sheet, then the tax relief sheet and its totals, and
        /// finally runs the tax relief sheet's change handler. The ref parameter is only read here;
        /// it is never reassigned.
        /// </summary>
        private void ImportScheduleFSI(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // TRow is a short. Each increment is done in int and then narrowed back to short. It
            // is shared by both sheet loops and is reset between them.
            short TRow = 0;
            string CountryName, CountryCodeExcludingIndia, TaxIdentificationNo;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleFSI))
            {
                foreach (var TempVarITR6 in ITR6.ScheduleFSI.ScheduleFSIDtls)
                {
                    // Makes sure the row at TRow exists before any head writes to it. Each head
                    // block below then checks again against RowCount - 1.
                    if (TRow >= sprITR2SchdFSI_Sheet1.RowCount)
                    {
                        // The local only aliases the same sheet object, so raising its RowCount
                        // grows the real sheet.
                        var tempsprITR2SchdFSI_Sheet1 = sprITR2SchdFSI_Sheet1;
                        tempsprITR2SchdFSI_Sheet1.RowCount = (int)(tempsprITR2SchdFSI_Sheet1.RowCount + 1);
                    }

                    // The country fields are read once per entry because the same three values are
                    // copied into every head row produced for that entry.
                    CountryName = TempVarITR6.CountryName;
                    CountryCodeExcludingIndia = TempVarITR6.CountryCodeExcludingIndia;
                    TaxIdentificationNo = TempVarITR6.TaxIdentificationNo;

                    // A head gets a row only when its object is present. An entry with all four
                    // heads null uses no rows and leaves TRow unchanged.
                    if (!Microsoft.VisualBasic.Information.IsNothing(TempVarITR6.IncFromHP))
                    {
                        // Growing when TRow reaches RowCount - 1 leaves a spare row after the one
                        // being written. Example: RowCount 3 and TRow 2 gives 2 >= 2, so RowCount
                        // becomes 4, row 2 is written, and TRow becomes 3. The next head then sees
                        // 3 >= 3 and grows the sheet to 5.
                        if (TRow >= (int)(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var tempsprITR2SchdFSI_Sheet12 = sprITR2SchdFSI_Sheet1;
                            tempsprITR2SchdFSI_Sheet12.RowCount = (int)(tempsprITR2SchdFSI_Sheet12.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 1].Text = CountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 2].Text = TaxIdentificationNo;
                        // Column 3 holds a fixed label naming the income head. This is the only
                        // thing that tells apart the rows that came from the same country entry.
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 3].Text = "House Property";
                        // The four amounts go in as text through the VB string conversion. Column
                        // 8 takes the relief section string unchanged.
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 8].Text = TempVarITR6.IncFromHP.DTAAReliefUs90or90A;
                        // Advancing only after a head is written keeps the rows packed with no
                        // gaps. An entry with house property and capital gain uses two consecutive
                        // rows.
                        TRow = (short)(TRow + 1);
                    }

                    // Same layout as the house property block, taking its values from the business
                    // income object.
                    if (!Microsoft.VisualBasic.Information.IsNothing(TempVarITR6.IncFromBusiness))
                    {
                        if (TRow >= (int)(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var tempsprITR2SchdFSI_Sheet13 = sprITR2SchdFSI_Sheet1;
                            tempsprITR2SchdFSI_Sheet13.RowCount = (int)(tempsprITR2SchdFSI_Sheet13.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 1].Text = CountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 2].Text = TaxIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 3].Text = "Business or Profession";
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromBusiness.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromBusiness.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromBusiness.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncFromBusiness.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 8].Text = TempVarITR6.IncFromBusiness.DTAAReliefUs90or90A;
                        TRow = (short)(TRow + 1);
                    }

                    // Same layout, taking its values from the capital gain object.
                    if (!Microsoft.VisualBasic.Information.IsNothing(TempVarITR6.IncCapGain))
                    {
                        if (TRow >= (int)(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var tempsprITR2SchdFSI_Sheet14 = sprITR2SchdFSI_Sheet1;
                            tempsprITR2SchdFSI_Sheet14.RowCount = (int)(tempsprITR2SchdFSI_Sheet14.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 1].Text = CountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 2].Text = TaxIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 8].Text = TempVarITR6.IncCapGain.DTAAReliefUs90or90A;
                        TRow = (short)(TRow + 1);
                    }

                    // Same layout, taking its values from the other sources object.
                    if (!Microsoft.VisualBasic.Information.IsNothing(TempVarITR6.IncOthSrc))
                    {
                        if (TRow >= (int)(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var tempsprITR2SchdFSI_Sheet15 = sprITR2SchdFSI_Sheet1;
                            tempsprITR2SchdFSI_Sheet15.RowCount = (int)(tempsprITR2SchdFSI_Sheet15.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 1].Text = CountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 2].Text = TaxIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[TRow, 8].Text = TempVarITR6.IncOthSrc.DTAAReliefUs90or90A;
                        TRow = (short)(TRow + 1);
                    }
                }
            }

            // The tax relief sheet is filled from row 0, independent of how many foreign income
            // rows were written above.
            TRow = 0;
            // When ScheduleTR1 is null, none of the relief rows, text boxes or the combo are
            // touched. The change handler below still runs.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTR1))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTR1.ScheduleTR))
                {
                    foreach (var TempVarITR6 in ITR6.ScheduleTR1.ScheduleTR)
                    {
                        // Unlike the income heads above, this loop grows the sheet only when TRow
                        // reaches RowCount itself, so no spare row is kept.
                        if (TRow >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            var tempsprITR2SchdTR_Sheet1 = sprITR2SchdTR_Sheet1;
                            tempsprITR2SchdTR_Sheet1.RowCount = (int)(tempsprITR2SchdTR_Sheet1.RowCount + 1);
                        }
                        sprITR2SchdTR_Sheet1.Cells[TRow, 0].Text = TempVarITR6.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[TRow, 1].Text = TempVarITR6.CountryCodeExcludingIndia;
                        sprITR2SchdTR_Sheet1.Cells[TRow, 2].Text = TempVarITR6.TaxIdentificationNo;
                        // Each tax relief entry maps to exactly one row: three identity columns,
                        // two amounts converted to text, and the section string.
                        sprITR2SchdTR_Sheet1.Cells[TRow, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.TaxPaidOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[TRow, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.TaxReliefOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[TRow, 5].Text = TempVarITR6.ReliefClaimedUsSection;
                        TRow = (short)(TRow + 1);
                    }
                }

                // Val reads the leading number of the value, yielding 0 when there is none.
                // Example: "1500" shows as 1500, and an empty value shows as 0.
                txtTotTaxOnFSI.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleTR1.TotalTaxOutsideIndia));
                txtTotIncDTAAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleTR1.TotalTaxReliefOutsideIndia));
                txtTotIncDTAAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaDTAA));
                txtTotIncDTANotAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));

                // The third argument false makes this a case-sensitive compare, so only exactly
                // "YES" selects Yes. "yes", "Yes" or a null flag all give No, because a null
                // string compares equal to an empty one.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR6.ScheduleTR1.TaxPaidOutsideIndFlg, "YES", false) == 0)
                {
                    cboTR.Text = "Yes";
                }
                else
                {
                    cboTR.Text = "No";
                }

                txtTotalTaxRefund.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleTR1.AmtTaxRefunded));
                // The assessment year for the relief is copied as raw text, without Val.
                txtTaxReliefAY.Text = ITR6.ScheduleTR1.AssmtYrTaxRelief;
            }

            // The change handler is invoked with null sender and event args after the import
            // finishes. Whether or not ScheduleTR1 was present, the work it does on the tax relief
            // sheet runs once.
            sprITR2SchdTR_Change(null, null);
        }

        /// <summary>
        /// Fills the GST turnover sheet with one row per GSTIN, then runs that sheet's change
        /// handler.
        /// </summary>
        private void ImportScheduleGST(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // i is a form-level counter, not a local. These import methods share it and reset it
            // before each list they walk.
            i = 0;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleGST))
            {
                foreach (var TempVarITR6 in ITR6.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    // This check uses NonEmptyRowCount rather than RowCount. Growth therefore
                    // depends on how many rows already hold data, and each time it triggers it
                    // adds one row to the current RowCount.
                    if (i >= (int)(sprGST_Sheet1.NonEmptyRowCount - 1))
                    {
                        var tempsprGST_Sheet1 = sprGST_Sheet1;
                        tempsprGST_Sheet1.RowCount = (int)(tempsprGST_Sheet1.RowCount + 1);
                    }
                    sprGST_Sheet1.Cells[i, 0].Text = TempVarITR6.GSTINNo;
                    // The turnover amount is stored through Value, so the cell receives the object
                    // as is rather than a converted string.
                    sprGST_Sheet1.Cells[i, 1].Value = TempVarITR6.AmtTurnGrossRcptGSTIN;
                    i = (int)(i + 1);
                }
            }
            // Runs whether or not ScheduleGST was present, so the handler always sees the sheet
            // after the import attempt.
            sprGST_Change(null, null);
        }

        /// <summary>
        /// Copies the four ScheduleFD payment and receipt amounts into text boxes. Nothing changes
        /// when the schedule is null.
        /// </summary>
        private void ImportScheduleFD(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleFD))
            {
                txtCapitalPayments.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnCapitalAcc);
                txtRevenuePayments.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnRevenueAcc);
                txtCapitalReceipts.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnCapitalAcc);
                txtRevenueReceipts.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnRevenueAcc);
            }
        }

        /// <summary>
        /// Fills the exempt income text boxes and its three detail sheets from ScheduleEI, then the
        /// partner firm details from ScheduleIF. Each of the two schedules is checked for null
        /// independently.
        /// </summary>
        private void ImportScheduleEI_IF(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleEI))
            {
                // These five amounts are converted straight to text, without Val, so each box
                // shows the value's own string form.
                txtInterestExmptIncome.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.InterestInc);
                txtGrossAgri.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.UnabAgriLossPrev8);
                txtNetAgriIncome.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.NetAgriIncOrOthrIncRule7);

                // EI Agri
                i = 0;
                // Only the ExcNetAgriInc wrapper is null-checked here before its detail list is
                // enumerated.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleEI.ExcNetAgriInc))
                {
                    foreach (var TempVarITR6 in ITR6.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        // Keeps a spare row after the one being written, the same way as the
                        // foreign income heads: RowCount 2 with i 1 grows the sheet to 3 before
                        // row 1 is filled.
                        if (i >= (int)(sprEIagri_Sheet1.RowCount - 1))
                        {
                            var tempsprEIagri_Sheet1 = sprEIagri_Sheet1;
                            tempsprEIagri_Sheet1.RowCount = (int)(tempsprEIagri_Sheet1.RowCount + 1);
                        }
                        sprEIagri_Sheet1.Cells[i, 0].Text = TempVarITR6.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.PinCode);
                        sprEIagri_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.MeasurementOfLand);
                        // The owned and irrigated flags are set through Value so the cells keep
                        // the raw objects rather than strings.
                        sprEIagri_Sheet1.Cells[i, 3].Value = TempVarITR6.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[i, 4].Value = TempVarITR6.AgriLandIrrigatedFlag;
                        i = (int)(i + 1);
                    }
                }

                // Other Exempt Details
                i = 0;
                // Both the OthersInc wrapper and its detail list must be present; if either is
                // null the sheet is left as it was.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleEI.OthersInc) && !Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleEI.OthersInc.OthersIncDtls))
                {
                    foreach (var TempVarITR6 in ITR6.ScheduleEI.OthersInc.OthersIncDtls)
                    {
                        if (i >= (int)(sprOtherExemptDetails_Sheet1.RowCount - 1))
                        {
                            var tempsprOtherExemptDetails_Sheet1 = sprOtherExemptDetails_Sheet1;
                            tempsprOtherExemptDetails_Sheet1.RowCount = (int)(tempsprOtherExemptDetails_Sheet1.RowCount + 1);
                        }
                        // Category and subcategory are stored as objects through Value, the amount
                        // as converted text, and the description as given.
                        sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = TempVarITR6.Category;
                        sprOtherExemptDetails_Sheet1.Cells[i, 1].Value = TempVarITR6.SubCategory;
                        sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.OthAmount);
                        sprOtherExemptDetails_Sheet1.Cells[i, 3].Text = TempVarITR6.Description;
                        i = (int)(i + 1);
                    }
                }

                // The total of other exempt income is set even when there were no detail rows.
                txtOtherExemptIncome.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.Others);

                // Income Not Charged Tax As Per DTAA
                i = 0;
                // When this block is skipped, the DTAA sheet's change handler, the pass-through
                // amount and the exempt total are not set either.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleEI.IncNotChrgblAsPerDTAA))
                {
                    foreach (var TempVarITR6 in ITR6.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (i >= (int)(sprEmtDTAA_Sheet1.RowCount - 1))
                        {
                            var tempsprEmtDTAA_Sheet1 = sprEmtDTAA_Sheet1;
                            tempsprEmtDTAA_Sheet1.RowCount = (int)(tempsprEmtDTAA_Sheet1.RowCount + 1);
                        }
                        // Amount, nature, country fields and DTAA article are written as text.
                        // Head of income and TRC flag go through Value.
                        sprEmtDTAA_Sheet1.Cells[i, 0].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[i, 1].Text = TempVarITR6.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[i, 2].Text = TempVarITR6.CountryName;
                        sprEmtDTAA_Sheet1.Cells[i, 3].Text = TempVarITR6.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[i, 4].Text = TempVarITR6.ArticleOfDTAA;
                        sprEmtDTAA_Sheet1.Cells[i, 5].Value = TempVarITR6.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[i, 6].Value = TempVarITR6.TRCFlag;
                        i = (int)(i + 1);
                    }

                    // The handler is called after every DTAA row is written, so it runs on the
                    // complete imported sheet.
                    sprEmtDTAA_Change(null, null);
                    txtExemptPass.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.PassThrIncNotChrgblTax);
                    // The grand exempt total is taken from the JSON as given and not summed from
                    // the boxes filled above.
                    txtISchEITotal.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleEI.TotalExemptInc);
                }
            }

            // ScheduleIF
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleIF))
            {
                // Partner firm totals are set before the detail rows and only when ScheduleIF
                // exists.
                txtTotalAmtOfShare.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleIF.TotalFirmCapBalOn31Mar);
                i = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleIF.PartnerFirmDetails))
                {
                    foreach (var TempVarITR6 in ITR6.ScheduleIF.PartnerFirmDetails)
                    {
                        // This growth test compares the list's total Count, not the current index,
                        // against RowCount - 1. While that holds, each item adds one row. Example:
                        // 5 firms on a 3-row sheet gives RowCount 4, 5, 6, 7, 8, and after the
                        // fifth item the test 5 >= 7 fails, so no further rows are added.
                        if (ITR6.ScheduleIF.PartnerFirmDetails.Count >= (int)(sprSchIFPartenerDetail_Sheet1.RowCount - 1))
                        {
                            var tempsprSchIFPartenerDetail_Sheet1 = sprSchIFPartenerDetail_Sheet1;
                            tempsprSchIFPartenerDetail_Sheet1.RowCount = (int)(tempsprSchIFPartenerDetail_Sheet1.RowCount + 1);
                        }
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = TempVarITR6.FirmName;
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = TempVarITR6.FirmPAN;
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = TempVarITR6.IsLiableToAudit;
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = TempVarITR6.Sec92EFirmFlag;
                        // The percentage is passed through Val and divided by 100 before display,
                        // so a share of 25 is written as 0.25 and a non-numeric value as 0.
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(TempVarITR6.ProfitSharePercent) / 100d);
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.ProfitShareAmt);
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TempVarITR6.FirmCapBalOn31Mar);
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 7].Text = TempVarITR6.FirmType;
                        // i advances once per firm, so firms fill rows 0, 1, 2 in list order,
                        // matching the index used for each cell.
                        i = (int)(i + 1);
                    }
                }
            }
        }
    }
}
