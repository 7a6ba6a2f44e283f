using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void ImportVerification(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtFullName.Text = ITR6.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR6.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR6.Verification.Declaration.AssesseeVerPAN;
            txtVeriPlace.Text = ITR6.Verification.Declaration.Place;

            if (!(Information.IsNothing(ITR6.Verification.Declaration.Date)))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR6.Verification.Declaration.Date), "dd/MM/yyyy");
            }

            switch (ITR6.Verification.Declaration.Capacity ?? "")
            {
                case "MD":
                    {
                        cboCapacity.SelectedIndex = 0;
                        break;
                    }

                case "DR":
                    {
                        cboCapacity.SelectedIndex = 1;
                        break;
                    }

                case "OL":
                    {
                        cboCapacity.SelectedIndex = 2;
                        break;
                    }

                case "RA":
                    {
                        cboCapacity.SelectedIndex = 3;
                        break;
                    }

                case "PO":
                    {
                        cboCapacity.SelectedIndex = 4;
                        break;
                    }

                case "AS":
                    {
                        cboCapacity.SelectedIndex = 5;
                        break;
                    }
            }
        }

        private void ImportPARTA_QD_OL(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short i;

            if ((ITR6.PARTA_QD != null))
            {
                i = 0;
                if (!(ITR6.PARTA_QD.TradingConcern == null) && !(ITR6.PARTA_QD.TradingConcern.QuantitDet == null))
                {
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_QDJSon.TradingConcernJSon.TradingConcernQDJSon r in ITR6.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        if (i >= sprGoodsTraded_Sheet1.RowCount - 1)
                            sprGoodsTraded_Sheet1.RowCount += 1;
                        sprGoodsTraded_Sheet1.Cells[i, 0].Text = r.ItemName;
                        sprGoodsTraded_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(r.UnitOfMeasure);
                        sprGoodsTraded_Sheet1.Cells[i, 2].Text = Conversions.ToString(r.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[i, 3].Text = Conversions.ToString(r.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[i, 4].Text = Conversions.ToString(r.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[i, 5].Text = Conversions.ToString(r.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[i, 6].Text = Conversions.ToString(r.AnyShortExces);
                        i += 1;
                    }
                }

                i = 0;
                if ((ITR6.PARTA_QD.ManfactrConcern != null))
                {

                    if (!(ITR6.PARTA_QD.ManfactrConcern.RawMaterial == null))
                    {
                        foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_QDJSon.ManfactrConcernJSon.RawMaterialJSon.RawMaterialQDJson r in ITR6.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if (i >= sprRawmaterial_Sheet1.RowCount - 1)
                                sprRawmaterial_Sheet1.RowCount += 1;
                            sprRawmaterial_Sheet1.Cells[i, 0].Text = r.ItemName;
                            sprRawmaterial_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(r.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[i, 2].Text = Conversions.ToString(r.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[i, 3].Text = Conversions.ToString(r.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[i, 4].Text = Conversions.ToString(r.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[i, 5].Text = Conversions.ToString(r.SaleQty);
                            sprRawmaterial_Sheet1.Cells[i, 6].Text = Conversions.ToString(r.ClgStock);
                            sprRawmaterial_Sheet1.Cells[i, 7].Text = Conversions.ToString(r.yldFinisProd);
                            sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(r.PercentYld / 100d);
                            sprRawmaterial_Sheet1.Cells[i, 9].Text = Conversions.ToString(r.AnyShortExces);
                            i += 1;
                        }
                    }

                    if (!(ITR6.PARTA_QD.ManfactrConcern.FinishrByProd == null))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_QDJSon.ManfactrConcernJSon.FinishrByProdJSon.FinishrByProdQDJson r in ITR6.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if (i >= sprFinishedProduct_Sheet1.RowCount - 1)
                                sprFinishedProduct_Sheet1.RowCount += 1;
                            sprFinishedProduct_Sheet1.Cells[i, 0].Text = r.ItemName;
                            sprFinishedProduct_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(r.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[i, 2].Text = Conversions.ToString(r.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[i, 3].Text = Conversions.ToString(r.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[i, 4].Text = Conversions.ToString(r.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[i, 5].Text = Conversions.ToString(r.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[i, 6].Text = Conversions.ToString(r.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[i, 7].Text = Conversions.ToString(r.AnyShortExces);
                            i += 1;
                        }
                    }
                }
            }


            if ((ITR6.PARTA_OL != null))
            {
                sprOL_Sheet1.Cells[1, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInHand);
                sprOL_Sheet1.Cells[2, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInBank);
                sprOL_Sheet1.Cells[3, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.TotalOpenBal);
                sprOL_Sheet1.Cells[5, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Interest);
                sprOL_Sheet1.Cells[6, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Dividend);
                if (!(ITR6.PARTA_OL.Receipts.SaleOfAssets == null))
                {
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ReceiptsJSon.SaleOfAssetsJSon.SaleOfAssetsDtlsJSon SaleOfAssetsDtls in ITR6.PARTA_OL.Receipts.SaleOfAssets.SaleOfAssetsDtls)
                    {
                        System.Data.DataRow Rentrow = dtOL_Sale.NewRow();
                        Rentrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        Rentrow["AY"] = TPITRMod1.strAY;
                        Rentrow["Description"] = sprOL_Sheet1.Cells[7, 1].Tag;
                        Rentrow["Col1"] = SaleOfAssetsDtls.OthNatOfInc;
                        Rentrow["Col2"] = SaleOfAssetsDtls.OthAmount;
                        Rentrow["ITRType"] = "ITR-6";
                        dtOL_Sale.Rows.Add(Rentrow);
                    }
                }

                sprOL_Sheet1.Cells[7, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalSaleofAssets);
                sprOL_Sheet1.Cells[8, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.RlznDuesDebtors);
                if (!(ITR6.PARTA_OL.Receipts.OthersIncRec == null))
                {
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.OthersIncDtlOL OthersIncDtls in ITR6.PARTA_OL.Receipts.OthersIncRec.OthersIncDtls)
                    {
                        System.Data.DataRow Rentrow = dtOL_RecOth.NewRow();
                        Rentrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        Rentrow["AY"] = TPITRMod1.strAY;
                        Rentrow["Description"] = sprOL_Sheet1.Cells[9, 1].Tag;
                        Rentrow["Col1"] = OthersIncDtls.OthNatOfInc;
                        Rentrow["Col2"] = OthersIncDtls.OthAmount;
                        Rentrow["Col3"] = OthersIncDtls.TypeOfIncome;
                        Rentrow["ITRType"] = "ITR-6";
                        dtOL_RecOth.Rows.Add(Rentrow);
                    }
                }

                sprOL_Sheet1.Cells[9, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotOthersReceiptsOnly);
                sprOL_Sheet1.Cells[10, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalOfReceipts);
                sprOL_Sheet1.Cells[11, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalOpenReceipts);
                sprOL_Sheet1.Cells[13, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentSecuredloan);
                sprOL_Sheet1.Cells[14, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentUnsecuredloan);
                sprOL_Sheet1.Cells[15, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentCreditors);
                sprOL_Sheet1.Cells[16, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.Commission);
                if (!(ITR6.PARTA_OL.Payments.OthersPayments == null))
                {
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.OthersPaymentsDtlsJSon OthersPaymentsDtls in ITR6.PARTA_OL.Payments.OthersPayments.OthersPaymentsDtls)
                    {
                        System.Data.DataRow Rentrow = dtOL_Payment.NewRow();
                        Rentrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        Rentrow["AY"] = TPITRMod1.strAY;
                        Rentrow["Description"] = sprOL_Sheet1.Cells[17, 1].Tag;
                        Rentrow["Col1"] = OthersPaymentsDtls.OthNatOfInc;
                        Rentrow["Col2"] = OthersPaymentsDtls.OthAmount;
                        Rentrow["ITRType"] = "ITR-6";
                        dtOL_Payment.Rows.Add(Rentrow);
                    }
                }

                sprOL_Sheet1.Cells[17, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalOthersPayments);
                sprOL_Sheet1.Cells[18, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalPayments);
                sprOL_Sheet1.Cells[20, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInHand);
                sprOL_Sheet1.Cells[21, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInBank);
                sprOL_Sheet1.Cells[22, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.TotalClBal);
                sprOL_Sheet1.Cells[23, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalClPaymnts);
            }
        }
    }
}
