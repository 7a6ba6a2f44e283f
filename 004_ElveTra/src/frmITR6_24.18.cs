/*
 * Copies the Part B figures of a parsed return object into this form's controls. ImportPartB_TI
 * fills the income text boxes, and ImportPartB_TTI fills the tax, interest, taxes-paid and refund
 * boxes, the two bank-account grids and two yes/no combo boxes. Each numeric value goes through
 * Conversion.Val and then Conversions.ToString, so a box shows a plain number rather than the raw
 * field. Both methods only read the object and write controls, and neither depends on the other
 * having run first.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using ProgressBar = System.Windows.Forms.ProgressBar;
using TextBox = System.Windows.Forms.TextBox;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the total-income boxes one field at a time from ITR6.PartB_TI, reading the ref
        /// argument without reassigning it. PartB_TI and its nested ProfBusGain, CapGain (with
        /// ShortTerm and LongTerm), IncFromOS and DeductionsUndSchVIADtl objects must all be
        /// non-null, or the first access through a null one throws NullReferenceException and
        /// leaves the boxes before it already filled.
        /// </summary>
        private void ImportPartB_TI(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // PART B - TI
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncomeFromHP));
            // Conversion.Val turns the field into a Double, and Conversions.ToString renders it
            // back as text. If a field holds a string, Val reads only its leading numeric part, so
            // "12abc" would show as 12 and a blank string as 0.
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txt115BBG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.TotProfBusGain));
            // The short-term capital-gain boxes come from CapGain.ShortTerm and the long-term ones
            // that follow come from CapGain.LongTerm. The box-to-field pairing below is
            // one-to-one, so which box receives which value is set only by these assignments.
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.TotalLongTerm));
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTermLongTermTotal));
            // Fills the box from CapGain.CapGains30Per115BBH, which is read separately from
            // ShortTermLongTermTotal above. TotalCapGains then goes to its own box as read, with
            // no sum worked out here.
            txtVDACG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.CapGains30Per115BBH));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.TotalCapGains));
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.IncChargblSplRate));
            txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.FromOwnRaceHorse));
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.TotIncFromOS));
            // The totals below, such as TotalTI, GrossTotalIncome and TotalIncome, are copied as
            // the object gives them and are not recomputed from the boxes filled above.
            txtTotal.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalTI));
            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CurrentYearLoss));
            txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BalanceAfterSetoffLosses));
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BroughtFwdLossesSetoff));
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.GrossTotalIncome));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeTaxSplRate111A112));
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUnder10Aor10AA));
            // Both Chapter VI-A parts and their total come from the nested DeductionsUndSchVIADtl
            // object, so that object must also be present.
            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalIncome));
            txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeableTaxSplRates));
            txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.LossesOfCurrentYearCarriedFwd));
            txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeemedTotIncSec115JB));
        }

        /// <summary>
        /// Fills the tax-computation, interest, taxes-paid and refund boxes from ITR6.PartB_TTI,
        /// then loads the domestic and foreign bank grids and sets two combo boxes.
        /// ComputationOfTaxLiability, TaxPaid, Refund and BankAccountDtls, with their inner
        /// objects, must be non-null. The two bank lists may each be null, and the loops below
        /// check for that.
        /// </summary>
        private void ImportPartB_TTI(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // PART B - TTI
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));
            txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
            txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JB));
            txtNormalRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates));
            txtSplRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates));
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc));
            txtSur25.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI));
            txtSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnTaxPayable));
            txtEduCess.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability));
            // GrossTaxPayable, NetTaxLiability and AggregateTaxInterestLiability are copied as
            // given, not derived from the component boxes.
            txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.CredUs115JAATaxPaid));
            txtRelief90.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90));
            txtRelief91.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91));
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief));
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));
            txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
            txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
            txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
            txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));
            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.BalTaxPayable));
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxPayable115TD));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetRefundAdjust));
            txtRefund.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.Refund.RefundDue));
            // CompareString with false is a case-sensitive binary compare, and it treats a null
            // string as empty. Only an exact "N" therefore shows "No". A null, "n" or any other
            // value shows "Yes".
            cboBankFlag.Text = Operators.CompareString(ITR6.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", false) == 0 ? "No" : "Yes";
            {
                // Row index shared by both grid loops. It is a short incremented under checked, so
                // a list longer than 32767 entries would raise OverflowException instead of
                // wrapping.
                short i2 = 0;
                if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {
                    foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.BankAccountDtlsJSon.BankDetailTypeJSon BA in ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        // The grid grows only when the index reaches the last row, which keeps one
                        // empty row below the data. For example, with RowCount 2, entry 0 goes
                        // into row 0, and at entry 1 RowCount becomes 3 before row 1 is written.
                        // After n entries RowCount is at least n+1. Rows already in the grid are
                        // overwritten, not cleared first.
                        if (i2 >= checked(sprSchBA_Sheet1.RowCount - 1))
                        {
                            sprSchBA_Sheet1.RowCount = checked(sprSchBA_Sheet1.RowCount + 1);
                        }

                        // Columns 0 to 2 get IFSC code, bank name and account number as text.
                        // Column 3 is not written by this loop.
                        sprSchBA_Sheet1.Cells[i2, 0].Text = BA.IFSCCode;
                        sprSchBA_Sheet1.Cells[i2, 1].Text = BA.BankName;
                        sprSchBA_Sheet1.Cells[i2, 2].Text = BA.BankAccountNo;
                        // The account type is set through Value instead of Text, so the cell's own
                        // cell type decides how the stored value is displayed.
                        sprSchBA_Sheet1.Cells[i2, 4].Value = BA.AccountType;
                        i2 = checked((short)(i2 + 1));
                    }
                }
                if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {
                    // Resets the index because the foreign accounts go into a separate grid
                    // starting at its row 0. The same spare-row growth rule applies to that grid.
                    i2 = 0;
                    foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.BankAccountDtlsJSon.ForeignBankDetailsJSon foreignbank in ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        if (i2 >= checked(sprBankForeign_Sheet1.RowCount - 1))
                        {
                            sprBankForeign_Sheet1.RowCount = checked(sprBankForeign_Sheet1.RowCount + 1);
                        }

                        sprBankForeign_Sheet1.Cells[i2, 0].Text = foreignbank.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[i2, 1].Text = foreignbank.BankName;
                        // The country cell reads "name-code". Only the code after the dash is
                        // trimmed, so a code with padding spaces still shows cleanly after the
                        // dash. GetCountryName receives the untrimmed code.
                        sprBankForeign_Sheet1.Cells[i2, 2].Text = TPITRMod1.GetCountryName(foreignbank.CountryCode) + "-" + Strings.Trim(foreignbank.CountryCode);
                        sprBankForeign_Sheet1.Cells[i2, 3].Text = foreignbank.IBAN;
                        i2 = checked((short)(i2 + 1));
                    }
                }
            }

            // This check is also a case-sensitive exact match. Only "YES" selects "Yes", so "Yes",
            // "Y" or a null flag all fall through to "No".
            if (Operators.CompareString(ITR6.PartB_TTI.AssetOutsideIndiaFlg, "YES", false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                // The else branch sets the combo text explicitly, so a value left over from an
                // earlier import is replaced.
                cboYNOutsideIndia.Text = "No";
            }
        }
    }
}
