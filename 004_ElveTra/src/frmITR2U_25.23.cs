/*
 * Copies the income, tax-computation, bank, director and ESOP parts of a parsed ITR-2 return
 * object into this form's controls. Plain figures go straight into text boxes, and repeating lists
 * fill spreadsheet-style grids row by row. One short counter is reused as the row index for the
 * Indian bank, foreign bank and director grids, and it is reset to zero before each of them. ESOP
 * data lands in two places: a fixed grid with one row per assessment-year section, and the shared
 * dtESOP table, which gets one new row per event. The ESOP grid's change handler is called only
 * after all ESOP data has been written.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the Part B-TI, Part B-TTI, bank, director and ESOP controls from objJSon. Nothing
        /// is returned, and nothing is computed beyond text and number conversion. Whatever a
        /// control held before is overwritten only when its source value is reached, so a control
        /// skipped by a null check keeps its previous content.
        /// </summary>
        private void ImportPartB_TI_TTI_ESOP(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            // Each figure is copied as the return states it and no arithmetic is redone. Totals
            // such as TotalShortTerm or TotalTI therefore show the file's own value, even if it
            // differs from the sum of the parts shown beside it.
            txtSalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncomeFromHP);

            // Short-term capital gains are split by rate bucket, with TotalShortTerm as the file's
            // own total of those buckets.
            txtSTCG15Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
            txtSTCG20Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm20Per);
            txtSTCG30Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
            txtSTCGAppRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
            txtSTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
            txtTotalSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.TotalShortTerm);

            // Long-term capital gains follow the same layout, with one box per rate bucket and the
            // file's total last.
            txtLTCG10Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm10Per);
            txtLTCG125Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm12_5Per);
            txtLTCG20Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm20Per);
            txtLTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
            txtLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.TotalLongTerm);

            // These are the combined capital gain figures: the short plus long total, the
            // separately reported 115BBH amount, and the overall capital gains total.
            txtCGIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTermLongTermTotal);
            txtBTI3d.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.CapGains30Per115BBH);
            txtBTI3e.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.TotalCapGains);

            // Income from other sources is split into the race horse part and the rest, plus the
            // special-rate portion and the file's total.
            txtOtherIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse);
            txtIncSplRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.IncChargblSplRate);
            txtRaceHorseIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.FromOwnRaceHorse);
            txtTotalOtherSourceIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.TotIncFromOS);

            txtTotal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.TotalTI);
            txtLossesOfCurrentYear.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CurrentYearLoss);

            // These boxes show the set-off chain in the order the return lists it: balance after
            // current-year set-off, brought-forward set-off, gross total income, deductions, then
            // total and aggregate income.
            txtBalanceAftSetOff.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.BalanceAfterSetoffLosses);
            txtBfLossesSetOff.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.BroughtFwdLossesSetoff);
            txtGrossTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.GrossTotalIncome);
            txtSplIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncChargeTaxSplRate111A112);
            txtDeductionChapVIA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.DeductionsUnderScheduleVIA);
            txtBalanceTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.TotalIncome);
            txtSchSITotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncChargeableTaxSplRates);
            txtAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate);
            txtAggregateIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.AggregateIncome);
            txtLossesOfCrYear.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.LossesOfCurrentYearCarriedFwd);
            txtTI115JC.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.DeemedIncomeUs115JC);

            // The deemed total income tax under 115JC has its own surcharge, cess and total. They
            // are read from PartB_TTI directly, not from ComputationOfTaxLiability.
            txtdeemedIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPayDeemedTotIncUs115JC);
            txtDeemedSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Surcharge);
            txtdeemedEducation.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.HealthEduCess);
            txtdeemedTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TotalTaxPayablDeemedTotInc);
            // These nested objects are read without a null check, unlike GrossTaxPay further down.
            // The parsed return must contain them when this method runs.
            txtNormalRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRatesOnAggrInc);
            txtSplRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
            txtRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc);
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
            txtRebate87A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Rebate87A);
            txtTaxPybleOnRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnRebate);
            // Each surcharge appears twice: once before marginal relief and once after. The file's
            // total surcharge is shown separately.
            txtSurcharge25ofSIBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSIBeforeMarginal);
            txtSurchargeOnAboveCroreBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCroreBeforeMarginal);
            txtSurcharge25per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
            txtSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCrore);
            txtTotSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
            txtEduCess.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.EducationCess);
            txtGrossTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);
            txtGrossTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable);

            // GrossTaxPay may be absent from the return. When it is, the two section 17 boxes are
            // left as they were.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
            {
                // Conversion.Val reads the leading numeric part of the value, so "2500.75" shows
                // as 2500.75. Text that does not start with a number shows as 0.
                txtTaxInc17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17));
                txtTaxDeferred17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17));
            }

            txtTaxPaid115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD);
            txtTaxPayable115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            // Relief under sections 89, 90 and 91 is copied alongside the file's own total relief,
            // which is not recomputed here.
            txtRelief89.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
            txtRelief90.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
            txtRelief91.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
            txtTotalRelief.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);

            txtNetTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            // Interest under 234A, 234B and 234C and the 234F late fee are each shown with the
            // file's total interest figure.
            txtInt234A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
            txtInt234B.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
            txtInt234C.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
            txtInt234F.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
            txtTotalInterest.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            txtAggregateLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);

            // The taxes-paid breakdown and its total come from PartB_TTI.TaxPaid.TaxesPaid.
            txtAdvTaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            // This flag is raised just before the balance-payable box is filled and is not reset
            // anywhere in this method. Any code that reads it during or after that assignment sees
            // true.
            blnDoNotRoundChallan = true;
            txtTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.BalTaxPayable);

            txtRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Refund.RefundDue);

            // This is the row index shared by the Indian bank, foreign bank and director grids. It
            // is reset to 0 before each grid so every list starts writing at the top row.
            short short_Renamed = 0;

            // The bank flag and both bank lists are read only when BankAccountDtls is present.
            // Otherwise the flag box and both bank grids are left untouched.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls))
            {
                // CompareString with false does a case-sensitive comparison and treats a null
                // string as empty. Only an exact "Y" gives "Yes"; "y", null or anything else gives
                // "No".
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", false) == 0, "Yes", "No"));

                if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {
                    // Writing starts at row 0 and overwrites cells in place. Rows below the last
                    // imported account keep whatever they held before.
                    foreach (var Schedule15 in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        // The grid grows one row whenever the index reaches its last row, which
                        // keeps one empty row below the data. For example, with RowCount 3,
                        // indexes 0 and 1 fit. At index 2 (2 >= 2) RowCount becomes 4, and after
                        // three accounts row 3 is still blank.
                        if (short_Renamed >= (sprSchBA_Sheet1.RowCount - 1))
                        {
                            var me = sprSchBA_Sheet1;
                            me.RowCount += 1;
                        }
                        sprSchBA_Sheet1.Cells[short_Renamed, 0].Text = Schedule15.IFSCCode;
                        sprSchBA_Sheet1.Cells[short_Renamed, 1].Text = Schedule15.BankName;
                        sprSchBA_Sheet1.Cells[short_Renamed, 2].Text = Schedule15.BankAccountNo;
                        // Only the exact lowercase string "true" marks the account for refund.
                        // "True" or any other value is shown as "No".
                        sprSchBA_Sheet1.Cells[short_Renamed, 3].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(Schedule15.UseForRefund, "true", false) == 0, "Yes", "No"));
                        // Account type is set through Value rather than Text, unlike the other
                        // columns in this row.
                        sprSchBA_Sheet1.Cells[short_Renamed, 4].Value = Schedule15.AccountType;
                        short_Renamed = (short)(short_Renamed + 1);
                    }
                }

                // The counter is reset so the foreign bank list also starts at row 0.
                short_Renamed = 0;

                if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {
                    foreach (var foreignbnkdtls in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        // Same growth rule as the Indian bank grid: a spare empty row is kept
                        // after the last foreign account.
                        if (short_Renamed >= (sprBankForeign_Sheet1.RowCount - 1))
                        {
                            var me = sprBankForeign_Sheet1;
                            me.RowCount += 1;
                        }
                        sprBankForeign_Sheet1.Cells[short_Renamed, 0].Text = foreignbnkdtls.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[short_Renamed, 1].Text = foreignbnkdtls.BankName;
                        sprBankForeign_Sheet1.Cells[short_Renamed, 2].Text = foreignbnkdtls.IBAN;
                        // Column 3 is built from the name returned by GetCountryName, a hyphen,
                        // then the country code with surrounding spaces trimmed. The lookup itself
                        // receives the untrimmed code.
                        sprBankForeign_Sheet1.Cells[short_Renamed, 3].Text = TPITRMod1.GetCountryName(foreignbnkdtls.CountryCode) + "-" + Strings.Trim(foreignbnkdtls.CountryCode);
                        short_Renamed = (short)(short_Renamed + 1);
                    }
                }
            }

            // The comparison is case-sensitive, so only "YES" selects "Yes". "Y", "yes" or a
            // missing flag all select "No".
            if (Operators.CompareString(objJSon.ITR.ITR2.PartB_TTI.AssetOutIndiaFlag, "YES", false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                cboYNOutsideIndia.Text = "No";
            }

            // The counter is reset again so the director list starts at row 0.
            short_Renamed = 0;

            // Only CompDirectorPrvYr is checked for null here. The list inside it,
            // CompDirectorPrvYrDtls, is iterated directly.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                foreach (var directors in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    // The director grid grows by the same rule as the bank grids, keeping one
                    // spare empty row at the end.
                    if (short_Renamed >= (sprDirector_Sheet1.RowCount - 1))
                    {
                        var me = sprDirector_Sheet1;
                        me.RowCount += 1;
                    }
                    // Company name, company type and share type are set as Value, while PAN and
                    // DIN are set as Text.
                    sprDirector_Sheet1.Cells[short_Renamed, 0].Value = directors.NameOfCompany;
                    sprDirector_Sheet1.Cells[short_Renamed, 1].Value = directors.CompanyType;
                    sprDirector_Sheet1.Cells[short_Renamed, 2].Text = directors.PAN;
                    sprDirector_Sheet1.Cells[short_Renamed, 3].Value = directors.SharesTypes;
                    sprDirector_Sheet1.Cells[short_Renamed, 4].Text = directors.DIN;
                    short_Renamed = (short)(short_Renamed + 1);
                }
            }

            // The whole ESOP block, including the final change-handler call, runs only when
            // ScheduleESOP is present.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP))
            {
                txtPanofStartUp.Text = objJSon.ITR.ITR2.ScheduleESOP.PanofStartUp;
                txtDPIITRegNo.Text = objJSon.ITR.ITR2.ScheduleESOP.DPIITRegNo;

                // Each assessment-year section of the ESOP schedule has a fixed grid row: 2122
                // uses row 0, 2223 row 1, 2324 row 2, 2425 row 3 and 2526 row 4. A missing section
                // leaves its row untouched.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type))
                {
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
                    // Security type, ceasing details, events and the current-year and
                    // carried-forward amounts are read only when event details exist. Otherwise
                    // just the year and deferred tax columns are filled.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        // The ceasing date is written only if it is present and Information.IsDate
                        // accepts it under the current culture. It is then reformatted, so an ISO
                        // value such as "2024-07-15" shows as "15/07/2024". A date that fails the
                        // check leaves column 4 untouched.
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }
                        }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            // Each event becomes a new row in dtESOP rather than a grid cell. Rows
                            // are appended, and dtESOP is not cleared in this method, so earlier
                            // rows remain.
                            foreach (var ScheduleESOP2122_Type in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dr = dtESOP.NewRow();
                                // Every event row is tagged with the current assessee number and
                                // assessment year from TPITRMod1.
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // The Description column takes the Tag of grid column 5. This ties
                                // each event row to that grid column.
                                dr["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dr["Col1"] = 1;
                                // Col2 is filled only for a present, parseable date, in dd/MM/yyyy
                                // form. Otherwise it stays at the DataTable default for an unset
                                // field.
                                if (!Information.IsNothing(ScheduleESOP2122_Type.Date))
                                {
                                    if (Information.IsDate(ScheduleESOP2122_Type.Date))
                                    {
                                        dr["Col2"] = Strings.Format(Conversions.ToDate(ScheduleESOP2122_Type.Date), "dd/MM/yyyy");
                                    }
                                }

                                // Col3 goes through Conversion.Val, so "1500.50" is stored as
                                // 1500.5 and a non-numeric amount is stored as 0.
                                dr["Col3"] = Conversion.Val(ScheduleESOP2122_Type.TaxAttributedAmt);

                                // The row must be added explicitly; NewRow alone only creates a
                                // detached row with the table's schema.
                                dtESOP.Rows.Add(dr);
                            }
                        }

                        // Current-year tax and the balance carried forward go into columns 6 and 7
                        // through Val, so non-numeric text shows as 0.
                        sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF));
                    }
                }
                // Same steps as the section above, writing into grid row 1 and appending its
                // events to dtESOP.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type))
                {
                    sprESOP_Sheet1.Cells[1, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[1, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[1, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[1, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[1, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }
                        }

                        // Events for this section are appended after those of the earlier section,
                        // so dtESOP keeps them in schedule order.
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (var ScheduleESOP2223_Type in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dr = dtESOP.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dr["Col1"] = 1;
                                if (!Information.IsNothing(ScheduleESOP2223_Type.Date))
                                {
                                    if (Information.IsDate(ScheduleESOP2223_Type.Date))
                                    {
                                        dr["Col2"] = Strings.Format(Conversions.ToDate(ScheduleESOP2223_Type.Date), "dd/MM/yyyy");
                                    }
                                }

                                dr["Col3"] = Conversion.Val(ScheduleESOP2223_Type.TaxAttributedAmt);

                                dtESOP.Rows.Add(dr);
                            }
                        }

                        sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF));
                    }
                }
                // Same steps again for grid row 2.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type))
                {
                    sprESOP_Sheet1.Cells[2, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[2, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[2, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[2, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[2, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }
                        }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (var ScheduleESOP2324_Type in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dr = dtESOP.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dr["Col1"] = 1;
                                if (!Information.IsNothing(ScheduleESOP2324_Type.Date))
                                {
                                    if (Information.IsDate(ScheduleESOP2324_Type.Date))
                                    {
                                        dr["Col2"] = Strings.Format(Conversions.ToDate(ScheduleESOP2324_Type.Date), "dd/MM/yyyy");
                                    }
                                }

                                dr["Col3"] = Conversion.Val(ScheduleESOP2324_Type.TaxAttributedAmt);

                                dtESOP.Rows.Add(dr);
                            }
                        }

                        sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF));
                    }
                }
                // Same steps again for grid row 3.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type))
                {
                    sprESOP_Sheet1.Cells[3, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[3, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[3, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[3, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[3, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }
                        }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (var ScheduleESOP2425_Type in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dr = dtESOP.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dr["Col1"] = 1;
                                if (!Information.IsNothing(ScheduleESOP2425_Type.Date))
                                {
                                    if (Information.IsDate(ScheduleESOP2425_Type.Date))
                                    {
                                        dr["Col2"] = Strings.Format(Conversions.ToDate(ScheduleESOP2425_Type.Date), "dd/MM/yyyy");
                                    }
                                }

                                dr["Col3"] = Conversion.Val(ScheduleESOP2425_Type.TaxAttributedAmt);

                                dtESOP.Rows.Add(dr);
                            }
                        }

                        sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[3, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF));
                    }
                }
                // The last section fills only grid row 4. It gets the assessment year and
                // BalanceTaxCF, with no event details and no dtESOP rows.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type))
                {
                    sprESOP_Sheet1.Cells[4, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.AssessmentYear;
                    // Unlike the earlier rows, this balance is written to column 6 through Value,
                    // without Val conversion.
                    sprESOP_Sheet1.Cells[4, 6].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.BalanceTaxCF;
                }
                // The change handler is called once, with null sender and arguments, after all
                // ESOP rows and events are written. Whatever it does therefore sees the complete
                // imported schedule.
                sprESOP_Change(null, null);
            }
        }
    }
}
