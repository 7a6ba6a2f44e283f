/*
 * Copies the schedules of a parsed ITR-6 return object into the form's Spread grids and total
 * boxes: tax payments, two TDS schedules, TCS, and pass-through income. A section is skipped when
 * its schedule or list is null. Otherwise each list entry becomes one grid row, except
 * pass-through income, where one entry can become several rows, one per income kind with a nonzero
 * amount. Grids are grown while rows are written, so existing rows are overwritten in place from
 * row 0. After the TDS3 and pass-through grids are filled, their change handlers are called
 * directly, so the handlers' work runs on imported data without waiting for a user edit.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{

    public partial class frmITR6_26 : System.Windows.Forms.Form
    {




        #region import Schedule IT, TDS2, TDS3, TCS 

        /// <summary>
        /// The return object is passed by ref but only read here; nothing in this method reassigns
        /// it. Its sections are handled in a fixed order: tax payments, TDS2, TDS3, then the TDS3
        /// change handler, TCS, pass-through income, and finally the pass-through change handler.
        /// </summary>
        private void ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Row cursor for the pass-through grid. It is a short, unlike the counter used for the
            // other grids, so each advance is written with an explicit cast back to short.
            short j;
            // With no ScheduleIT at all, both the grid and the total box keep whatever they held
            // before the import.
            if (!(ITR6.ScheduleIT == null))
            {
                // The row counter restarts at 0 for each grid, so every section writes from the
                // top row down.
                i = 0;
                if (!(ITR6.ScheduleIT.TaxPayment == null))
                {
                    // Each tax payment fills one row, in the order the list gives them.
                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleITJSon.TaxPaymentJSon TaxPayment in ITR6.ScheduleIT.TaxPayment)
                    {
                        // The grid grows while the cursor is on or past its last row, which keeps
                        // one blank row below the data. Example: with RowCount 3, writing row 2
                        // raises RowCount to 4, leaving row 3 empty; writing row 0 or 1 adds
                        // nothing.
                        if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
                            sprAdvanceTax_Sheet1.RowCount += 1;
                        // A null payment type leaves column 0 as it was rather than clearing it.
                        if (!(TaxPayment.PaymentType == null))
                            sprAdvanceTax_Sheet1.Cells[i, 0].Text = TaxPayment.PaymentType;
                        sprAdvanceTax_Sheet1.Cells[i, 1].Text = TaxPayment.BSRCode;
                        // Only text that IsDate accepts is parsed and reformatted as
                        // day/month/year. Anything else, including null, blanks the cell rather
                        // than showing the raw text.
                        if (Information.IsDate(TaxPayment.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(TaxPayment.DateDep), "dd/MM/yyyy");
                        }
                        else
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
                        // Conversions.ToString renders the challan serial number as text; the
                        // amount on the next line is set as Value, so the cell keeps the raw value
                        // instead of a string.
                        sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayment.SrlNoOfChaln);
                        sprAdvanceTax_Sheet1.Cells[i, 4].Value = TaxPayment.Amt;
                        i = i + 1;
                    }
                }

                // The total comes from the schedule's own TotalTaxPayments field, not from adding
                // up the rows above, so a mismatch in the data is shown as it is.
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR6.ScheduleIT.TotalTaxPayments);
            }

            // TDS2 and TDS3 follow the same pattern: an optional list, one row per entry, and a
            // schedule-level total copied into a text box.
            if (!(ITR6.ScheduleTDS2 == null))
            {
                i = 0;
                if (!(ITR6.ScheduleTDS2.TDSOthThanSalaryDtls == null))
                {
                    // Each TDS entry fills one row. Columns 6 to 12 are read from
                    // TaxDeductCreditDtls, which is dereferenced without a null check, so every
                    // entry must carry it.
                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleTDS2JSon.TDSOthThanSalaryDtlsJSon TDSOthThanSalaryDtls in ITR6.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        // Same growth rule as the tax-payment grid: grow while on or past the last
                        // row, keeping a spare blank row.
                        if (i >= sprTDS16A_Sheet1.RowCount - 1)
                            sprTDS16A_Sheet1.RowCount += 1;
                        // The single-letter code is expanded into a display label. Any code other
                        // than "S" or "O", including null, gives an empty cell.
                        if (TDSOthThanSalaryDtls.TDSCreditName == "S")
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (TDSOthThanSalaryDtls.TDSCreditName == "O")
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        sprTDS16A_Sheet1.Cells[i, 1].Text = TDSOthThanSalaryDtls.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 2].Text = TDSOthThanSalaryDtls.AadhaarOfOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 3].Text = TDSOthThanSalaryDtls.TANOfDeductor;
                        // The year is written only when it is non-null and Val reads a positive
                        // number from its leading digits. For example, "2022" is written, while
                        // "0" or text without leading digits leaves column 4 untouched.
                        if (TDSOthThanSalaryDtls.DeductedYr != null && Conversion.Val(TDSOthThanSalaryDtls.DeductedYr) > 0)
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDSOthThanSalaryDtls.DeductedYr);
                        sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDSOthThanSalaryDtls.BroughtFwdTDSAmt);
                        // The deducted and claimed amounts split into own-hands, income and TDS
                        // parts, and are rendered as text in consecutive columns.
                        sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 12].Text = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;                        
                        sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(TDSOthThanSalaryDtls.GrossAmount);
                        // HeadOfIncome and TDSSection are assigned as Value rather than Text, so
                        // the object is handed to the cell as it is.
                        sprTDS16A_Sheet1.Cells[i, 14].Value = TDSOthThanSalaryDtls.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(TDSOthThanSalaryDtls.AmtCarriedFwd);
                        sprTDS16A_Sheet1.Cells[i, 16].Value = TDSOthThanSalaryDtls.TDSSection;
                        i = i + 1;
                    }
                }

                // The text box shows the schedule's TotalTDSonOthThanSals field as supplied,
                // independent of the rows.
                txtTDS16A.Text = Conversions.ToString(ITR6.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            // The TDS3 grid has two more leading columns than the TDS2 grid, for the buyer or
            // tenant PAN and Aadhaar, so every later field sits one column further right.
            if (!(ITR6.ScheduleTDS3 == null))
            {
                i = 0;
                if (!(ITR6.ScheduleTDS3.TDS3onOthThanSalDtls == null))
                {
                    // One row per TDS3 entry. TaxDeductCreditDtls is dereferenced for each entry,
                    // as in the TDS2 loop.
                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.TDS3onOthThanSalDtlsJSon TDS3onOthThanSalDtls in ITR6.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                            sprTDS26QB_Sheet1.RowCount += 1;
                        // Same code-to-label mapping as TDS2; any code other than "S" or "O"
                        // blanks column 0.
                        if (TDS3onOthThanSalDtls.TDSCreditName == "S")
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (TDS3onOthThanSalDtls.TDSCreditName == "O")
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        sprTDS26QB_Sheet1.Cells[i, 1].Text = TDS3onOthThanSalDtls.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 2].Text = TDS3onOthThanSalDtls.AadhaarOfOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = TDS3onOthThanSalDtls.PANOfBuyerTenant;
                        sprTDS26QB_Sheet1.Cells[i, 4].Text = TDS3onOthThanSalDtls.AadhaarOfBuyerTenant;
                        // Val must give a positive number before the year is written into column
                        // 5; otherwise the cell is left as it was.
                        if (TDS3onOthThanSalDtls.DeductedYr != null && Conversion.Val(TDS3onOthThanSalDtls.DeductedYr) > 0)
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDS3onOthThanSalDtls.DeductedYr);
                        sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(TDS3onOthThanSalDtls.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 12].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 13].Text = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[i, 14].Text = Conversions.ToString(TDS3onOthThanSalDtls.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = TDS3onOthThanSalDtls.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Text = Conversions.ToString(TDS3onOthThanSalDtls.AmtCarriedFwd);
                        sprTDS26QB_Sheet1.Cells[i, 17].Value = TDS3onOthThanSalDtls.TDSSection;
                        i = i + 1;
                    }
                }

                // Copies the schedule total as given, without recomputing it from the grid.
                txtSellerTDS.Text = Conversions.ToString(ITR6.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }

            // The grid's change handler is invoked directly, with a new object as sender and event
            // arguments naming cell (0,0), so its work runs once on the loaded rows. The call sits
            // outside the ScheduleTDS3 check, so it runs even when that schedule is absent.
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));

            // Both the schedule and its detail list are checked in one condition, so a schedule
            // without details changes nothing in the TCS grid.
            if (!(ITR6.ScheduleTCS == null) && !(ITR6.ScheduleTCS.TCSDetails == null))
            {
                i = 0;
                // Each TCS entry fills one row. EmployerOrDeductorOrCollectDetl, TCSCurrFYDtls and
                // TCSClaimedThisYearDtls are dereferenced without null checks, so every entry must
                // carry all three.
                foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleTCSJson.TCSDetailsJson TCSDetails in ITR6.ScheduleTCS.TCSDetails)
                {
                    if (i >= sprTCS_Sheet1.RowCount - 1)
                        sprTCS_Sheet1.RowCount += 1;
                    // Only "S" and "O" write a label here; with any other code, column 0 keeps its
                    // previous text. The other-party label reads "Other Person" rather than "Other
                    // PAN".
                    if (TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName == "S")
                    {
                        sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                    }
                    else if (TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName == "O")
                    {
                        sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                    }
                    sprTCS_Sheet1.Cells[i, 1].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.TAN;
                    sprTCS_Sheet1.Cells[i, 2].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                    // Column 3 is first set only for a positive year by Val, then the following
                    // line writes the year text unconditionally.
                    if (TCSDetails.DeductedYr != null && Conversion.Val(TCSDetails.DeductedYr) > 0)
                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetails.DeductedYr);
                    sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetails.DeductedYr);
                    sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(TCSDetails.BroughtFwdTCSAmt);
                    // Amounts collected and claimed are set as Value, unlike the TDS grids, which
                    // set their amounts as text.
                    sprTCS_Sheet1.Cells[i, 5].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOwnHands;
                    sprTCS_Sheet1.Cells[i, 6].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOthrHands;
                    sprTCS_Sheet1.Cells[i, 7].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                    // The other-hands claim is optional. When it is null, columns 8 and 9 keep
                    // whatever they held before.
                    if (!(TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands == null))
                    {
                        sprTCS_Sheet1.Cells[i, 8].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                    }
                    // Column 10 takes the carried-forward amount as Value for every entry, whether
                    // or not the optional claim above was present.
                    sprTCS_Sheet1.Cells[i, 10].Value = TCSDetails.AmtCarriedFwd;
                    i = i + 1;
                }
            }

            // The pass-through row cursor starts at 0 and advances only when a row is actually
            // written, so income kinds with a zero amount leave no gap.
            j = 0;
            // Both SchedulePTI and its detail list must be non-null before any pass-through rows
            // are written.
            if (!(ITR6.SchedulePTI == null) && !(ITR6.SchedulePTI.SchedulePTIDtls == null))
            {
                // One detail can produce up to ten rows, one for each income kind checked below in
                // fixed order, and rows from consecutive details follow each other directly.
                // Example: a detail with nonzero house property and dividend amounts fills rows 0
                // and 1; the next detail starts at row 2.
                foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson SchedulePTIDtls in ITR6.SchedulePTI.SchedulePTIDtls)
                {
                    if (j >= sprPTI_Sheet1.RowCount)
                        sprPTI_Sheet1.RowCount += 1;
                    // Business name and PAN are read once per detail and repeated in columns 1 and
                    // 2 of every row that detail produces.
                    string BusinessName = SchedulePTIDtls.BusinessName;
                    string BusinessPAN = SchedulePTIDtls.BusinessPAN;
                    if (j >= sprPTI_Sheet1.RowCount - 1)
                        sprPTI_Sheet1.RowCount += 1;
                    // 1 House Property
                    if (SchedulePTIDtls.IncFromHP != null && Conversion.Val(SchedulePTIDtls.IncFromHP.AmountOfInc) != 0.0)
                    {
                        // Every pass-through row uses the same layout: column 0
                        // InvstmntCvrdUs115UA115UB, columns 1 and 2 the business, column 3 a fixed
                        // label for the income kind, and columns 5 to 8 the amount, loss share,
                        // net income or loss, and TDS.
                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.TDSAmount);
                        j = (short)(j + 1);
                    }

                    // 2 CapitalGainsPTI_STCG_Sec111A
                    if (SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A != null && Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0.0)
                    {
                        // Each income kind repeats the growth rule on its own, because a single
                        // detail can push the cursor several rows forward before the outer loop
                        // checks again.
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;

                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        j = (short)(j + 1);
                    }
                    
                    // 3 CapitalGainsPTI_STCG_Others
                    if (SchedulePTIDtls.CapitalGainsPTI.STCG_Others != null && Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0)
                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;

                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "STCG_Others";
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount);
                        j = (short)(j + 1);
                    }

                    // 4 CapitalGainsPTI_LTCG_Sec112A

                    if (SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A != null)

                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        // The row is written only when Val of the amount is nonzero. Otherwise j
                        // does not advance, and the next kind that qualifies uses the same row.
                        if (Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)

                        {
                            sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[j, 3].Text = "LTCG_Sec112A";
                            sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                            sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                            j = (short)(j + 1);
                        }
                    }

                    // 5 CapitalGainsPTI_LTCG_Others

                    if (SchedulePTIDtls.CapitalGainsPTI.LTCG_Others != null)

                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        // As with the 112A block, a zero or non-numeric amount writes nothing and
                        // leaves the cursor where it was.
                        if (Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)

                        {
                            sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[j, 3].Text = "LTCG_Others";
                            sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            j = (short)(j + 1);
                        }
                    }

                    // 6 IncClmdPTI_Sec23FBB
                    if (SchedulePTIDtls.IncClmdPTI.Sec23FBB != null && Conversion.Val(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0)
                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc);
                        // Sec23FBB rows leave column 6 unwritten, because this block writes no
                        // loss-share figure; the same holds for the dividend and other-source
                        // rows.
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.TDSAmount);
                        j = (short)(j + 1);
                    }

                    // 7 IncClmdPTI_SecBIncExmptDtl
                    if (SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl != null && Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "SectionBIncomeExmptDetails";
                        // Only the section B and section C exemption rows fill column 4, taking it
                        // from their SectionCode; the amounts come from the nested
                        // SecBCIncExmptDtl, which must be present when its parent is.
                        sprPTI_Sheet1.Cells[j, 4].Text = SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        j = (short)(j + 1);
                    }

                    // 8 IncClmdPTI_SecCIncExmptDtl
                    if (SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl != null && Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[j, 4].Text = SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        j = (short)(j + 1);
                    }

                    // 9 OS_Dividend
                    if (SchedulePTIDtls.OS_Dividend != null && Conversion.Val(SchedulePTIDtls.OS_Dividend.AmountOfInc) != 0.0)

                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        // Dividend rows, like the other-source rows below, fill columns 5, 7 and 8
                        // only.
                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.TDSAmount);
                        j = (short)(j + 1);
                    }

                    // 10 OS_Others
                    if (SchedulePTIDtls.OS_Others != null && Conversion.Val(SchedulePTIDtls.OS_Others.AmountOfInc) != 0.0)
                    {
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[j, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[j, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[j, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[j, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.TDSAmount);
                        j = (short)(j + 1);
                    }
                }
            }

            // After all pass-through rows are written, the grid's change handler is called
            // directly with null sender and null event arguments. It runs even when SchedulePTI is
            // absent.
            sprPTI_Change(null, null);
        }

        #endregion // import Schedule IT, TDS2, TDS3, TCS 
    }
}
