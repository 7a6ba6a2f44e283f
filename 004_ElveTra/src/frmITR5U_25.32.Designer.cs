using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25
    {
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (ITR5.Schedule112A != null)
            {
                this.i = 0;
                if (ITR5.Schedule112A.Schedule112ADtls != null)
                {
                    foreach (var item in ITR5.Schedule112A.Schedule112ADtls)
                    {
                        if (this.i >= this.sprCG112A_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView argsheet3 = this.sprCG112A_Sheet1;
                            argsheet3.RowCount = argsheet3.RowCount + 1;
                        }

                        this.sprCG112A_Sheet1.Cells[i, 0].Value = item.ShareOnOrBefore;
                        this.sprCG112A_Sheet1.Cells[i, 1].Value = item.ShareTransferredOnOrBefore;
                        this.sprCG112A_Sheet1.Cells[i, 2].Text = item.ISINCode;
                        this.sprCG112A_Sheet1.Cells[i, 3].Text = item.ShareUnitName;
                        this.sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.NumSharesUnits);
                        this.sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.SalePricePerShareUnit);
                        this.sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(item.TotSaleValue);
                        this.sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.CostAcqWithoutIndx);
                        this.sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(item.AcquisitionCost);
                        this.sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(item.LTCGBeforelower6and11);
                        this.sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(item.FairMktValuePerShareunit);
                        this.sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(item.TotFairMktValueCapAst);
                        this.sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(item.ExpExclCnctTransfer);
                        this.sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(item.TotalDeductions);
                        this.sprCG112A_Sheet1.Cells[i, 14].Text = Conversions.ToString(item.Balance);
                        this.i = this.i + 1;
                    }
                }

                this.txtSaleValue112A.Text = Conversions.ToString(ITR5.Schedule112A.SaleValue112A);
                this.txtCostAcqWithoutIndx112A.Text =
                    Conversions.ToString(ITR5.Schedule112A.CostAcqWithoutIndx112A);
                this.txtAcquisitionCost112A.Text = Conversions.ToString(ITR5.Schedule112A.AcquisitionCost112A);
                this.txtLTCGBeforelowerB1B2112A.Text =
                    Conversions.ToString(ITR5.Schedule112A.LTCGBeforelowerB1B2112A);
                this.txtFairMktValueCapAst112A.Text =
                    Conversions.ToString(ITR5.Schedule112A.FairMktValueCapAst112A);
                this.txtExpExclCnctTransfer112A.Text =
                    Conversions.ToString(ITR5.Schedule112A.ExpExclCnctTransfer112A);
                this.txtDeductions112A.Text = Conversions.ToString(ITR5.Schedule112A.Deductions112A);
                this.txtBalance112A.Text = Conversions.ToString(ITR5.Schedule112A.Balance112A);
                this.txtTot112ABef23July.Text = (Conversions.ToString(Conversion.Val(ITR5.Schedule112A.Balance112ABE)));
                this.txtTot112AAft23July.Text = (Conversions.ToString(Conversion.Val(ITR5.Schedule112A.Balance112AAE)));
                this.txtTot112A.Text = (Conversions.ToString(Conversion.Val(ITR5.Schedule112A.TotalBalance112A)));
            }

            this.i = 0;
            if (ITR5.Schedule115AD != null)
            {
                if (ITR5.Schedule115AD.Schedule115ADDtls != null)
                {
                    foreach (var item2 in ITR5.Schedule115AD.Schedule115ADDtls)
                    {
                        if (this.i >= this.sprCG115AD_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView argsheet4 = this.sprCG115AD_Sheet1;
                            argsheet4.RowCount = argsheet4.RowCount + 1;
                        }

                        this.sprCG115AD_Sheet1.Cells[i, 0].Value = item2.ShareOnOrBefore;
                        this.sprCG115AD_Sheet1.Cells[i, 1].Value = item2.ShareTransferredOnOrBefore;
                        this.sprCG115AD_Sheet1.Cells[i, 2].Text = item2.ISINCode;
                        this.sprCG115AD_Sheet1.Cells[i, 3].Text = item2.ShareUnitName;
                        this.sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(item2.NumSharesUnits);
                        this.sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(item2.SalePricePerShareUnit);
                        this.sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(item2.TotSaleValue);
                        this.sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(item2.CostAcqWithoutIndx);
                        this.sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(item2.AcquisitionCost);
                        this.sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(item2.LTCGBeforelower6and11);
                        this.sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(item2.FairMktValuePerShareunit);
                        this.sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(item2.TotFairMktValueCapAst);
                        this.sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(item2.ExpExclCnctTransfer);
                        this.sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(item2.TotalDeductions);
                        this.sprCG115AD_Sheet1.Cells[i, 14].Text = Conversions.ToString(item2.Balance);
                        this.i = this.i + 1;
                    }
                }

                this.txtSaleValue115AD.Text = Conversions.ToString(ITR5.Schedule115AD.SaleValue115AD);
                this.txtCostAcqWithoutIndx115AD.Text =
                    Conversions.ToString(ITR5.Schedule115AD.CostAcqWithoutIndx115AD);
                this.txtAcquisitionCost115AD.Text = Conversions.ToString(ITR5.Schedule115AD.AcquisitionCost115AD);
                this.txtLTCGBeforelowerB1B2115AD.Text =
                    Conversions.ToString(ITR5.Schedule115AD.LTCGBeforelowerB1B2115AD);
                this.txtFairMktValueCapAst115AD.Text =
                    Conversions.ToString(ITR5.Schedule115AD.FairMktValueCapAst115AD);
                this.txtExpExclCnctTransfer115AD.Text =
                    Conversions.ToString(ITR5.Schedule115AD.ExpExclCnctTransfer115AD);
                this.txtDeductions115AD.Text = Conversions.ToString(ITR5.Schedule115AD.Deductions115AD);
                this.txtBalance115AD.Text = Conversions.ToString(ITR5.Schedule115AD.Balance115AD);
                this.txtTot115ADBef23July.Text = (Conversions.ToString(Conversion.Val(ITR5.Schedule115AD.Balance115ADBE)));
                this.txtTot115ADAft23July.Text = (Conversions.ToString(Conversion.Val(ITR5.Schedule115AD.Balance115ADAE)));
                this.txtTot115AD.Text = (Conversions.ToString(Conversion.Val(ITR5.Schedule115AD.TotalBalance115AD)));
            }
        }

        private void ImportSchedule115TD(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (ITR5.Schedule115TD != null)
            {
                this.txt115TD_1.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotTrustInst));
                this.txt115TD_2.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.LessTotLiaTrustInst));
                this.txt115TD_3.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.NetValAsst));
                this.txt115TD_4i.Text =
                    Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101));
                this.txt115TD_4ii.Text =
                    Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn));
                this.txt115TD_4iii.Text =
                    Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2));
                this.txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotal));
                this.txt115TD_5.Text =
                    Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.LiabilityRespectofAsset4Above));
                this.txt115TD_6.Text =
                    Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AccretedIncomeSection115TD));
                this.txt115TD_7.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncPay115TDMarginalRate));
                this.txt115TD_8.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.InterestPayable115TE));
                if (Information.IsDate(ITR5.Schedule115TD.SpecifiedDateUs115TD))
                {
                    this.txt115TD_9.Text =
                        Strings.Format(Conversions.ToDate(ITR5.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
                }

                this.txt115TD_10.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncIntstPayb));
                this.txt115TD_11.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.TaxIntstPaid));
                this.txt115TD_12.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.NetPaybleRefble));
                this.i = 0;
                if (ITR5.Schedule115TD.DepositofTaxAccInc != null &&
                    ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls != null)
                {
                    foreach (var item in ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
                    {
                        if (this.i > this.spr115TDPaymentDetails_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView argsheet5 = this.spr115TDPaymentDetails_Sheet1;
                            argsheet5.RowCount = argsheet5.RowCount + 1;
                        }

                        this.spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = item.BSRCode;
                        this.spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = item.NameBankBranch;
                        if (Information.IsDate(item.DateDep))
                        {
                            this.spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text =
                                Conversions.ToDate(item.DateDep).ToString("dd/MM/yyyy");
                        }

                        this.spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text =
                            Conversions.ToString(Conversion.Val(item.SrlNoOfChaln));
                        this.spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(item.Amount));
                        this.i = this.i + 1;
                    }
                }
            }
        }
    }
}
