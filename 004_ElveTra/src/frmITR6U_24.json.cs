/*
 * Fills the Part B income and tax fields of this form from a parsed ITR-6 return object.
 * ImportPartB_TI covers the total-income section and ImportPartB_TTI covers tax liability, taxes
 * paid, refund and bank details. Each amount is run through Conversion.Val and back to a string,
 * so the text boxes always hold plain numbers. Refund bank accounts go into two grids that grow
 * one row at a time. Both methods only read the object they are passed; they never assign to it,
 * even though it is passed by ref.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24
    {
        /// <summary>
        /// Copies each total-income amount into its own text box, one field to one box, with no
        /// arithmetic. Sums such as TotalTI and GrossTotalIncome are taken from the object as they
        /// are, not worked out again here.
        /// </summary>
        private void ImportPartB_TI(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Conversion.Val reads only the leading number of a value's text, so an empty or
            // non-numeric value shows as "0" and "12abc" shows as "12". Every line below follows
            // the same pattern.
            this.txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncomeFromHP));
            this.txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            this.txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecBus));
            this.txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            this.txt115BBG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            this.txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.TotProfBusGain));
            this.txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            this.txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            this.txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            this.txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            this.txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
            this.txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            this.txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            this.txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            this.txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.TotalLongTerm));
            this.txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTermLongTermTotal));
            this.txtVDACG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.CapGains30Per115BBH));
            this.txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.TotalCapGains));
            this.txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            this.txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.IncChargblSplRate));
            this.txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.FromOwnRaceHorse));
            this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.TotIncFromOS));
            // From here on the fields come straight off PartB_TI rather than from its nested
            // groups.
            this.txtTotal.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalTI));
            this.txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CurrentYearLoss));
            this.txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BalanceAfterSetoffLosses));
            this.txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BroughtFwdLossesSetoff));
            this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.GrossTotalIncome));
            this.txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeTaxSplRate111A112));
            this.txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUnder10Aor10AA));
            // The Chapter VI-A deductions come from one nested group; two parts and their total
            // each fill a separate box.
            this.txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
            this.txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
            this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));
            this.txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalIncome));
            this.txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeableTaxSplRates));
            this.txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
            this.txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.LossesOfCurrentYearCarriedFwd));
            // The deemed income under 115JB fills its own box, apart from the normal total income
            // shown above.
            this.txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeemedTotIncSec115JB));
        }

        /// <summary>
        /// Copies the tax computation, interest, taxes paid and refund amounts into text boxes. It
        /// then fills the domestic and foreign bank grids and sets the two yes/no combos. Grid rows
        /// start at 0 each time, and rows after the last imported entry keep whatever they already
        /// held.
        /// </summary>
        private void ImportPartB_TTI(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Tax on deemed income under 115JB, with its surcharge, cess and total, goes into the
            // "deemed" boxes.
            this.txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JB));
            this.txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
            this.txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
            this.txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));
            // Tax on total income at normal and special rates, then surcharge, cess and gross
            // liability, each from TaxPayableOnTI.
            this.txtNormalRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates));
            this.txtSplRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates));
            this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc));
            this.txtSur25.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI));
            this.txtSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnTaxPayable));
            this.txtEduCess.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess));
            this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability));
            this.txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));
            // Credit under 115JAA and the reliefs under sections 90 and 91 sit directly under
            // ComputationOfTaxLiability or its TaxRelief group.
            this.txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.CredUs115JAATaxPaid));
            this.txtRelief90.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90));
            this.txtRelief91.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91));
            this.txtTotalRelief.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief));
            this.txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));
            // Interest under 234A, 234B and 234C, the 234F late-filing fee and their total all
            // come from the IntrstPay group.
            this.txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
            this.txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
            this.txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
            this.txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));
            this.txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));
            this.txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));
            // Advance tax, TDS, TCS and self-assessment tax paid, with their total, are shown as
            // given and are not added up again here.
            this.txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            this.txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            this.txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.BalTaxPayable));
            // The 115TD amounts and the refund adjustment are also read from the TaxPaid group.
            this.txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            this.txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxPayable115TD));
            this.txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetRefundAdjust));
            this.txtRefund.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.Refund.RefundDue));
            // Only an exact "N" shows "No". Any other flag, including an empty or null one, shows
            // "Yes".
            this.cboBankFlag.Text = ITR6.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "N" ? "No" : "Yes";
            // RowNo is a short and is incremented in a checked block, so a list longer than 32767
            // entries throws an OverflowException instead of wrapping.
            short RowNo = 0;
            // A null domestic bank list leaves that grid untouched.
            if (Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails) == false)
            {
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.BankAccountDtlsJSon.BankDetailTypeJSon BanK in ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    // The sheet grows once RowNo reaches the last row, so one spare row always
                    // stays at the bottom. With RowCount 3, rows 0 and 1 fill without growth; at
                    // row 2 the count becomes 4.
                    if (RowNo >= checked(this.sprSchBA_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView withEvent_sprSchBA_Sheet1 = this.sprSchBA_Sheet1;
                        withEvent_sprSchBA_Sheet1.RowCount = checked(withEvent_sprSchBA_Sheet1.RowCount + 1);
                    }
                    // Column 3 is not written. The account type goes into column 4 through Value
                    // rather than Text, so that cell gets the value itself, not its string form.
                    this.sprSchBA_Sheet1.Cells[RowNo, 0].Text = BanK.IFSCCode;
                    this.sprSchBA_Sheet1.Cells[RowNo, 1].Text = BanK.BankName;
                    this.sprSchBA_Sheet1.Cells[RowNo, 2].Text = BanK.BankAccountNo;
                    this.sprSchBA_Sheet1.Cells[RowNo, 4].Value = BanK.AccountType;
                    RowNo = checked((short)(RowNo + 1));
                }
            }
            // A null foreign bank list leaves the foreign grid untouched and skips the reset of
            // RowNo.
            if (Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails) == false)
            {
                // The counter is reset because the foreign grid is filled from its own row 0,
                // separately from the domestic grid.
                RowNo = 0;
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.BankAccountDtlsJSon.ForeignBankDetailsJSon Forg in ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    // This uses the same spare-last-row growth rule as the domestic grid, applied
                    // to the foreign sheet's own row count.
                    if (RowNo >= checked(this.sprBankForeign_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView withEvent_sprBankForeign_Sheet1 = this.sprBankForeign_Sheet1;
                        withEvent_sprBankForeign_Sheet1.RowCount = checked(withEvent_sprBankForeign_Sheet1.RowCount + 1);
                    }
                    this.sprBankForeign_Sheet1.Cells[RowNo, 0].Text = Forg.SWIFTCode;
                    this.sprBankForeign_Sheet1.Cells[RowNo, 1].Text = Forg.BankName;
                    // The country shows as the name looked up from the code, a hyphen, then the
                    // trimmed code. The lookup gets the untrimmed code.
                    this.sprBankForeign_Sheet1.Cells[RowNo, 2].Text = TPITRMod1.GetCountryName(Forg.CountryCode) + "-" + Strings.Trim(Forg.CountryCode);
                    this.sprBankForeign_Sheet1.Cells[RowNo, 3].Text = Forg.IBAN;
                    RowNo = checked((short)(RowNo + 1));
                }
            }
            // CompareString with false compares case-sensitively, so only an exact "YES" selects
            // "Yes". "Yes", "yes" and null all fall through to "No", because a null string
            // compares as empty.
            if (Operators.CompareString(ITR6.PartB_TTI.AssetOutsideIndiaFlg, "YES", false) == 0)
            {
                this.cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                this.cboYNOutsideIndia.Text = "No";
            }
        }
    }
}
