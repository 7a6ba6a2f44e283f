using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25
    {
        private void ImportPARTA_QD(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            short i;
            if (Information.IsNothing(ITR5.PARTA_QD) == false)
            {
                i = 0;
                if (Information.IsNothing(ITR5.PARTA_QD.TradingConcern) == false)
                {
                    if (Information.IsNothing(ITR5.PARTA_QD.TradingConcern.QuantitDet) == false)
                    {
                        foreach (var iTR5quantitdet in ITR5.PARTA_QD.TradingConcern.QuantitDet)
                        {
                            if (i >= sprGoodsTraded_Sheet1.RowCount - 1)
                            {
                                sprGoodsTraded_Sheet1.RowCount += 1;
                            }
                            sprGoodsTraded_Sheet1.Cells[i, 0].Text = iTR5quantitdet.ItemName;
                            sprGoodsTraded_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(iTR5quantitdet.UnitOfMeasure);
                            sprGoodsTraded_Sheet1.Cells[i, 2].Text = Conversions.ToString(iTR5quantitdet.OpeningStock);
                            sprGoodsTraded_Sheet1.Cells[i, 3].Text = Conversions.ToString(iTR5quantitdet.PurchaseQty);
                            sprGoodsTraded_Sheet1.Cells[i, 4].Text = Conversions.ToString(iTR5quantitdet.SaleQty);
                            sprGoodsTraded_Sheet1.Cells[i, 5].Text = Conversions.ToString(iTR5quantitdet.ClgStock);
                            sprGoodsTraded_Sheet1.Cells[i, 6].Text = Conversions.ToString(iTR5quantitdet.AnyShortExces);
                            i = (short)(i + 1);
                        }
                    }
                }
                i = 0;
                if (Information.IsNothing(ITR5.PARTA_QD.ManfactrConcern) == false)
                {
                    if (Information.IsNothing(ITR5.PARTA_QD.ManfactrConcern.RawMaterial) == false)
                    {
                        foreach (var iTR5quantitdet in ITR5.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if (i >= sprRawmaterial_Sheet1.RowCount - 1)
                            {
                                sprRawmaterial_Sheet1.RowCount += 1;
                            }
                            sprRawmaterial_Sheet1.Cells[i, 0].Text = iTR5quantitdet.ItemName;
                            sprRawmaterial_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(iTR5quantitdet.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[i, 2].Text = Conversions.ToString(iTR5quantitdet.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[i, 3].Text = Conversions.ToString(iTR5quantitdet.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[i, 4].Text = Conversions.ToString(iTR5quantitdet.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[i, 5].Text = Conversions.ToString(iTR5quantitdet.SaleQty);
                            sprRawmaterial_Sheet1.Cells[i, 6].Text = Conversions.ToString(iTR5quantitdet.ClgStock);
                            sprRawmaterial_Sheet1.Cells[i, 7].Text = Conversions.ToString(iTR5quantitdet.yldFinisProd);
                            sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(iTR5quantitdet.PercentYld / 100d);
                            sprRawmaterial_Sheet1.Cells[i, 9].Text = Conversions.ToString(iTR5quantitdet.AnyShortExces);
                            i = (short)(i + 1);
                        }
                    }
                    if (Information.IsNothing(ITR5.PARTA_QD.ManfactrConcern.FinishrByProd) == false)
                    {
                        i = 0;
                        foreach (var iTR5quantitdet in ITR5.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if (i >= sprFinishedProduct_Sheet1.RowCount - 1)
                            {
                                sprFinishedProduct_Sheet1.RowCount += 1;
                            }
                            sprFinishedProduct_Sheet1.Cells[i, 0].Text = iTR5quantitdet.ItemName;
                            sprFinishedProduct_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(iTR5quantitdet.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[i, 2].Text = Conversions.ToString(iTR5quantitdet.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[i, 3].Text = Conversions.ToString(iTR5quantitdet.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[i, 4].Text = Conversions.ToString(iTR5quantitdet.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[i, 5].Text = Conversions.ToString(iTR5quantitdet.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[i, 6].Text = Conversions.ToString(iTR5quantitdet.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[i, 7].Text = Conversions.ToString(iTR5quantitdet.AnyShortExces);
                            i = (short)(i + 1);
                        }
                    }
                }
            }
        }
        private void ImportPartB_TI(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncomeFromHP));
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txtBP115BBF.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.TotProfBusGain));

            //Capital Gain
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm20Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm12_5Per));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.TotalLongTerm));
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));

            // OTher Source
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.IncChargblSplRate));
            txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.FromOwnRaceHorse));
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.TotIncFromOS));

            txtTotal.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.TotalTI));

            // B1.1
            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CurrentYearLoss));
            txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.BalanceAfterSetoffLosses));
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.BroughtFwdLossesSetoff));
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.GrossTotalIncome));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncChargeTaxSplRate111A112));
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUnder10Aor10AA));
            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.TotalIncome));
            txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncChargeableTaxSplRates));
            txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
            txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.AggregateIncome));
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.LossesOfCurrentYearCarriedFwd));
            txtDeemedTot115JC.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeemedTotIncSec115JC));

        }
        private void ImportPartB_TTI(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JC));
            txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
            txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));

            txtNormalRateTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates));
            txtSplRateTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates));
            txtRebate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc));
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc));
            txtSur25.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI));
            txtSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnTaxPayable));
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TotalSurcharge));
            txtEduCess.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability));
            txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));

            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD));
            txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPaidUnderCredit));
            txtRelief90.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90));
            txtRelief91.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91));
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief));
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));

            txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
            txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
            txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
            txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));
            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.BalTaxPayable));
            txtRefund.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.Refund.RefundDue));

            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxPayable115TD));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetRefundAdjust));


            // BankAccountDtls
            if (Operators.CompareString(ITR5.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", false) == 0) cboBankFlag.Text = "No";
            else cboBankFlag.Text = "Yes";
            // Bank Details

            short i = 0;
            if (Information.IsNothing(ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails) == false)
            {
                foreach (var AddtnlBankDetails in ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    if (i >= sprSchBA_Sheet1.RowCount - 1)
                    {
                        sprSchBA_Sheet1.RowCount += 1;
                    }
                    sprSchBA_Sheet1.Cells[i, 0].Text = AddtnlBankDetails.IFSCCode;
                    sprSchBA_Sheet1.Cells[i, 1].Text = AddtnlBankDetails.BankName;
                    sprSchBA_Sheet1.Cells[i, 2].Text = AddtnlBankDetails.BankAccountNo;
                    sprSchBA_Sheet1.Cells[i, 3].Value = AddtnlBankDetails.UseForRefund;
                    sprSchBA_Sheet1.Cells[i, 4].Value = AddtnlBankDetails.AccountType;
                    i = (short)(i + 1);
                }
            }
            if (Information.IsNothing(ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails) == false)
            {
                i = 0;
                foreach (var ForeignBankDetails in ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    if (i >= sprBankForeign_Sheet1.RowCount - 1)
                    {
                        sprBankForeign_Sheet1.RowCount += 1;
                    }
                    sprBankForeign_Sheet1.Cells[i, 0].Text = ForeignBankDetails.SWIFTCode;
                    sprBankForeign_Sheet1.Cells[i, 1].Text = ForeignBankDetails.BankName;
                    sprBankForeign_Sheet1.Cells[i, 2].Text = TPITRMod1.GetCountryName(ForeignBankDetails.CountryCode) + "-" + Strings.Trim(ForeignBankDetails.CountryCode);
                    sprBankForeign_Sheet1.Cells[i, 3].Text = ForeignBankDetails.IBAN;
                    i = (short)(i + 1);
                }
            }
            if (Operators.CompareString(ITR5.PartB_TTI.AssetOutsideIndiaFlg, "YES", false) == 0) cboYNOutsideIndia.Text = "Yes";
            else cboYNOutsideIndia.Text = "No";
        }
    }
}
