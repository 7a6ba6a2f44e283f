/*
 * Loads a parsed ITR2 return object into the form's controls: Part B total-income and
 * tax-computation figures go into text boxes, refund bank accounts and company-director details go
 * into spreadsheet grids, and the ESOP schedule goes into both a grid and the dtESOP table. Data
 * moves one way, from objJSon to the UI, and nothing is computed apart from numeric parsing with
 * Val, date reformatting and mapping flags to Yes or No. One rIndex counter is reset before each
 * grid, so every grid is written from its top row, and a grid grows one row at a time as entries
 * arrive. Optional sections are skipped when IsNothing reports them absent, and their controls
 * keep what they held. The ESOP part ends by invoking sprESOP_Change so the grid's change handling
 * runs over the imported values.
 */
using System;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads objJSon through the ref parameter and never reassigns it. PartB_TI, PartB_TTI with
        /// its ComputationOfTaxLiability, TaxRelief, IntrstPay, TaxPaid and Refund groups, and
        /// PartA_GEN1.FilingStatus are dereferenced directly, unlike the sections guarded by
        /// IsNothing further down, so the method expects them to be populated. Controls and grid
        /// rows this method does not write keep their earlier contents.
        /// </summary>
        private void ImportPartB_TI_TTI_ESOP(ref ITR2_24MainJson objJSon)
        {
            // Populate Part B TI
            txtSalIncome.Text = objJSon.ITR.ITR2.PartB_TI.Salaries.ToString();
            txtHPIncome.Text = objJSon.ITR.ITR2.PartB_TI.IncomeFromHP.ToString();
            // The short-term capital-gain boxes mirror the CapGain.ShortTerm group field by field.
            txtSTCG15Per.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm15Per.ToString();
            txtSTCG30Per.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm30Per.ToString();
            txtSTCGAppRate.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermAppRate.ToString();
            txtSTCGSpecialRateDTAA.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA.ToString();
            // TotalShortTerm is copied rather than summed from the rate-wise boxes above, so the
            // form shows the file's total even if it differs from the sum of those parts.
            txtTotalSTCG.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.TotalShortTerm.ToString();
            txtLTCG10Per.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm10Per.ToString();
            txtLTCG20Per.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm20Per.ToString();
            txtLTCGSpecialRateDTAA.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA.ToString();
            // TotalLongTerm is likewise taken from the file and not recomputed from the 10%, 20%
            // and DTAA figures.
            txtLTCG.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.TotalLongTerm.ToString();
            // The combined short- and long-term total and the overall capital-gains total are two
            // separate fields, each copied as it stands.
            txtCGIncome.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTermLongTermTotal.ToString();
            txtBTI3d.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.CapGains30Per115BBH.ToString();
            txtBTI3e.Text = objJSon.ITR.ITR2.PartB_TI.CapGain.TotalCapGains.ToString();
            txtOtherIncome.Text = objJSon.ITR.ITR2.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse.ToString();
            txtIncSplRate.Text = objJSon.ITR.ITR2.PartB_TI.IncFromOS.IncChargblSplRate.ToString();
            txtRaceHorseIncome.Text = objJSon.ITR.ITR2.PartB_TI.IncFromOS.FromOwnRaceHorse.ToString();
            txtTotalOtherSourceIncome.Text = objJSon.ITR.ITR2.PartB_TI.IncFromOS.TotIncFromOS.ToString();
            // TotalTI is copied straight from the file and is not the sum of the income boxes
            // filled above.
            txtTotal.Text = objJSon.ITR.ITR2.PartB_TI.TotalTI.ToString();
            //Aggregation of Income
            txtLossesOfCurrentYear.Text = objJSon.ITR.ITR2.PartB_TI.CurrentYearLoss.ToString();
            // Balance after set-off, brought-forward set-off and gross total income are each read
            // from their own field, so no arithmetic links these boxes during import.
            txtBalanceAftSetOff.Text = objJSon.ITR.ITR2.PartB_TI.BalanceAfterSetoffLosses.ToString();
            txtBfLossesSetOff.Text = objJSon.ITR.ITR2.PartB_TI.BroughtFwdLossesSetoff.ToString();
            txtGrossTotalIncome.Text = objJSon.ITR.ITR2.PartB_TI.GrossTotalIncome.ToString();
            txtSplIncome.Text = objJSon.ITR.ITR2.PartB_TI.IncChargeTaxSplRate111A112.ToString();
            txtDeductionChapVIA.Text = objJSon.ITR.ITR2.PartB_TI.DeductionsUnderScheduleVIA.ToString();
            txtBalanceTotalIncome.Text = objJSon.ITR.ITR2.PartB_TI.TotalIncome.ToString();
            txtSchSITotalIncome.Text = objJSon.ITR.ITR2.PartB_TI.IncChargeableTaxSplRates.ToString();
            txtAgriIncome.Text = objJSon.ITR.ITR2.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate.ToString();
            txtAggregateIncome.Text = objJSon.ITR.ITR2.PartB_TI.AggregateIncome.ToString();
            // Unlike its neighbours, this value is turned into text by the Visual Basic runtime's
            // Conversions.ToString, which applies that runtime's conversion rules for the field's
            // type.
            txtLossesOfCrYear.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.LossesOfCurrentYearCarriedFwd);
            txtTI115JC.Text = objJSon.ITR.ITR2.PartB_TI.DeemedIncomeUs115JC.ToString();

            // Populate Part B TTI
            txtdeemedIncome.Text = objJSon.ITR.ITR2.PartB_TTI.TaxPayDeemedTotIncUs115JC.ToString();
            txtDeemedSurcharge.Text = objJSon.ITR.ITR2.PartB_TTI.Surcharge.ToString();
            txtdeemedEducation.Text = objJSon.ITR.ITR2.PartB_TTI.HealthEduCess.ToString();
            txtdeemedTax.Text = objJSon.ITR.ITR2.PartB_TTI.TotalTaxPayablDeemedTotInc.ToString();
            //Tax Payable On Total Income

            txtNormalRateTax.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRatesOnAggrInc.ToString();
            txtSplRateTax.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates.ToString();
            txtRebate.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc.ToString();
            txtTaxPayableOnTotalIncome.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc.ToString();
            txtRebate87A.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Rebate87A.ToString();
            txtTaxPybleOnRebate.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnRebate.ToString();
            // Surcharge before marginal relief and surcharge after it are kept in separate boxes,
            // and the total surcharge is read from its own field.
            txtSurcharge25ofSIBeforeMarginal.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSIBeforeMarginal.ToString();
            txtSurchargeOnAboveCroreBeforeMarginal.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCroreBeforeMarginal.ToString();
            txtSurcharge25per.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI.ToString();
            txtSurcharge.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCrore.ToString();
            txtTotSurcharge.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge.ToString();
            txtEduCess.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.EducationCess.ToString();
            txtGrossTaxLiability.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability.ToString();
            txtGrossTaxPayable.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable.ToString();
            // GrossTaxPay is optional; when it is absent, the two boxes below keep whatever text
            // they held before the import.
            if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
            {
                // Val returns a Double built from the leading numeric part of its input, so "2500"
                // shows as "2500", and text with no leading number shows as "0".
                txtTaxInc17.Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17).ToString();
                txtTaxDeferred17.Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17).ToString();
            }
            // The 115JD credit and the tax payable after that credit are shown as given and are
            // not cross-checked against the gross figures.
            txtTaxPaid115JD.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD.ToString();
            txtTaxPayable115JD.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD.ToString();
            //Tax Relief
            txtRelief89.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89.ToString();
            txtRelief90.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90.ToString();
            txtRelief91.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91.ToString();
            txtTotalRelief.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief.ToString();
            txtNetTaxLiability.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability.ToString();
            //Interest
            txtInt234A.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A.ToString();
            txtInt234B.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B.ToString();
            txtInt234C.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C.ToString();
            txtInt234F.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F.ToString();
            txtTotalInterest.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay.ToString();
            txtAggregateLiability.Text = objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability.ToString();
            //Taxes Paid
            txtAdvTaxPaid.Text = objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax.ToString();
            txtTDSPaid.Text = objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TDS.ToString();
            txtTCSPaid.Text = objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TCS.ToString();
            txtSATaxPaid.Text = objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax.ToString();
            txtTotalTaxesPaid.Text = objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid.ToString();
            txtTaxPayable.Text = objJSon.ITR.ITR2.PartB_TTI.TaxPaid.BalTaxPayable.ToString();

            // The refund amount is written even when BankAccountDtls is absent, because it lies
            // outside the bank-details check.
            txtRefund.Text = objJSon.ITR.ITR2.PartB_TTI.Refund.RefundDue.ToString();
            // This counter is shared by three grids in turn and is reset to 0 before each one, so
            // every grid is filled from row 0 downward.
            int rIndex = 0;
            if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls))
            {
                // String == compares exactly, so only "Y" becomes "Yes"; "y", "N", an empty string
                // or null all become "No".
                cboBankFlag.Text = (Microsoft.VisualBasic.Interaction.IIf(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "Y", "Yes", "No")).ToString();
                // AddtnlBankDetails can be absent even when BankAccountDtls exists, and in that
                // case the account grid is left untouched.
                if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {

                    foreach (var itr_Itr2_PartBtti_Refund_BankAccountDtls_AddtnlBankDetails in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        // The grid grows by one row whenever the next index reaches its last row.
                        // For example, with RowCount 3, rows 0 and 1 are written without growth;
                        // at rIndex 2 the test 2 >= 2 holds, RowCount becomes 4, row 2 is written
                        // and row 3 stays blank.
                        if (rIndex >= (sprSchBA_Sheet1.RowCount - 1))
                        {
                            sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
                        }

                        // Columns 0, 1, 2 and 4 are written, and column 3 is left as it was. Rows
                        // below the imported entries are not cleared, so an earlier load's rows
                        // remain past the new data.
                        sprSchBA_Sheet1.Cells[(int)rIndex, 0].Text = itr_Itr2_PartBtti_Refund_BankAccountDtls_AddtnlBankDetails.IFSCCode;
                        sprSchBA_Sheet1.Cells[(int)rIndex, 1].Text = itr_Itr2_PartBtti_Refund_BankAccountDtls_AddtnlBankDetails.BankName;
                        sprSchBA_Sheet1.Cells[(int)rIndex, 2].Text = itr_Itr2_PartBtti_Refund_BankAccountDtls_AddtnlBankDetails.BankAccountNo;
                        // AccountType goes in through Value rather than Text, so the cell receives
                        // the model's value itself instead of display text.
                        sprSchBA_Sheet1.Cells[(int)rIndex, 4].Value = itr_Itr2_PartBtti_Refund_BankAccountDtls_AddtnlBankDetails.AccountType;
                        rIndex = (short)(rIndex + 1);
                    }
                }
                // The counter is reset here so foreign accounts start at row 0 of their own grid,
                // whatever count the domestic loop reached.
                rIndex = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {

                    foreach (var itr_Itr2_PartBtti_Refund_BankAccountDtls_ForeignBankDetails in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        // This grid grows by the same rule, one row each time the index reaches
                        // its current last row.
                        if (rIndex >= (sprBankForeign_Sheet1.RowCount - 1))
                        {
                            sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1;
                        }

                        sprBankForeign_Sheet1.Cells[(int)rIndex, 0].Text = itr_Itr2_PartBtti_Refund_BankAccountDtls_ForeignBankDetails.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[(int)rIndex, 1].Text = itr_Itr2_PartBtti_Refund_BankAccountDtls_ForeignBankDetails.BankName;
                        sprBankForeign_Sheet1.Cells[(int)rIndex, 2].Text = itr_Itr2_PartBtti_Refund_BankAccountDtls_ForeignBankDetails.IBAN;
                        // The country cell joins the looked-up name and the trimmed code with a
                        // hyphen. For example, a code of "XY " gives GetCountryName("XY ")
                        // followed by "-XY". Only the appended copy is trimmed; the lookup
                        // receives the raw code.
                        sprBankForeign_Sheet1.Cells[(int)rIndex, 3].Text = TPITRMod1.GetCountryName(itr_Itr2_PartBtti_Refund_BankAccountDtls_ForeignBankDetails.CountryCode) + "-" + Microsoft.VisualBasic.Strings.Trim(itr_Itr2_PartBtti_Refund_BankAccountDtls_ForeignBankDetails.CountryCode);
                        rIndex = (short)(rIndex + 1);
                    }
                }
            }

            // CompareString with TextCompare false makes a binary, case-sensitive comparison that
            // treats null as an empty string. So only "YES" selects "Yes", and "Yes", "Y" or null
            // select "No".
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(objJSon.ITR.ITR2.PartB_TTI.AssetOutIndiaFlag, "YES", false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                cboYNOutsideIndia.Text = "No";
            }

            //'Part A GEN 1 Information
            rIndex = 0;
            // Only CompDirectorPrvYr is tested here; the loop then reads its CompDirectorPrvYrDtls
            // collection directly, so that collection must be present whenever its parent is.
            if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {

                foreach (var itr_Itr2_PartAgen_FilingStatus_CompDirectorPrvYr_CompDirectorPrvYrDtls in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    if (rIndex >= (sprDirector_Sheet1.RowCount - 1))
                    {
                        sprDirector_Sheet1.RowCount = sprDirector_Sheet1.RowCount + 1;
                    }

                    // Company name, company type and share type are set through Value, while PAN
                    // and DIN are set through Text, matching how each column's cells take their
                    // content.
                    sprDirector_Sheet1.Cells[(int)rIndex, 0].Value = itr_Itr2_PartAgen_FilingStatus_CompDirectorPrvYr_CompDirectorPrvYrDtls.NameOfCompany;
                    sprDirector_Sheet1.Cells[(int)rIndex, 1].Value = itr_Itr2_PartAgen_FilingStatus_CompDirectorPrvYr_CompDirectorPrvYrDtls.CompanyType;
                    sprDirector_Sheet1.Cells[(int)rIndex, 2].Text = itr_Itr2_PartAgen_FilingStatus_CompDirectorPrvYr_CompDirectorPrvYrDtls.PAN;
                    sprDirector_Sheet1.Cells[(int)rIndex, 3].Value = itr_Itr2_PartAgen_FilingStatus_CompDirectorPrvYr_CompDirectorPrvYrDtls.SharesTypes;
                    sprDirector_Sheet1.Cells[(int)rIndex, 4].Text = itr_Itr2_PartAgen_FilingStatus_CompDirectorPrvYr_CompDirectorPrvYrDtls.DIN;

                    rIndex = (short)(rIndex + 1);
                }
            }

            //AY 2021-2022
            System.Data.DataRow dtRow;
            // The three earlier-year ESOP blocks below (2122, 2223 and 2324) all write to row 0 of
            // the grid, in that order. When more than one is present, the later block replaces the
            // earlier one's cells, while their event rows all accumulate in dtESOP.
            if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP))
            {
                // The start-up PAN and the DPIIT registration number are assigned as plain
                // strings, with no format check.
                txtPanofStartUp.Text = objJSon.ITR.ITR2.ScheduleESOP.PanofStartUp;
                txtDPIITRegNo.Text = objJSon.ITR.ITR2.ScheduleESOP.DPIITRegNo;

                if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type))
                {
                    // Assessment year and deferred tax brought forward are written as soon as this
                    // year's block exists, even if it has no event details.
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
                    if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;

                        // A ceasing date must be present and accepted by IsDate before it is
                        // shown. Otherwise the cell keeps its previous text, which may come from
                        // an earlier year block.
                        if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            if (Microsoft.VisualBasic.Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                // IsDate and ToDate parse using the current culture. The output is
                                // day, month and four-digit year, for example 05/03/2024 for 5
                                // March 2024 when the culture's date separator is a slash.
                                sprESOP_Sheet1.Cells[0, 4].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2122_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson scheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {

                                // Each event becomes a new row in dtESOP rather than a grid cell.
                                // The table is not cleared here, so a second import adds its rows
                                // after those already held.
                                dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                // Every event row copies the Tag of grid column 5 into Description
                                // and sets Col1 to 1, whatever the event.
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                // When the event date is absent or not parseable, Col2 is simply
                                // not assigned.
                                if (!Microsoft.VisualBasic.Information.IsNothing(scheduleESOPEventDtlsType.Date))
                                {
                                    if (Microsoft.VisualBasic.Information.IsDate(scheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(scheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }
                                }
                                // The attributed tax amount is stored as the Double returned by
                                // Val, so "12000" becomes 12000 and text without a leading number
                                // becomes 0.
                                dtRow["Col3"] = Microsoft.VisualBasic.Conversion.Val(scheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }
                        }

                        // Tax payable this year and the balance carried forward are set only
                        // inside the event-details branch, so they stay unwritten for a year block
                        // that has no ScheduleESOPEventDtls.
                        sprESOP_Sheet1.Cells[0, 6].Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY).ToString();
                        sprESOP_Sheet1.Cells[0, 7].Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF).ToString();
                    }
                }

                //AY 2022-2023
                if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type))
                {
                    // This block uses the same cells as the 2122 block, so when both are present
                    // its values replace the earlier ones in row 0.
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
                    if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;

                        if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            if (Microsoft.VisualBasic.Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[0, 4].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }
                        }

                        // This block adds one dtESOP row per event, built the same way as in the
                        // 2122 block.
                        if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2223_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson scheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                if (!Microsoft.VisualBasic.Information.IsNothing(scheduleESOPEventDtlsType.Date))
                                {
                                    if (Microsoft.VisualBasic.Information.IsDate(scheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(scheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }
                                }
                                dtRow["Col3"] = Microsoft.VisualBasic.Conversion.Val(scheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }
                        }

                        // These two cells come from the 2223 figures when this block runs after
                        // the 2122 block.
                        sprESOP_Sheet1.Cells[0, 6].Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY).ToString();
                        sprESOP_Sheet1.Cells[0, 7].Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF).ToString();
                    }
                }

                //AY 2023-2024
                if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type))
                {
                    // The 2324 block runs last of the three, so whenever it is present its values
                    // are what row 0 finally shows.
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
                    if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;

                        if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            if (Microsoft.VisualBasic.Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[0, 4].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }
                        }

                        // Its events are appended to dtESOP after any rows added by the earlier
                        // year blocks.
                        if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2324_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson scheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                if (!Microsoft.VisualBasic.Information.IsNothing(scheduleESOPEventDtlsType.Date))
                                {
                                    if (Microsoft.VisualBasic.Information.IsDate(scheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(scheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }
                                }
                                dtRow["Col3"] = Microsoft.VisualBasic.Conversion.Val(scheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }
                        }

                        sprESOP_Sheet1.Cells[0, 6].Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY).ToString();
                        sprESOP_Sheet1.Cells[0, 7].Text = Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF).ToString();
                    }
                }

                //AY 2024-2025
                if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type))
                {
                    // The 2425 block writes to row 1, filling only column 0 with the assessment
                    // year and column 6 with BalanceTaxCF through Value. No row is added first, so
                    // the grid must already have a second row.
                    sprESOP_Sheet1.Cells[1, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[1, 6].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF;
                }
                // The change handler is invoked directly, with null sender and arguments, once all
                // ESOP cells are loaded. It runs only when ScheduleESOP exists, and it must accept
                // those null arguments.
                sprESOP_Change(null, null);
            }
        }
    }
}
