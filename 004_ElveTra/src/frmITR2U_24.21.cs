/*
 * Copies the Part B income and tax computation, the refund bank accounts, the director details and
 * the ESOP schedule from a deserialized ITR2 JSON object into this form's text boxes, combo boxes
 * and spreadsheet grids. It also appends ESOP tax-deferral events to the form's dtESOP table.
 * Scalar amounts go straight into control text, while repeating groups are walked with short
 * counters that grow each grid as rows are written. Optional sections are skipped when their node
 * is null, but the core PartB_TI and PartB_TTI paths are read without checks. The ESOP rows take
 * the assessee number and year from shared TPITRMod1 state, which must be set before this runs,
 * and the ESOP sheet's change handler is called once all ESOP values are written.
 */
using System;
using System.Windows.Forms;
using System.Data.OleDb;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Security.Cryptography;
using BriteRex.API21;
using System.Data;
using FarPoint.CalcEngine;
using System.Linq;
using System.Xml.Schema;
using Newtonsoft.Json.Schema;
using System.Xml.Serialization;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Every object on the path to each plain field, such as PartB_TI.CapGain.ShortTerm or
        /// ComputationOfTaxLiability.IntrstPay, is dereferenced without a null check. A JSON
        /// missing any of those nodes throws NullReferenceException partway through, and the
        /// controls filled before that point keep their new values. Only GrossTaxPay,
        /// BankAccountDtls and its two lists, CompDirectorPrvYr and the ESOP nodes are tested for
        /// null first.
        /// </summary>
        private void ImportPartB_TI_TTI_ESOP(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            // Each amount is converted to text with the Visual Basic runtime conversion and shown
            // as held in the object. Nothing is rounded or recomputed here.
            txtSalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncomeFromHP);
            txtSTCG15Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
            txtSTCG30Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
            txtSTCGAppRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
            txtSTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
            // Totals such as TotalShortTerm are copied from the JSON rather than summed from the
            // boxes above. A box can therefore disagree with its parts if the file does.
            txtTotalSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.TotalShortTerm);
            txtLTCG10Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm10Per);
            txtLTCG20Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm20Per);
            txtLTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
            txtLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.TotalLongTerm);
            txtCGIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTermLongTermTotal);
            txtBTI3d.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.CapGains30Per115BBH); // Changed on 29-03-2021
            txtBTI3e.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.TotalCapGains);
            txtOtherIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse);
            txtIncSplRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.IncChargblSplRate);
            txtRaceHorseIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.FromOwnRaceHorse);
            txtTotalOtherSourceIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.TotIncFromOS);
            // TotalTI, the loss set-off figures and GrossTotalIncome are taken as given, so the
            // chain from total to gross total income is not checked against itself.
            txtTotal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.TotalTI);
            txtLossesOfCurrentYear.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CurrentYearLoss);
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
            // From here the fields come from PartB_TTI. The 115JC deemed-income tax, surcharge and
            // cess sit directly on PartB_TTI, while the regular computation is nested under
            // ComputationOfTaxLiability.
            txtdeemedIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPayDeemedTotIncUs115JC);
            txtDeemedSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Surcharge);
            txtdeemedEducation.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.HealthEduCess);
            txtdeemedTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TotalTaxPayablDeemedTotInc);
            txtNormalRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRatesOnAggrInc);
            txtSplRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
            txtRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc);
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
            txtRebate87A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Rebate87A);
            txtTaxPybleOnRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnRebate);
            // Surcharge appears twice, before and after marginal relief. The before-marginal pair
            // fills its own two boxes, and the final pair fills txtSurcharge25per and
            // txtSurcharge.
            txtSurcharge25ofSIBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSIBeforeMarginal);
            txtSurchargeOnAboveCroreBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCroreBeforeMarginal);
            txtSurcharge25per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
            txtSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCrore);
            txtTotSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
            txtEduCess.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.EducationCess);
            txtGrossTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);
            txtGrossTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable);
            // start 17(1) & 17(2) Amt
            if (!(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay == null))
            {
                // Conversion.Val reads the leading number from the value's text and yields 0 for
                // an empty or non-numeric value, so these boxes show 0 rather than blank when a
                // field is missing. When GrossTaxPay itself is null, both boxes keep whatever text
                // they held.
                txtTaxInc17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17));
                txtTaxDeferred17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17));
            } // end  17(1) & 17(2) Amt
            // The 115JD credit and the tax after that credit are written without a guard, unlike
            // the 17(1) and 17(2) pair above.
            txtTaxPaid115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD);
            txtTaxPayable115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            txtRelief89.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
            txtRelief90.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
            txtRelief91.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
            txtTotalRelief.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
            txtNetTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            // Interest under 234A, 234B and 234C and the 234F late fee come from IntrstPay.
            // TotalIntrstPay is copied, not added up from these four.
            txtInt234A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
            txtInt234B.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
            txtInt234C.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
            txtInt234F.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
            txtTotalInterest.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            txtAggregateLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
            // Taxes paid are read from the nested TaxPaid.TaxesPaid node, which must exist along
            // with Refund below.
            txtAdvTaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            txtTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.BalTaxPayable);
            txtRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Refund.RefundDue);
            // Refund is dereferenced directly, and only its BankAccountDtls child may be null. In
            // that case the flag combo and both bank grids are left exactly as they were.
            if (!(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls == null))
            {
                // Only the exact string Y maps to Yes. Lower-case y, N, an empty string or null
                // all select No.
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "Y", "Yes", "No"));
                if (!(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails == null))
                {
                    // j is the zero-based row index into the domestic bank grid. It advances once
                    // per entry, so the entries keep their JSON order.
                    short j = 0;
                    foreach (var objBankDetail in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        // Growing the sheet when the index reaches the last row keeps one empty
                        // row below the data, provided the sheet starts with at least one row.
                        // With RowCount 3, entries 0 and 1 fit; entry 2 meets 2 >= 2 and raises
                        // RowCount to 4, leaving row 3 blank. Rows are overwritten from 0, and
                        // rows past the last entry are not cleared here.
                        if (j >= sprSchBA_Sheet1.RowCount - 1)
                            sprSchBA_Sheet1.RowCount += 1;
                        sprSchBA_Sheet1.Cells[j, 0].Text = objBankDetail.IFSCCode; // IFSC Code
                        sprSchBA_Sheet1.Cells[j, 1].Text = objBankDetail.BankName; // Bank Name
                        sprSchBA_Sheet1.Cells[j, 2].Text = objBankDetail.BankAccountNo; // Bank Account No
                        // Column 3 is not written. The account type goes into column 4 through
                        // Value rather than Text, so the cell receives the raw value instead of a
                        // string.
                        sprSchBA_Sheet1.Cells[j, 4].Value = objBankDetail.AccountType;
                        j = (short)(j + 1);
                    }
                }

                // k counts rows in the foreign bank grid separately from j, so the two grids are
                // filled independently from row 0.
                short k = 0;
                if (!(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails == null))
                {
                    foreach (var objForeignBankDetail in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        // Applies the same growth rule as the domestic grid, keeping one trailing
                        // empty row on the foreign bank sheet.
                        if (k >= sprBankForeign_Sheet1.RowCount - 1)
                            sprBankForeign_Sheet1.RowCount += 1;
                        sprBankForeign_Sheet1.Cells[k, 0].Text = objForeignBankDetail.SWIFTCode; // SWIFT Code
                        sprBankForeign_Sheet1.Cells[k, 1].Text = objForeignBankDetail.BankName; // Bank Name
                        sprBankForeign_Sheet1.Cells[k, 2].Text = objForeignBankDetail.IBAN; // Account No.
                        // Builds the country cell as name, hyphen, code. The lookup receives the
                        // code as stored, while the suffix is the code with its leading and
                        // trailing spaces removed.
                        sprBankForeign_Sheet1.Cells[k, 3].Text = TPITRMod1.GetCountryName(objForeignBankDetail.CountryCode) + "-" + Strings.Trim(objForeignBankDetail.CountryCode); // Country Code-Name
                        k = (short)(k + 1);
                    }
                }
            }

            // Matches only the exact upper-case YES, unlike the single-letter Y test used for the
            // bank flag, and any other value including null shows No. It runs whether or not bank
            // details were present.
            if (objJSon.ITR.ITR2.PartB_TTI.AssetOutIndiaFlag == "YES")
                cboYNOutsideIndia.Text = "Yes";
            else
                cboYNOutsideIndia.Text = "No";
            //  end Bank Details

            short ij;
            // ' Start : Director
            ij = 0;
            // Only the CompDirectorPrvYr node is checked, so a present node must carry its
            // CompDirectorPrvYrDtls list for the loop to run.
            if (!(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr == null))
            {
                foreach (var objCompDirector in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    // Uses the same grow-before-write rule as the bank grids, so the director
                    // sheet also ends with one blank row after the last company.
                    if (ij >= sprDirector_Sheet1.RowCount - 1)
                        sprDirector_Sheet1.RowCount += 1;
                    // Company name, company type and share type are set through Value so the
                    // cells' own types receive the raw values, while PAN and DIN go in as text.
                    sprDirector_Sheet1.Cells[ij, 0].Value = objCompDirector.NameOfCompany;
                    sprDirector_Sheet1.Cells[ij, 1].Value = objCompDirector.CompanyType;
                    sprDirector_Sheet1.Cells[ij, 2].Text = objCompDirector.PAN;
                    sprDirector_Sheet1.Cells[ij, 3].Value = objCompDirector.SharesTypes;
                    sprDirector_Sheet1.Cells[ij, 4].Text = objCompDirector.DIN; // 09-02-2023 - Changed Column Index from 5 to 4
                    ij = (short)(ij + 1);
                }
            }
            // ' End : Director

            // ' Start - ESOP
            DataRow dRow = default;
            // The whole ESOP section, including the final handler call, is skipped when
            // ScheduleESOP is null. The start-up PAN and DPIIT number are copied as plain strings.
            if (!(objJSon.ITR.ITR2.ScheduleESOP == null))
            {
                txtPanofStartUp.Text = objJSon.ITR.ITR2.ScheduleESOP.PanofStartUp;
                txtDPIITRegNo.Text = objJSon.ITR.ITR2.ScheduleESOP.DPIITRegNo;
                // The three year-type blocks below all write to row 0 of the ESOP sheet and run in
                // the order 2122, 2223, 2324. If more than one is present, the last present one
                // wins for row 0, while the event rows of every present block pile up in dtESOP.
                // Cells a later block does not reach, such as columns 2 to 7 when its event
                // details are null, keep the earlier block's values.
                if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type == null))
                {
                    // Column 0 takes the assessment year as text. Column 1 takes the tax deferred
                    // and brought forward from earlier years as a raw value.
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear; // AY
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
                    if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls == null))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing == null))
                        {
                            // IsDate guards the conversion so an unparseable date leaves column 4
                            // unchanged instead of throwing. A parsed date is written as a
                            // two-digit day, a two-digit month and a four-digit year separated by
                            // slashes.
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                                sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }
                        if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType == null))
                        {
                            foreach (var objTaxDeferredScheduleESOP2122_Type in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                // Each event becomes a new dtESOP row tagged with the shared
                                // assessee number and year. This method never clears dtESOP, so
                                // each call adds its events on top of the rows already in the
                                // table.
                                dRow = dtESOP.NewRow();
                                dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dRow["AY"] = TPITRMod1.strAY;
                                // Description is taken from the Tag of ESOP sheet column 5, so
                                // that tag must be set before import. Col1 is fixed at 1 for every
                                // event row.
                                dRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dRow["Col1"] = 1;
                                if (!(objTaxDeferredScheduleESOP2122_Type.Date == null))
                                {
                                    // Col2 is filled only when the event date is present and
                                    // parses. Otherwise the column is left unassigned on the new
                                    // row.
                                    if (Information.IsDate(objTaxDeferredScheduleESOP2122_Type.Date))
                                        dRow["Col2"] = Strings.Format(Conversions.ToDate(objTaxDeferredScheduleESOP2122_Type.Date), "dd/MM/yyyy");
                                }
                                // Val stops at the first character it cannot read as part of a
                                // number, so "1500.50" gives 1500.5, "1,500" gives 1, and an empty
                                // or missing amount gives 0.
                                dRow["Col3"] = Conversion.Val(objTaxDeferredScheduleESOP2122_Type.TaxAttributedAmt);
                                dtESOP.Rows.Add(dRow);
                            }
                        }
                        // TaxPayableCurrentAY and BalanceTaxCF
                        sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY));
                        // Tax payable this year and the balance carried forward are written only
                        // when event details exist, and Val turns a missing value into 0.
                        sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF));
                    }
                }
                // Repeats the 2122 handling for this year type. Because it runs after that block,
                // its values replace row 0's cells when both are present.
                if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type == null))
                {
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear; // AY
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
                    if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls == null))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing == null))
                        {
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                                sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }
                        if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType == null))
                        {
                            foreach (var objTaxDeferredScheduleESOP2223_Type in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                // Rows added here follow those from the 2122 block in dtESOP. Each
                                // event is tagged with the same shared assessee number, year and
                                // column 5 tag, with Col1 set to 1.
                                dRow = dtESOP.NewRow();
                                dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dRow["AY"] = TPITRMod1.strAY;
                                dRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dRow["Col1"] = 1;
                                if (!(objTaxDeferredScheduleESOP2223_Type.Date == null))
                                {
                                    if (Information.IsDate(objTaxDeferredScheduleESOP2223_Type.Date))
                                        dRow["Col2"] = Strings.Format(Conversions.ToDate(objTaxDeferredScheduleESOP2223_Type.Date), "dd/MM/yyyy");
                                }
                                // The same Val rule applies: a non-numeric or empty amount becomes
                                // 0 instead of raising an error.
                                dRow["Col3"] = Conversion.Val(objTaxDeferredScheduleESOP2223_Type.TaxAttributedAmt);
                                dtESOP.Rows.Add(dRow);
                            }
                        }
                        // TaxPayableCurrentAY and BalanceTaxCF
                        sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF));
                    }
                }
                // This block runs last of the three row-0 types, so its assessment year and
                // amounts are what row 0 shows whenever it is present.
                if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type == null))
                {
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear; // AY
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
                    if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls == null))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing == null))
                        {
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                                sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }
                        if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType == null))
                        {
                            foreach (var objTaxDeferredScheduleESOP2324_Type in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                // Events of this type are appended after any from the earlier
                                // types. Their order in dtESOP follows the order of the type
                                // blocks, then the JSON order within each block.
                                dRow = dtESOP.NewRow();
                                dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dRow["AY"] = TPITRMod1.strAY;
                                dRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dRow["Col1"] = 1;
                                if (!(objTaxDeferredScheduleESOP2324_Type.Date == null))
                                {
                                    if (Information.IsDate(objTaxDeferredScheduleESOP2324_Type.Date))
                                        dRow["Col2"] = Strings.Format(Conversions.ToDate(objTaxDeferredScheduleESOP2324_Type.Date), "dd/MM/yyyy");
                                }
                                // Amounts pass through Val here as in the earlier blocks, so
                                // formatting characters in the JSON cut the number short.
                                dRow["Col3"] = Conversion.Val(objTaxDeferredScheduleESOP2324_Type.TaxAttributedAmt);
                                dtESOP.Rows.Add(dRow);
                            }
                        }
                        // TaxPayableCurrentAY and BalanceTaxCF
                        sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF));
                    }
                }
                // This year type fills row 1 instead, with only the assessment year and the
                // carried-forward balance. The balance goes into column 6, the column that holds
                // tax payable for the current year in row 0, and it is set through Value without
                // Val, so it is stored as given.
                if (!(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type == null))
                {
                    sprESOP_Sheet1.Cells[1, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear; // AY
                    sprESOP_Sheet1.Cells[1, 6].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF;
                }
                // Calls the ESOP sheet's change handler directly with a null sender and null
                // arguments, after every ESOP cell and dtESOP row has been written. The handler
                // therefore has to accept nulls for both parameters.
                sprESOP_Change(null, null);
            }
            // ' End - ESOP
        }
    }
}
