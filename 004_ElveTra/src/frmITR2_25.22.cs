/*
 * Loads an imported ITR-2 JSON object into this form's controls. Part B income and tax figures go
 * into text boxes. Bank, foreign-bank and director lists go into spread sheets. Schedule ESOP is
 * split between a five-row spread sheet and the dtESOP table. Data flows one way, from objJSon
 * into the UI, with no validation or recalculation apart from the final sprESOP_Change call.
 * Optional JSON sections are tested with Information.IsNothing, and when one is absent the
 * matching controls keep what they already held.
 */
#pragma warning disable CS0162

using Interaction = Microsoft.VisualBasic.Interaction;
using Microsoft.VisualBasic.CompilerServices;
using Point = System.Drawing.Point;
using System;
using System.Windows.Forms;
using System.Drawing;
using Syncfusion.Pdf.Parsing;
using System.Data;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using OpenQA.Selenium.Support.UI;
using FarPoint.Win.Spread.Model;
using Syncfusion.DocIO.DLS;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using Microsoft.VisualBasic;
using ElvaTec;
using Syncfusion.DocIO;
using Newtonsoft.Json;
using OpenQA.Selenium.Support.Extensions;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{

		/// <summary>
		/// Fills the form in a fixed order: Part B-TI, the Part B-TTI tax computation, taxes paid,
		/// refund and bank accounts, the foreign-asset flag, directorships from Part A-GEN1, then
		/// Schedule ESOP. objJSon is taken by ref but never reassigned here, so the caller's
		/// reference is unchanged. ITR, ITR2, PartB_TI, PartB_TTI and their CapGain, IncFromOS,
		/// ComputationOfTaxLiability, IntrstPay, TaxPaid, Refund and FilingStatus members are
		/// dereferenced without checks, so they must all be present.
		/// </summary>
		private void ImportPartB_TI_TTI_ESOP(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            // Conversions.ToString applies Visual Basic conversion rules, so a numeric value such
            // as 125000 appears as "125000", with no digit grouping or currency symbol.
            txtSalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncomeFromHP);
            // Each short-term rate bucket is copied on its own, and TotalShortTerm is copied
            // separately rather than summed from these boxes. Any mismatch inside the JSON
            // therefore shows on screen as it is.
            txtSTCG15Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
            txtSTCG20Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm20Per);
            txtSTCG30Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
            txtSTCGAppRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
            txtSTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
            txtTotalSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.TotalShortTerm);

            // The long-term buckets follow the same pattern. TotalLongTerm and the combined
            // short-plus-long figure are taken from the JSON rather than computed.
            txtLTCG10Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm10Per);
            txtLTCG125Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm12_5Per);
            txtLTCG20Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm20Per);
            txtLTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
            txtLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.TotalLongTerm);
            txtCGIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTermLongTermTotal);

            // Two further capital-gains lines from the same CapGain node fill the boxes labelled
            // 3d and 3e.
            txtBTI3d.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.CapGains30Per115BBH);
            txtBTI3e.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.TotalCapGains);

            // Income from other sources is shown as the non-race-horse part, the special-rate
            // part, the race-horse part and the JSON's own total.
            txtOtherIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse);
            txtIncSplRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.IncChargblSplRate);
            txtRaceHorseIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.FromOwnRaceHorse);
            txtTotalOtherSourceIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.TotIncFromOS);

            // The set-off chain runs from total income through current-year losses, the balance
            // after set-off and brought-forward set-off to gross total income. Every step is a
            // straight copy, so the boxes hold whatever the JSON holds.
            txtTotal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.TotalTI);
            txtLossesOfCurrentYear.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CurrentYearLoss);
            txtBalanceAftSetOff.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.BalanceAfterSetoffLosses);
            txtBfLossesSetOff.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.BroughtFwdLossesSetoff);
            txtGrossTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.GrossTotalIncome);

            // Special-rate income, Chapter VI-A deductions and the resulting total income come
            // straight from PartB_TI.
            txtSplIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncChargeTaxSplRate111A112);
            txtDeductionChapVIA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.DeductionsUnderScheduleVIA);
            txtBalanceTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.TotalIncome);

            txtSchSITotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncChargeableTaxSplRates);
            txtAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate);
            txtAggregateIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.AggregateIncome);

            // These are the last PartB_TI values. Everything after this point reads PartB_TTI,
            // PartA_GEN1 or ScheduleESOP.
            txtLossesOfCrYear.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.LossesOfCurrentYearCarriedFwd);
            txtTI115JC.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.DeemedIncomeUs115JC);

            // The tax on deemed total income under 115JC is shown with its own surcharge, cess and
            // total. These are kept apart from the normal computation below.
            txtdeemedIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPayDeemedTotIncUs115JC);
            txtDeemedSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Surcharge);
            txtdeemedEducation.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.HealthEduCess);
            txtdeemedTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TotalTaxPayablDeemedTotInc);

            #region Computation Tax liability

            // The computation block fills the boxes in the order the JSON nests them: tax on total
            // income, the 87A rebate, surcharge before and after marginal relief, cess, and gross
            // liability.
            txtNormalRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRatesOnAggrInc);
            txtSplRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
            txtRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc);
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
            txtRebate87A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Rebate87A);
            txtTaxPybleOnRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnRebate);
            txtSurcharge25ofSIBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSIBeforeMarginal);
            txtSurchargeOnAboveCroreBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCroreBeforeMarginal);
            txtSurcharge25per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
            txtSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCrore);
            txtTotSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
            txtEduCess.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.EducationCess);
            txtGrossTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);
            txtGrossTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable);
            // GrossTaxPay may be missing. When it is null, txtTaxInc17 and txtTaxDeferred17 keep
            // their previous text instead of being cleared.
            if(! Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
            {
                // Conversion.Val turns the value into a Double, reading text only up to its
                // leading number. The result is then converted back to a string, so "250" shows as
                // "250".
                txtTaxInc17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17));
                txtTaxDeferred17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17));
            }
            // The 115JD credit and the tax payable after that credit are not null-guarded, unlike
            // the optional nodes on either side.
            txtTaxPaid115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD);
            txtTaxPayable115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            // TaxRelief is optional. When it is null, the four relief boxes, including the total,
            // are left untouched.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief))
            {
                txtRelief89.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
                txtRelief90.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
                txtRelief91.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
                txtTotalRelief.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
            }
            txtNetTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            // IntrstPay is read without a null check. It supplies interest under 234A, 234B and
            // 234C, the 234F fee, and their total as given in the JSON.
            txtInt234A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
            txtInt234B.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
            txtInt234C.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
            txtInt234F.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
            txtTotalInterest.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            txtAggregateLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
            #endregion

            #region Taxes Paid
            // Taxes paid are copied item by item with their JSON total, and the balance payable
            // comes from TaxPaid rather than being worked out here.
            txtAdvTaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            txtTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.BalTaxPayable);
            #endregion

            #region Refund
            txtRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Refund.RefundDue);
            // count is shared by the domestic-bank, foreign-bank and director loops and is reset
            // before each. Being a short, it can index at most 32767 rows.
            short count = 0;
            if(! Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls))
            {
                // IIf returns an object, hence the ToString. The test is exact and case-sensitive,
                // so only "Y" gives "Yes"; "y", an empty string or null all give "No".
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "Y", "Yes", "No"));

                //Avoids an object reference error when additional bank details are null
                if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {
				    // Entries are written to sheet rows in list order, starting at row 0 and
				    // overwriting whatever text those cells held.
				    foreach(BriteRex.API21.ITR2_25MainJson.ITRJson.PartB_TTIJson.RefundJson.BankDetailTypeJson addtnlBankDetails in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
				    {
					    // The sheet always keeps one spare row after the last filled one. With
					    // RowCount 3, items 0 and 1 fit as they are. At item 2, count 2 >= 2, so
					    // RowCount becomes 4 before row 2 is written, and row 3 stays free.
					    if(count >= sprSchBA_Sheet1.RowCount - 1)
					    {
						    sprSchBA_Sheet1.RowCount += 1;
					    }
					    sprSchBA_Sheet1.Cells[count, 0].Text = addtnlBankDetails.IFSCCode;
					    sprSchBA_Sheet1.Cells[count, 1].Text = addtnlBankDetails.BankName;
					    sprSchBA_Sheet1.Cells[count, 2].Text = addtnlBankDetails.BankAccountNo;
					    // Only the exact lowercase string "true" maps to "Yes". "True", "Y" or
					    // null all show as "No".
					    sprSchBA_Sheet1.Cells[count, 3].Text = Conversions.ToString(Interaction.IIf(addtnlBankDetails.UseForRefund == "true", "Yes", "No"));
					    // AccountType is set through Value rather than Text, so the cell's own
					    // cell type decides how the raw object is displayed.
					    sprSchBA_Sheet1.Cells[count, 4].Value = addtnlBankDetails.AccountType;
					    count++;
				    }
                }

                // The reset makes foreign accounts start at row 0 of their own sheet instead of
                // continuing from the domestic-bank count.
                count = 0;
                if(! Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.PartB_TTIJson.RefundJson.ForeignBankDtlsJson foreignBankDetails in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        // This uses the same spare-row rule as the domestic-bank sheet, applied to
                        // sprBankForeign_Sheet1's own RowCount.
                        if (count >= sprBankForeign_Sheet1.RowCount - 1)
                        {
                            sprBankForeign_Sheet1.RowCount += 1;
                        }
                        sprBankForeign_Sheet1.Cells[count, 0].Text = foreignBankDetails.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[count, 1].Text = foreignBankDetails.BankName;
                        sprBankForeign_Sheet1.Cells[count, 2].Text = foreignBankDetails.IBAN;
                        // The country column combines the name from TPITRMod1.GetCountryName with
                        // the trimmed code, giving "name-code". The untrimmed code is the one
                        // passed to the lookup.
                        sprBankForeign_Sheet1.Cells[count, 3].Text = TPITRMod1.GetCountryName(foreignBankDetails.CountryCode) + "-" + Strings.Trim(foreignBankDetails.CountryCode);
                        count++;
                    }
                }
            }
            // This check sits outside the BankAccountDtls guard, so it runs even when no bank
            // details exist. Only the uppercase "YES" selects "Yes"; any other value, including
            // "Yes", selects "No".
            if (objJSon.ITR.ITR2.PartB_TTI.AssetOutIndiaFlag == "YES")
            {
                cboYNOutsideIndia.Text = Conversions.ToString("Yes");
            }
            else
            {
                cboYNOutsideIndia.Text = Conversions.ToString("No");
            }
            #endregion

            #region Company Director
            // The counter is reset again so directorships start at row 0 of sprDirector_Sheet1.
            count = 0;
            // Only CompDirectorPrvYr is tested. Its CompDirectorPrvYrDtls list is enumerated
            // directly once the parent exists.
            if(! Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson compDirectorPrvYrDtls in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    // This is the same spare-row growth as the bank sheets: a row is added only
                    // when count reaches RowCount - 1.
                    if (count >= sprDirector_Sheet1.RowCount - 1)
                    {
                        sprDirector_Sheet1.RowCount += 1;
                    }
                    // Company name, company type and share type go in through Value, so their
                    // cells' types interpret them. PAN and DIN are plain text.
                    sprDirector_Sheet1.Cells[count, 0].Value = compDirectorPrvYrDtls.NameOfCompany;
                    sprDirector_Sheet1.Cells[count, 1].Value = compDirectorPrvYrDtls.CompanyType;
                    sprDirector_Sheet1.Cells[count, 2].Text = compDirectorPrvYrDtls.PAN;
                    sprDirector_Sheet1.Cells[count, 3].Value = compDirectorPrvYrDtls.SharesTypes;
                    sprDirector_Sheet1.Cells[count, 4].Text = compDirectorPrvYrDtls.DIN;
                    count++;
                }
            }
            #endregion

            #region  ESOP

            // The whole ESOP section, including the closing sprESOP_Change call, runs only when
            // ScheduleESOP is present.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP))
            {
                // These fields are strings assigned directly, so a null sets the box's text to
                // null.
                txtPanofStartUp.Text = objJSon.ITR.ITR2.ScheduleESOP.PanofStartUp;
                txtDPIITRegNo.Text = objJSon.ITR.ITR2.ScheduleESOP.DPIITRegNo;
                // Each of the four year blocks up to 2425 fills one fixed row of sprESOP_Sheet1,
                // from row 0 to row 3, with the same layout. Column 0 holds the year, column 1 the
                // brought-forward deferred tax, columns 2–4 the event details, and columns 6–7 the
                // current payable and balance carried forward.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type))
                {
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
                    // Column 1 is set even when ScheduleESOPEventDtls is null. Columns 2–7 need
                    // that node.
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        // IsNothing is tested first, so IsDate never sees null. A parsable date is
                        // reformatted as two-digit day, two-digit month and four-digit year
                        // separated by slashes; anything unparsable leaves column 4 unchanged.
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing) && Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            // Column 5 is not written on the sheet. Its event entries are appended
                            // as rows of dtESOP, and nothing in this method clears dtESOP first.
                            foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2122_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson scheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow drESOP;
                                drESOP = dtESOP.NewRow();
                                // AssesseeNo and AY come from TPITRMod1's module state, so that
                                // state must already identify the current return when this runs.
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                // Description is copied from column 5's Tag, which ties each row
                                // to that column. Every year block uses the same Tag value.
                                drESOP["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                // Col1 is always 1 for imported event rows.
                                drESOP["Col1"] = 1;
                                // Col2 is set only when the event date parses. Otherwise the new
                                // row keeps the column's default value.
                                if (!Information.IsNothing(scheduleESOPEventDtlsType.Date) && Information.IsDate(scheduleESOPEventDtlsType.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(scheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                }
                                // Col3 holds the attributed tax as a Double from Val. A null or
                                // non-numeric amount gives 0.
                                drESOP["Col3"] = Conversion.Val(scheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(drESOP);
                            }
                        }

                        // Columns 6 and 7 are written only inside the ScheduleESOPEventDtls guard.
                        // Without event details they keep their previous text.
                        sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF));
                    }
                }

                // The second year block follows the same steps on row 1.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type))
                {
                    sprESOP_Sheet1.Cells[1, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[1, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[1, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[1, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing) && Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[1, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            // Events for this year go into the same dtESOP table with identical
                            // AssesseeNo, AY, Description and Col1 values. Only Col2 and Col3
                            // differ per event.
                            foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2223_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson scheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow drESOP;
                                drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                drESOP["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                drESOP["Col1"] = 1;
                                if (!Information.IsNothing(scheduleESOPEventDtlsType.Date) && Information.IsDate(scheduleESOPEventDtlsType.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(scheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = Conversion.Val(scheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(drESOP);
                            }
                        }

                        sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF));
                    }
                }

                // The third year block fills row 2 in the same way.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type))
                {
                    sprESOP_Sheet1.Cells[2, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[2, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[2, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[2, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing) && Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[2, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            // These events are appended after those of the earlier years, so
                            // dtESOP row order follows the JSON order year by year.
                            foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2324_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson scheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow drESOP;
                                drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                drESOP["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                drESOP["Col1"] = 1;
                                if (!Information.IsNothing(scheduleESOPEventDtlsType.Date) && Information.IsDate(scheduleESOPEventDtlsType.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(scheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = Conversion.Val(scheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(drESOP);
                            }
                        }

                        sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF));
                    }
                }


                // The fourth year block fills row 3.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type))
                {
                    sprESOP_Sheet1.Cells[3, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[3, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[3, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[3, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing) && Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[3, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            // Again, these events are added to dtESOP without clearing anything.
                            foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2425_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson scheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow drESOP;
                                drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                drESOP["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                drESOP["Col1"] = 1;
                                if (!Information.IsNothing(scheduleESOPEventDtlsType.Date) && Information.IsDate(scheduleESOPEventDtlsType.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(scheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = Conversion.Val(scheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(drESOP);
                            }
                        }

                        sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[3, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF));
                    }
                }

                // The fifth year block sets only two cells of row 4: the year in column 0 and
                // BalanceTaxCF in column 6. It reads no event details and no deferred amount.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type))
                {
                    sprESOP_Sheet1.Cells[4, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[4, 6].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.BalanceTaxCF;
                }

				// The sheet's change handler is called directly once all rows are loaded, so its
				// work runs over the imported values. It receives null for both sender and event
				// arguments, so it must not depend on either.
				sprESOP_Change(null, null);
			}

            
			#endregion

		}

	}
}
