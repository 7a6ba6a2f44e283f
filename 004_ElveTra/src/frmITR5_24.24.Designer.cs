using System.ComponentModel;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        // ImportPARTA_QD fills the quantitative detail grids (trading goods, raw material, finished and by-products) from the imported ITR5 data.
        // The ITR5 object is passed by reference.
        private void ImportPARTA_QD(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            short i;
            if ((ITR5.PARTA_QD is object))
            {
                i = 0;
                if ((ITR5.PARTA_QD.TradingConcern is object) && (ITR5.PARTA_QD.TradingConcern.QuantitDet is object))
                {
                    foreach (var pp in ITR5.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        if ((i >= sprGoodsTraded_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argthis = sprGoodsTraded_Sheet1;
                            argthis.RowCount = (int)(argthis.RowCount + 1d);
                        }

                        sprGoodsTraded_Sheet1.Cells[(int)i, (int)ColCommonTradingProduct.Description].Text = pp.ItemName;
                        sprGoodsTraded_Sheet1.Cells[(int)i, (int)ColCommonTradingProduct.SetUnit].Text = TPITRMod1.GetSetCode(pp.UnitOfMeasure);
                        sprGoodsTraded_Sheet1.Cells[(int)i, (int)ColCommonTradingProduct.OpBal].Text = Conversions.ToString(pp.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[(int)i, (int)ColCommonTradingProduct.Purchases].Text = Conversions.ToString(pp.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[(int)i, (int)ColCommonTradingProduct.Sales].Text = Conversions.ToString(pp.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[(int)i, (int)ColCommonTradingProduct.ClBal].Text = Conversions.ToString(pp.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[(int)i, (int)ColCommonTradingProduct.ShrtExcess].Text = Conversions.ToString(pp.AnyShortExces);
                        i = (short)(i + 1);
                    }
                }

                i = 0;
                if ((ITR5.PARTA_QD.ManfactrConcern is object))
                {
                    if ((ITR5.PARTA_QD.ManfactrConcern.RawMaterial is object))
                    {
                        foreach (var pp in ITR5.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if ((i >= sprRawmaterial_Sheet1.RowCount - 1))
                            {
                                FarPoint.Win.Spread.SheetView argthis1 = sprRawmaterial_Sheet1;
                                argthis1.RowCount = (int)(argthis1.RowCount + 1d);
                            }

                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.Description].Text = pp.ItemName;
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.SetUnit].Text = TPITRMod1.GetSetCode(pp.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.YldOfRM].Text = Conversions.ToString(pp.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.Purchases].Text = Conversions.ToString(pp.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.PrevYrConsum].Text = Conversions.ToString(pp.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.Sales].Text = Conversions.ToString(pp.SaleQty);
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.ClBal].Text = Conversions.ToString(pp.ClgStock);
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.AmtYld].Text = Conversions.ToString(pp.yldFinisProd);
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.YldFinProd].Text = Conversions.ToString((pp.PercentYld / 100.0));
                            sprRawmaterial_Sheet1.Cells[(int)i, (int)ColRawmaterial.ShrtExces].Text = Conversions.ToString(pp.AnyShortExces);
                            i = (short)(i + 1);
                        }
                    }

                    if ((ITR5.PARTA_QD.ManfactrConcern.FinishrByProd is object))
                    {
                        i = 0;
                        foreach (var pp in ITR5.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if ((i >= sprFinishedProduct_Sheet1.RowCount - 1))
                            {
                                FarPoint.Win.Spread.SheetView argthis2 = sprFinishedProduct_Sheet1;
                                argthis2.RowCount = (int)(argthis2.RowCount + 1d);
                            }

                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.Description].Text = pp.ItemName;
                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.SetUnit].Text = TPITRMod1.GetSetCode(pp.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.OpStock].Text = Conversions.ToString(pp.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.Purchases].Text = Conversions.ToString(pp.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.PrevYrManuf].Text = Conversions.ToString(pp.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.Sales].Text = Conversions.ToString(pp.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.ClBalance].Text = Conversions.ToString(pp.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[(int)i, (int)ColFPBP.ShrtExcess].Text = Conversions.ToString(pp.AnyShortExces);
                            i = (short)(i + 1);
                        }
                    }
                }
            }
        }

        private void ImportPartB_TI(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncomeFromHP));
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txtBP115BBF.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.TotProfBusGain));
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.TotalLongTerm));
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.IncChargblSplRate));
            txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.FromOwnRaceHorse));
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.TotIncFromOS));
            txtTotal.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.TotalTI));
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

        private void ImportPartB_TTI(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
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
            cboBankFlag.Text = (Operators.CompareString(ITR5.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", false) == 0) ? "No" : "Yes";
            short i = 0;
            if ((ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails is object))
            {
                foreach (var pp in ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    if ((i >= sprSchBA_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argthis = sprSchBA_Sheet1;
                        argthis.RowCount = (int)(argthis.RowCount + 1d);
                    }

                    sprSchBA_Sheet1.Cells[(int)i, (int)ColSchBA.IFSCCode].Text = pp.IFSCCode;
                    sprSchBA_Sheet1.Cells[(int)i, (int)ColSchBA.BankName].Text = pp.BankName;
                    sprSchBA_Sheet1.Cells[(int)i, (int)ColSchBA.BankAccountNo].Text = pp.BankAccountNo;
                    sprSchBA_Sheet1.Cells[(int)i, (int)ColSchBA.AccountType].Value = pp.AccountType;
                    i = (short)(i + 1);
                }
            }

            if ((ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails is object))
            {
                i = 0;
                foreach (var pp in ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    if ((i >= sprBankForeign_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argthis1 = sprBankForeign_Sheet1;
                        argthis1.RowCount = (int)(argthis1.RowCount + 1d);
                    }

                    sprBankForeign_Sheet1.Cells[(int)i, (int)ColBankForeign.SWIFTCode].Text = pp.SWIFTCode;
                    sprBankForeign_Sheet1.Cells[(int)i, (int)ColBankForeign.BankName].Text = pp.BankName;
                    sprBankForeign_Sheet1.Cells[(int)i, (int)ColBankForeign.CountryName].Text = TPITRMod1.GetCountryName(pp.CountryCode) + "-" + Strings.Trim(pp.CountryCode);
                    sprBankForeign_Sheet1.Cells[(int)i, (int)ColBankForeign.IBAN].Text = pp.IBAN;
                    i = (short)(i + 1);
                }
            }

            cboYNOutsideIndia.Text = (Operators.CompareString(ITR5.PartB_TTI.AssetOutsideIndiaFlg, "YES", false) == 0) ? "Yes" : "No";
        }
    }
}
