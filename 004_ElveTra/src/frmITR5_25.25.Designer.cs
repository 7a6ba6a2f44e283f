using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            var withBlock1 = ITR5.Schedule112A;
            if (withBlock1 is object)
            {
                i = 0;
                if (withBlock1.Schedule112ADtls is object)
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule112AJson.Schedule112ADtlsJson obj in withBlock1.Schedule112ADtls)
                    {
                        if (i >= sprCG112A_Sheet1.RowCount - 1)
                        {
                            var spr = sprCG112A_Sheet1;
                            spr.RowCount += 1;
                        }

                        sprCG112A_Sheet1.Cells[i, 0].Value = obj.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Value = obj.ShareTransferredOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 2].Text = obj.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 3].Text = obj.ShareUnitName;
                        sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(obj.NumSharesUnits);
                        sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(obj.SalePricePerShareUnit);
                        sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(obj.TotSaleValue);
                        sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(obj.CostAcqWithoutIndx);
                        sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(obj.AcquisitionCost);
                        sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(obj.LTCGBeforelower6and11);
                        sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(obj.FairMktValuePerShareunit);
                        sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(obj.TotFairMktValueCapAst);
                        sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(obj.ExpExclCnctTransfer);
                        sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(obj.TotalDeductions);
                        sprCG112A_Sheet1.Cells[i, 14].Text = Conversions.ToString(obj.Balance);
                        i = i + 1;
                    }
                }

                txtSaleValue112A.Text = Conversions.ToString(withBlock1.SaleValue112A);
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(withBlock1.CostAcqWithoutIndx112A);
                txtAcquisitionCost112A.Text = Conversions.ToString(withBlock1.AcquisitionCost112A);
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(withBlock1.LTCGBeforelowerB1B2112A);
                txtFairMktValueCapAst112A.Text = Conversions.ToString(withBlock1.FairMktValueCapAst112A);
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(withBlock1.ExpExclCnctTransfer112A);
                txtDeductions112A.Text = Conversions.ToString(withBlock1.Deductions112A);
                txtBalance112A.Text = Conversions.ToString(withBlock1.Balance112A);
                txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val((object)withBlock1.Balance112ABE));
                txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val((object)withBlock1.Balance112AAE));
                txtTot112A.Text = Conversions.ToString(Conversion.Val((object)withBlock1.TotalBalance112A));
            }

            i = 0;
            var withBlock2 = ITR5.Schedule115AD;
            if (withBlock2 is object)
            {
                if (withBlock2.Schedule115ADDtls is object)
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule115ADJson.Schedule115ADDtlsJson obj in withBlock2.Schedule115ADDtls)
                    {
                        if (i >= sprCG115AD_Sheet1.RowCount - 1)
                        {
                            var spr = sprCG115AD_Sheet1;
                            spr.RowCount += 1;
                        }

                        sprCG115AD_Sheet1.Cells[i, 0].Value = obj.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Value = obj.ShareTransferredOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = obj.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 3].Text = obj.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(obj.NumSharesUnits);
                        sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(obj.SalePricePerShareUnit);
                        sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(obj.TotSaleValue);
                        sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(obj.CostAcqWithoutIndx);
                        sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(obj.AcquisitionCost);
                        sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(obj.LTCGBeforelower6and11);
                        sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(obj.FairMktValuePerShareunit);
                        sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(obj.TotFairMktValueCapAst);
                        sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(obj.ExpExclCnctTransfer);
                        sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(obj.TotalDeductions);
                        sprCG115AD_Sheet1.Cells[i, 14].Text = Conversions.ToString(obj.Balance);
                        i = i + 1;
                    }
                }

                txtSaleValue115AD.Text = Conversions.ToString(withBlock2.SaleValue115AD);
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(withBlock2.CostAcqWithoutIndx115AD);
                txtAcquisitionCost115AD.Text = Conversions.ToString(withBlock2.AcquisitionCost115AD);
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(withBlock2.LTCGBeforelowerB1B2115AD);
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(withBlock2.FairMktValueCapAst115AD);
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(withBlock2.ExpExclCnctTransfer115AD);
                txtDeductions115AD.Text = Conversions.ToString(withBlock2.Deductions115AD);
                txtBalance115AD.Text = Conversions.ToString(withBlock2.Balance115AD);
                txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val((object)withBlock2.Balance115ADBE));
                txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val((object)withBlock2.Balance115ADAE));
                txtTot115AD.Text = Conversions.ToString(Conversion.Val((object)withBlock2.TotalBalance115AD));
            }
        }

        private void ImportSchedule115TD(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (ITR5.Schedule115TD is object)
            {
                txt115TD_1.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.FMVTotTrustInst));
                txt115TD_2.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.LessTotLiaTrustInst));
                txt115TD_3.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.NetValAsst));
                txt115TD_4i.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101));
                txt115TD_4ii.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn));
                txt115TD_4iii.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2));
                txt115TD_4iv.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.FMVTotal));
                txt115TD_5.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.LiabilityRespectofAsset4Above));
                txt115TD_6.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.AccretedIncomeSection115TD));
                txt115TD_7.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.AddIncPay115TDMarginalRate));
                txt115TD_8.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.InterestPayable115TE));
                if (Information.IsDate(ITR5.Schedule115TD.SpecifiedDateUs115TD))
                {
                    txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR5.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
                }

                txt115TD_10.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.AddIncIntstPayb));
                txt115TD_11.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.TaxIntstPaid));
                txt115TD_12.Text = Conversions.ToString(Conversion.Val((object)ITR5.Schedule115TD.NetPaybleRefble));
                i = 0;
                if (ITR5.Schedule115TD.DepositofTaxAccInc is object && ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls is object)
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson obj in ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
                    {
                        if (i > spr115TDPaymentDetails_Sheet1.RowCount - 1)
                        {
                            var spr = spr115TDPaymentDetails_Sheet1;
                            spr.RowCount += 1;
                        }

                        spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = obj.BSRCode;
                        spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = obj.NameBankBranch;
                        if (Information.IsDate(obj.DateDep))
                        {
                            spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(obj.DateDep).ToString("dd/MM/yyyy");
                        }

                        spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val((object)obj.SrlNoOfChaln));
                        spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val((object)obj.Amount));
                        i = i + 1;
                    }
                }
            }
        }
    }
}
