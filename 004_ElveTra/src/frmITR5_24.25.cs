/*
 * Copies the special-rate, partner-firm, exempt-income, tax-payment, TDS, TCS and pass-through
 * sections of a parsed ITR5 object into the form's FarPoint Spread sheets and text boxes. Sections
 * are visited in a fixed order and skipped when null. List entries go into consecutive grid rows,
 * and RowCount is raised by one whenever the row counter reaches the growth limit. The form fields
 * j and i are shared row counters, so after the call each holds the count reached since its last
 * reset; the pass-through grid uses a local counter. Several grids' Change handlers are then
 * called directly so they run over the imported rows.
 */
#nullable disable
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR5_24MainJson;
using static BriteRex.API21.ITR5_24MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Fills the grids and text boxes from ITR5, which is taken by ref but only read here and
        /// never reassigned. Rows are written from index 0, and the cells set replace what those
        /// rows held. Rows beyond the imported count are not cleared by this method, and RowCount
        /// is only ever raised here, never lowered. The totals shown in text boxes are copied from
        /// the JSON totals rather than summed from the grid rows. Nothing is returned: the result
        /// is the changed controls plus the new values of j and i.
        /// </summary>
        private void ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref ITR5Json ITR5)
        {
            // The special-rate list starts writing at row 0 of sprIncChargebleIT3_Sheet1.
            this.j = (short)0;
            // When ScheduleSI is null, this grid and its two total boxes keep their current
            // contents.
            if (ITR5.ScheduleSI != null)
            {
                // Each SplCodeRateTax entry fills exactly one row: section code in column 0, rate
                // in column 1, income in column 2 and tax in column 3.
                foreach (ITR5Json.ScheduleSIJson.SplCodeRateTaxJson splCodeRateTaxJson in ITR5.ScheduleSI.SplCodeRateTax)
                {
                    // This sheet grows only when j has reached RowCount, so no spare row is kept.
                    // With 3 rows and j = 2 the check is false and row 2 is written; only at j = 3
                    // does RowCount become 4. Most other lists below compare against RowCount - 1
                    // instead.
                    if (this.j >= this.sprIncChargebleIT3_Sheet1.RowCount)
                        checked { ++this.sprIncChargebleIT3_Sheet1.RowCount; }
                    // The section code goes in through Value rather than Text, so the cell
                    // receives the object itself instead of a string for the cell type to parse.
                    this.sprIncChargebleIT3_Sheet1.Cells[(int)this.j, 0].Value = (object)splCodeRateTaxJson.SecCode;
                    // The percentage is divided by 100 before display, so a rate of 30 is written
                    // as 0.3.
                    this.sprIncChargebleIT3_Sheet1.Cells[(int)this.j, 1].Text = Conversions.ToString(splCodeRateTaxJson.SplRatePercent / 100.0);
                    this.sprIncChargebleIT3_Sheet1.Cells[(int)this.j, 2].Text = Conversions.ToString(splCodeRateTaxJson.SplRateInc);
                    this.sprIncChargebleIT3_Sheet1.Cells[(int)this.j, 3].Text = Conversions.ToString(splCodeRateTaxJson.SplRateIncTax);
                    checked { ++this.j; }
                }
                // These totals come straight from the JSON and are not recomputed from the rows
                // written above.
                this.txtSchdSITotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateInc);
                this.txtSITAXTotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateIncTax);
            }
            // j is reset here whether or not the special-rate section existed, so the partner-firm
            // list always starts at row 0.
            this.j = (short)0;
            if (ITR5.ScheduleIF != null)
            {
                // One row per partner firm, with name, PAN, audit flag and the 92E flag written as
                // text in columns 0 to 3.
                foreach (ITR5Json.PartnerFirmDetailsJson partnerFirmDetail in ITR5.ScheduleIF.PartnerFirmDetails)
                {
                    // Comparing with RowCount - 1 keeps one blank row below the data. With 3 rows
                    // and j = 2 the check is true, so RowCount becomes 4 before row 2 is written,
                    // and row 3 stays empty.
                    if (this.j >= checked(this.sprSchIFPartenerDetail_Sheet1.RowCount - 1))
                        checked { ++this.sprSchIFPartenerDetail_Sheet1.RowCount; }
                    this.sprSchIFPartenerDetail_Sheet1.Cells[(int)this.j, 0].Text = partnerFirmDetail.FirmName;
                    this.sprSchIFPartenerDetail_Sheet1.Cells[(int)this.j, 1].Text = partnerFirmDetail.FirmPAN;
                    this.sprSchIFPartenerDetail_Sheet1.Cells[(int)this.j, 2].Text = partnerFirmDetail.IsLiableToAudit;
                    this.sprSchIFPartenerDetail_Sheet1.Cells[(int)this.j, 3].Text = partnerFirmDetail.Sec92EFirmFlag;
                    // Profit share is scaled the same way as the special rate, so 25 becomes 0.25.
                    this.sprSchIFPartenerDetail_Sheet1.Cells[(int)this.j, 4].Text = Conversions.ToString(partnerFirmDetail.ProfitSharePercent / 100.0);
                    this.sprSchIFPartenerDetail_Sheet1.Cells[(int)this.j, 5].Text = Conversions.ToString(partnerFirmDetail.ProfitShareAmt);
                    this.sprSchIFPartenerDetail_Sheet1.Cells[(int)this.j, 6].Text = Conversions.ToString(partnerFirmDetail.FirmCapBalOn31Mar);
                    checked { ++this.j; }
                }
                // As with the special-rate totals, these come from the JSON, not from the rows.
                this.txtTotalAmtOfShare.Text = Conversions.ToString(ITR5.ScheduleIF.TotalProfitShareAmt);
                this.txtCapitalBalance.Text = Conversions.ToString(ITR5.ScheduleIF.TotalFirmCapBalOn31Mar);
            }
            // The exempt-income text boxes are filled first. Three separate grids follow, each
            // starting from j = 0.
            if (ITR5.ScheduleEI != null)
            {
                // These scalar amounts are copied as they are, including the net agricultural
                // figures, which are read from the JSON rather than computed here.
                this.txtInterestExmptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.InterestInc);
                this.txtGrossAgri.Text = Conversions.ToString(ITR5.ScheduleEI.GrossAgriRecpt);
                this.txtExpenditureIncome.Text = Conversions.ToString(ITR5.ScheduleEI.ExpIncAgri);
                this.txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.UnabAgriLossPrev8);
                this.txtNetAgriIncRelateToRule7.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncRelateToRule7);
                this.txtNetAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncOrOthrIncRule7);
                this.j = (short)0;
                // Both the container and its detail list are checked, so if either is null
                // sprEIagri_Sheet1 is left untouched.
                if (ITR5.ScheduleEI.ExcNetAgriInc != null && ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls != null)
                {
                    foreach (ITR5Json.ScheduleEIJson.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson excNetAgriIncDtls in ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        if (this.j >= checked(this.sprEIagri_Sheet1.RowCount - 1))
                            checked { ++this.sprEIagri_Sheet1.RowCount; }
                        this.sprEIagri_Sheet1.Cells[(int)this.j, 0].Text = excNetAgriIncDtls.NameOfDistrict;
                        // PinCode and MeasurementOfLand go in as text through
                        // Conversions.ToString, while the two land flags below go in through
                        // Value.
                        this.sprEIagri_Sheet1.Cells[(int)this.j, 1].Text = Conversions.ToString(excNetAgriIncDtls.PinCode);
                        this.sprEIagri_Sheet1.Cells[(int)this.j, 2].Text = Conversions.ToString(excNetAgriIncDtls.MeasurementOfLand);
                        this.sprEIagri_Sheet1.Cells[(int)this.j, 3].Value = (object)excNetAgriIncDtls.AgriLandOwnedFlag;
                        this.sprEIagri_Sheet1.Cells[(int)this.j, 4].Value = (object)excNetAgriIncDtls.AgriLandIrrigatedFlag;
                        checked { ++this.j; }
                    }
                }
                // The dividend row and the other exempt-income rows share this counter and this
                // grid. When a dividend row is written it takes row 0, and the detail rows start
                // at row 1.
                this.j = (short)0;
                if (ITR5.ScheduleEI.OthersInc != null)
                {
                    // CompareString with false is a binary, case-sensitive match, and a null name
                    // compares as an empty string. Only the exact text Dividend writes the row;
                    // dividend in lower case, or a null name, does not.
                    if (Operators.CompareString(ITR5.ScheduleEI.OthersInc.NatureofDescDivName, "Dividend", false) == 0)
                    {
                        if (this.j >= checked(this.sprOtherExemptDetails_Sheet1.RowCount - 1))
                            checked { ++this.sprOtherExemptDetails_Sheet1.RowCount; }
                        this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 0].Value = (object)ITR5.ScheduleEI.OthersInc.NatureofDescDivName;
                        this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 1].Text = Conversions.ToString(ITR5.ScheduleEI.OthersInc.OthDividendAmt);
                        checked { ++this.j; }
                    }
                    // Detail rows follow any dividend row. With a dividend row and two details,
                    // rows 0, 1 and 2 are filled and j ends at 3.
                    if (ITR5.ScheduleEI.OthersInc.OthersIncDtls != null)
                    {
                        foreach (ITR5Json.ScheduleEIJson.OthersIncJson.OthersIncDtlsEIJson othersIncDtlsEiJson in ITR5.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            if (this.j >= checked(this.sprOtherExemptDetails_Sheet1.RowCount - 1))
                                checked { ++this.sprOtherExemptDetails_Sheet1.RowCount; }
                            this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 0].Value = (object)othersIncDtlsEiJson.NatureExempt;
                            this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 1].Text = othersIncDtlsEiJson.OthNatOfInc;
                            this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 2].Text = Conversions.ToString(othersIncDtlsEiJson.OthAmount);
                            this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 3].Text = Conversions.ToString(othersIncDtlsEiJson.AcknowledgementNum);
                            this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 4].Value = (object)othersIncDtlsEiJson.FormFiled;
                            // When DateofFormFiled cannot be read as a date, column 5 is left as
                            // it was rather than cleared. The slash in the dd/MM/yyyy format
                            // stands for the current culture's date separator, so the written text
                            // follows that culture.
                            if (Information.IsDate((object)othersIncDtlsEiJson.DateofFormFiled))
                                this.sprOtherExemptDetails_Sheet1.Cells[(int)this.j, 5].Text = Strings.Format((object)Conversions.ToDate(othersIncDtlsEiJson.DateofFormFiled), "dd/MM/yyyy");
                            checked { ++this.j; }
                        }
                    }
                }
                // This total is written whenever ScheduleEI exists, even when OthersInc is null
                // and no rows were written.
                this.txtOtherExemptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.Others);
                this.j = (short)0;
                // As with the agricultural list, a null container or a null detail list leaves
                // sprEmtDTAA_Sheet1 untouched.
                if (ITR5.ScheduleEI.IncNotChrgblAsPerDTAA != null && ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls != null)
                {
                    foreach (ITR5Json.ScheduleEIJson.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson chrgblAsPerDtaaDtls in ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (this.j >= checked(this.sprEmtDTAA_Sheet1.RowCount - 1))
                            checked { ++this.sprEmtDTAA_Sheet1.RowCount; }
                        // The DTAA grid puts the amount first, then nature of income, country
                        // name, country code and article. Head of income and the TRC flag go in
                        // through Value.
                        this.sprEmtDTAA_Sheet1.Cells[(int)this.j, 0].Text = Conversions.ToString(chrgblAsPerDtaaDtls.AmountOfIncome);
                        this.sprEmtDTAA_Sheet1.Cells[(int)this.j, 1].Text = chrgblAsPerDtaaDtls.NatureOfIncome;
                        this.sprEmtDTAA_Sheet1.Cells[(int)this.j, 2].Text = chrgblAsPerDtaaDtls.CountryName;
                        this.sprEmtDTAA_Sheet1.Cells[(int)this.j, 3].Text = chrgblAsPerDtaaDtls.CountryCodeExcludingIndia;
                        this.sprEmtDTAA_Sheet1.Cells[(int)this.j, 4].Text = chrgblAsPerDtaaDtls.ArticleOfDTAA;
                        this.sprEmtDTAA_Sheet1.Cells[(int)this.j, 5].Value = (object)chrgblAsPerDtaaDtls.HeadOfIncome;
                        this.sprEmtDTAA_Sheet1.Cells[(int)this.j, 6].Value = (object)chrgblAsPerDtaaDtls.TRCFlag;
                        checked { ++this.j; }
                    }
                }
                // The DTAA Change handler is run directly with null sender and arguments once the
                // rows are in, so any handler code that reads those arguments receives null. The
                // call sits inside the ScheduleEI block and does not run when that section is
                // missing.
                this.sprEmtDTAA_Change((object)null, (ChangeEventArgs)null);
                this.txtExemptPass.Text = Conversions.ToString(ITR5.ScheduleEI.PassThrIncNotChrgblTax);
                this.txtISchEITotal.Text = Conversions.ToString(ITR5.ScheduleEI.TotalExemptInc);
            }
            // The tax-payment list switches to the counter i, reset here to row 0.
            if (ITR5.ScheduleIT != null)
            {
                this.i = (short)0;
                if (ITR5.ScheduleIT.TaxPayment != null)
                {
                    foreach (ITR5Json.ScheduleITJson.TaxPaymentJson taxPayment in ITR5.ScheduleIT.TaxPayment)
                    {
                        if (this.i >= checked(this.sprAdvanceTax_Sheet1.RowCount - 1))
                            checked { ++this.sprAdvanceTax_Sheet1.RowCount; }
                        // A null PaymentType leaves column 0 holding whatever it had before.
                        if (taxPayment.PaymentType != null)
                            this.sprAdvanceTax_Sheet1.Cells[(int)this.i, 0].Text = taxPayment.PaymentType;
                        this.sprAdvanceTax_Sheet1.Cells[(int)this.i, 1].Text = taxPayment.BSRCode;
                        // Unlike the exempt-income date, an unreadable DateDep clears column 2 to
                        // an empty string, so a reused row loses its old date.
                        if (Information.IsDate((object)taxPayment.DateDep))
                            this.sprAdvanceTax_Sheet1.Cells[(int)this.i, 2].Text = Strings.Format((object)Conversions.ToDate(taxPayment.DateDep), "dd/MM/yyyy");
                        else
                            this.sprAdvanceTax_Sheet1.Cells[(int)this.i, 2].Text = "";
                        // The challan serial number is converted to text for column 3.
                        this.sprAdvanceTax_Sheet1.Cells[(int)this.i, 3].Text = Conversions.ToString(taxPayment.SrlNoOfChaln);
                        // The amount goes in through Value instead of being converted to text like
                        // most amounts in this method.
                        this.sprAdvanceTax_Sheet1.Cells[(int)this.i, 4].Value = (object)taxPayment.Amt;
                        this.i = checked(this.i + 1);
                    }
                }
                // The total comes from TotalTaxPayments in the JSON.
                this.txtTotalAdvanceTax.Text = Conversions.ToString(ITR5.ScheduleIT.TotalTaxPayments);
            }
            // This call sits outside the ScheduleIT block, so the advance-tax handler runs with
            // null arguments even when the section is absent.
            this.sprAdvanceTax_Change((object)null, (ChangeEventArgs)null);
            if (ITR5.ScheduleTDS2 != null)
            {
                // TDS other than salary starts again at row 0 of sprTDS16A_Sheet1 using i.
                this.i = (short)0;
                if (ITR5.ScheduleTDS2.TDSOthThanSalaryDtls != null)
                {
                    foreach (ITR5Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson othThanSalaryDtlsJson in ITR5.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (this.i >= checked(this.sprTDS16A_Sheet1.RowCount - 1))
                            checked { ++this.sprTDS16A_Sheet1.RowCount; }
                        // The one-letter credit code becomes display text: S gives S - Self and O
                        // gives O - Other PAN. Any other value, including null or lower case,
                        // clears column 0 to an empty string.
                        if (Operators.CompareString(othThanSalaryDtlsJson.TDSCreditName, "S", false) == 0)
                            this.sprTDS16A_Sheet1.Cells[(int)this.i, 0].Text = "S - Self";
                        else if (Operators.CompareString(othThanSalaryDtlsJson.TDSCreditName, "O", false) == 0)
                            this.sprTDS16A_Sheet1.Cells[(int)this.i, 0].Text = "O - Other PAN";
                        else
                            this.sprTDS16A_Sheet1.Cells[(int)this.i, 0].Text = "";
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 1].Text = othThanSalaryDtlsJson.PANofOtherPerson;
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 2].Text = othThanSalaryDtlsJson.AadhaarOfOtherPerson;
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 3].Text = othThanSalaryDtlsJson.TANOfDeductor;
                        // Conversion.Val reads the leading number, so a value such as abc or 0
                        // gives 0 and column 4 is left as it was. Only a positive number is
                        // written.
                        if (othThanSalaryDtlsJson.DeductedYr != null && Conversion.Val((object)othThanSalaryDtlsJson.DeductedYr) > 0.0)
                            this.sprTDS16A_Sheet1.Cells[(int)this.i, 4].Text = Conversions.ToString(othThanSalaryDtlsJson.DeductedYr);
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 5].Text = Conversions.ToString(othThanSalaryDtlsJson.BroughtFwdTDSAmt);
                        // Columns 6 to 12 come from TaxDeductCreditDtls: the three deducted
                        // amounts, then the three claimed amounts, then the PAN of the spouse or
                        // other person.
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 6].Text = Conversions.ToString(othThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 7].Text = Conversions.ToString(othThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome);
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 8].Text = Conversions.ToString(othThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedTDS);
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 9].Text = Conversions.ToString(othThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 10].Text = Conversions.ToString(othThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome);
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 11].Text = Conversions.ToString(othThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS);
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 12].Text = othThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 13].Text = Conversions.ToString(othThanSalaryDtlsJson.GrossAmount);
                        // HeadOfIncome goes in through Value, so the cell gets the object rather
                        // than a string.
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 14].Value = (object)othThanSalaryDtlsJson.HeadOfIncome;
                        this.sprTDS16A_Sheet1.Cells[(int)this.i, 15].Text = Conversions.ToString(othThanSalaryDtlsJson.AmtCarriedFwd);
                        checked { ++this.i; }
                    }
                }
                // The total comes from TotalTDSonOthThanSals in the JSON.
                this.txtTotalTDS2.Text = Conversions.ToString(ITR5.ScheduleTDS2.TotalTDSonOthThanSals);
            }
            if (ITR5.ScheduleTDS3 != null)
            {
                // The TDS3 list reuses i, starting from row 0 on its own grid.
                this.i = (short)0;
                if (ITR5.ScheduleTDS3.TDS3onOthThanSalDtls != null)
                {
                    foreach (ITR5Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson othThanSalDtlsJson in ITR5.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (this.i >= checked(this.sprTDS26QB_Sheet1.RowCount - 1))
                            checked { ++this.sprTDS26QB_Sheet1.RowCount; }
                        // The credit code is mapped the same way as on the TDS2 grid: S, O, or an
                        // empty cell for anything else.
                        if (Operators.CompareString(othThanSalDtlsJson.TDSCreditName, "S", false) == 0)
                            this.sprTDS26QB_Sheet1.Cells[(int)this.i, 0].Text = "S - Self";
                        else if (Operators.CompareString(othThanSalDtlsJson.TDSCreditName, "O", false) == 0)
                            this.sprTDS26QB_Sheet1.Cells[(int)this.i, 0].Text = "O - Other PAN";
                        else
                            this.sprTDS26QB_Sheet1.Cells[(int)this.i, 0].Text = "";
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 1].Text = othThanSalDtlsJson.PANofOtherPerson;
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 2].Text = othThanSalDtlsJson.AadhaarOfOtherPerson;
                        // This grid has the buyer or tenant's PAN and Aadhaar in columns 3 and 4,
                        // where the TDS2 grid has the deductor's TAN in column 3. As a result, the
                        // year and every later column sit one place further right.
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 3].Text = othThanSalDtlsJson.PANOfBuyerTenant;
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 4].Text = othThanSalDtlsJson.AadhaarOfBuyerTenant;
                        // Column 5 gets the year only when Val gives a positive number; otherwise
                        // the cell keeps its old content.
                        if (othThanSalDtlsJson.DeductedYr != null && Conversion.Val((object)othThanSalDtlsJson.DeductedYr) > 0.0)
                            this.sprTDS26QB_Sheet1.Cells[(int)this.i, 5].Text = Conversions.ToString(othThanSalDtlsJson.DeductedYr);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 6].Text = Conversions.ToString(othThanSalDtlsJson.BroughtFwdTDSAmt);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 7].Text = Conversions.ToString(othThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 8].Text = Conversions.ToString(othThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 9].Text = Conversions.ToString(othThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 10].Text = Conversions.ToString(othThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 11].Text = Conversions.ToString(othThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 12].Text = Conversions.ToString(othThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 13].Text = othThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 14].Text = Conversions.ToString(othThanSalDtlsJson.GrossAmount);
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 15].Value = (object)othThanSalDtlsJson.HeadOfIncome;
                        this.sprTDS26QB_Sheet1.Cells[(int)this.i, 16].Text = Conversions.ToString(othThanSalDtlsJson.AmtCarriedFwd);
                        checked { ++this.i; }
                    }
                }
                // The total comes from TotalTDS3OnOthThanSal.
                this.txtTotalTDS3.Text = Conversions.ToString(ITR5.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }
            // Unlike the other handler calls, this one passes a fresh object as sender and a
            // ChangeEventArgs built on a new SpreadView of sprTDS26QB at row 0, column 0. Handler
            // code that reads its arguments therefore gets non-null values. The call runs even
            // when ScheduleTDS3 is null.
            this.sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(this.sprTDS26QB), 0, 0));
            if (ITR5.ScheduleTCS != null)
            {
                // TCS rows start again at row 0 of sprTCS_Sheet1 using i.
                this.i = (short)0;
                if (ITR5.ScheduleTCS.TCSDetails != null)
                {
                    foreach (ITR5Json.ScheduleTCSJson.TCSDetailsJson tcsDetail in ITR5.ScheduleTCS.TCSDetails)
                    {
                        if (this.i >= checked(this.sprTCS_Sheet1.RowCount - 1))
                            checked { ++this.sprTCS_Sheet1.RowCount; }
                        // S becomes S - Self and O becomes O - Other Person. There is no else
                        // branch, so any other code leaves column 0 as it was instead of clearing
                        // it as the TDS grids do.
                        if (Operators.CompareString(tcsDetail.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
                            this.sprTCS_Sheet1.Cells[(int)this.i, 0].Text = "S - Self";
                        else if (Operators.CompareString(tcsDetail.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
                            this.sprTCS_Sheet1.Cells[(int)this.i, 0].Text = "O - Other Person";
                        // The TAN and the other person's PAN are read from the nested
                        // EmployerOrDeductorOrCollectDetl object.
                        this.sprTCS_Sheet1.Cells[(int)this.i, 1].Text = tcsDetail.EmployerOrDeductorOrCollectDetl.TAN;
                        this.sprTCS_Sheet1.Cells[(int)this.i, 2].Text = tcsDetail.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (tcsDetail.DeductedYr != null && Conversion.Val((object)tcsDetail.DeductedYr) > 0.0)
                            this.sprTCS_Sheet1.Cells[(int)this.i, 3].Text = Conversions.ToString(tcsDetail.DeductedYr);
                        this.sprTCS_Sheet1.Cells[(int)this.i, 3].Text = Conversions.ToString(tcsDetail.DeductedYr);
                        this.sprTCS_Sheet1.Cells[(int)this.i, 4].Text = Conversions.ToString(tcsDetail.BroughtFwdTCSAmt);
                        // Columns 5 to 8 and column 10 take their amounts through Value. Columns 5
                        // and 6 come from the current-year collection details, and columns 7 and 8
                        // from the claimed-this-year details.
                        this.sprTCS_Sheet1.Cells[(int)this.i, 5].Value = (object)tcsDetail.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        this.sprTCS_Sheet1.Cells[(int)this.i, 6].Value = (object)tcsDetail.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        this.sprTCS_Sheet1.Cells[(int)this.i, 7].Value = (object)tcsDetail.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        this.sprTCS_Sheet1.Cells[(int)this.i, 8].Value = (object)tcsDetail.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        // Column 9 holds the other person's PAN from the claimed-this-year
                        // details.
                        this.sprTCS_Sheet1.Cells[(int)this.i, 9].Text = tcsDetail.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        this.sprTCS_Sheet1.Cells[(int)this.i, 10].Value = (object)tcsDetail.AmtCarriedFwd;
                        checked { ++this.i; }
                    }
                }
                // The total comes from TotalSchTCS.
                this.txtTotalTCS.Text = Conversions.ToString(ITR5.ScheduleTCS.TotalSchTCS);
            }
            // Runs the TCS handler with null arguments whether or not ScheduleTCS was present.
            this.sprTCS_Change((object)null, (ChangeEventArgs)null);
            // The PTI grid uses this local short counter. Each increment below widens it to int,
            // adds one and narrows back in a checked context, so going past 32767 throws an
            // OverflowException.
            short ptiRow = 0;
            if (ITR5.SchedulePTI != null)
            {
                // Each PTI entry can spread over several rows, one per category with a nonzero
                // amount, up to ten in all. The categories are house property, two short-term and
                // two long-term gain kinds, section 23FBB, the B and C exemption details, dividend
                // and other sources. Every such row repeats the investment flag, business name and
                // PAN.
                foreach (ITR5Json.SchedulePTIJson.SchedulePTIDtlsJson schedulePtiDtlsJson in ITR5.SchedulePTI.SchedulePTIDtls)
                {
                    // Two growth checks run for each entry, the first against RowCount and the
                    // second against RowCount - 1. With 4 rows and ptiRow = 3, the first is false
                    // and the second raises RowCount to 5, leaving a blank row below the next
                    // write.
                    if (ptiRow >= this.sprPTI_Sheet1.RowCount)
                        checked { ++this.sprPTI_Sheet1.RowCount; }
                    // Name and PAN are read once per entry and copied into every row that entry
                    // produces.
                    string businessName = schedulePtiDtlsJson.BusinessName;
                    string businessPan = schedulePtiDtlsJson.BusinessPAN;
                    if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                        checked { ++this.sprPTI_Sheet1.RowCount; }
                    // The house-property row has no growth check of its own and relies on the two
                    // above. The test is nonzero, not positive, so a loss such as -5000 still gets
                    // a row, while a zero amount skips it.
                    if (schedulePtiDtlsJson.IncFromHP != null && Conversion.Val((object)schedulePtiDtlsJson.IncFromHP.AmountOfInc) != 0.0)
                    {
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        // Column 3 holds the category label. Column 4 is filled only for the
                        // section B and C exemption rows.
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "House Property";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.IncFromHP.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 6].Text = Conversions.ToString(schedulePtiDtlsJson.IncFromHP.CurrYrLossShareByInvstFund);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.IncFromHP.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.IncFromHP.TDSAmount);
                        // ptiRow advances only when a row was actually written, so skipped
                        // categories leave no gap.
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                    if (schedulePtiDtlsJson.CapitalGainsPTI.STCG_Sec111A != null && Conversion.Val((object)schedulePtiDtlsJson.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0.0)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        // From here on, each category block repeats the RowCount - 1 growth check
                        // before writing, because one entry can use several rows.
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "STCG_Sec111A";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 6].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                    // Other short-term gains are written only when the object exists and its
                    // amount is nonzero.
                    if (schedulePtiDtlsJson.CapitalGainsPTI.STCG_Others != null && Conversion.Val((object)schedulePtiDtlsJson.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "STCG_Others";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Others.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 6].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.STCG_Others.TDSAmount);
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                    // Here the grid is grown before the amount is tested. A long-term entry with a
                    // zero amount can therefore raise RowCount without writing into the row or
                    // advancing ptiRow.
                    if (schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Sec112A != null)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        if (Conversion.Val((object)schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)
                        {
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "LTCG_Sec112A";
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 6].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                            ptiRow = checked((short)unchecked((int)ptiRow + 1));
                        }
                    }
                    // Same order as the section 112A block: grow first, then write only for a
                    // nonzero amount.
                    if (schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Others != null)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        if (Conversion.Val((object)schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)
                        {
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "LTCG_Others";
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 6].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            ptiRow = checked((short)unchecked((int)ptiRow + 1));
                        }
                    }
                    // Section 23FBB rows leave column 6 unwritten, so it keeps whatever that row
                    // held before.
                    if (schedulePtiDtlsJson.IncClmdPTI.Sec23FBB != null && Conversion.Val((object)schedulePtiDtlsJson.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "Sec23FBB";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.Sec23FBB.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.Sec23FBB.TDSAmount);
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                    // The section B row adds its section code in column 4 and writes AmountOfInc
                    // into both column 5 and column 6.
                    if (schedulePtiDtlsJson.IncClmdPTI.SecBIncExmptDtl != null && Conversion.Val((object)schedulePtiDtlsJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "SectionBIncomeExmptDetails";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 4].Text = schedulePtiDtlsJson.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 6].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                    // Same layout as the section B row, read from SecCIncExmptDtl and labelled for
                    // section C.
                    if (schedulePtiDtlsJson.IncClmdPTI.SecCIncExmptDtl != null && Conversion.Val((object)schedulePtiDtlsJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "SectionCIncomeExmptDetails";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 4].Text = schedulePtiDtlsJson.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 6].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                    // Dividend rows, like section 23FBB rows, write columns 5, 7 and 8 and leave
                    // column 6 alone.
                    if (schedulePtiDtlsJson.OS_Dividend != null && Conversion.Val((object)schedulePtiDtlsJson.OS_Dividend.AmountOfInc) != 0.0)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "Dividend";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.OS_Dividend.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.OS_Dividend.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.OS_Dividend.TDSAmount);
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                    // This is the last category for an entry. After it the loop moves to the next
                    // PTI entry, with ptiRow pointing at the next free row.
                    if (schedulePtiDtlsJson.OS_Others != null && Conversion.Val((object)schedulePtiDtlsJson.OS_Others.AmountOfInc) != 0.0)
                    {
                        if (ptiRow >= checked(this.sprPTI_Sheet1.RowCount - 1))
                            checked { ++this.sprPTI_Sheet1.RowCount; }
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 0].Value = (object)schedulePtiDtlsJson.InvstmntCvrdUs115UA115UB;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 1].Text = businessName;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 2].Text = businessPan;
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 3].Text = "Others";
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 5].Text = Conversions.ToString(schedulePtiDtlsJson.OS_Others.AmountOfInc);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 7].Text = Conversions.ToString(schedulePtiDtlsJson.OS_Others.NetIncomeLoss);
                        this.sprPTI_Sheet1.Cells[(int)ptiRow, 8].Text = Conversions.ToString(schedulePtiDtlsJson.OS_Others.TDSAmount);
                        ptiRow = checked((short)unchecked((int)ptiRow + 1));
                    }
                }
            }
            // The PTI handler is then run directly with null arguments, whether or not SchedulePTI
            // was present.
            this.sprPTI_Change((object)null, (ChangeEventArgs)null);
        }
    }
}
