using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {

        private void ImportVerification(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtFullName.Text = ITR6.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR6.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR6.Verification.Declaration.AssesseeVerPAN;
            txtVeriPlace.Text = ITR6.Verification.Declaration.Place;
            if (!Information.IsNothing(ITR6.Verification.Declaration.Date))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR6.Verification.Declaration.Date), "dd/MM/yyyy");
            }

            string _Capacity = ITR6.Verification.Declaration.Capacity;
            if (Operators.CompareString(_Capacity, "MD", false) == 0)
            {
                cboCapacity.SelectedIndex = 0;
            }
            else if (Operators.CompareString(_Capacity, "DR", false) == 0)
            {
                cboCapacity.SelectedIndex = 1;
            }
            else if (Operators.CompareString(_Capacity, "OL", false) == 0)
            {
                cboCapacity.SelectedIndex = 2;
            }
            else if (Operators.CompareString(_Capacity, "RA", false) == 0)
            {
                cboCapacity.SelectedIndex = 3;
            }
            else if (Operators.CompareString(_Capacity, "PO", false) == 0)
            {
                cboCapacity.SelectedIndex = 4;
            }
            else if (Operators.CompareString(_Capacity, "AS", false) == 0)
            {
                cboCapacity.SelectedIndex = 5;
            }
        }

        enum OLBalance
        {
            CashInHand = 1,
            CashInBank = 2,
            TotalOpenBal = 3
        }
        enum OLReceipts
        {
            Interest = 5,
            Dividend = 6,
            SaleOfAssets = 7,
            TotalSaleofAssets = 7,
            RlznDuesDebtors = 8,
            OthersIncRec = 9,
            TotOthersReceiptsOnly = 9,
            TotalOfReceipts = 10,
            TotalOpenReceipts = 11
        }
        enum OLPayments
        {
            RepaymentSecuredloan = 13,
            RepaymentUnsecuredloan = 14,
            RepaymentCreditors = 15,
            Commission = 16,
            OthersPayments = 17,
            TotalOthersPayments = 17,
            TotalPayments = 18
        }
        enum OLClosing
        {
            CashInHand = 20,
            CashInBank = 21,
            TotalClBal = 22,
            TotalClPaymnts = 23
        }

        private DataTable dtOL_Sale;
        private DataTable dtOL_RecOth;
        private DataTable dtOL_Payment;
        private void ImportPARTA_QD_OL(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short I;
            if (!Information.IsNothing(ITR6.PARTA_QD))
            {
                I = 0;
                if (!Information.IsNothing(ITR6.PARTA_QD.TradingConcern) && !Information.IsNothing(ITR6.PARTA_QD.TradingConcern.QuantitDet))
                {
                    foreach (var obj in ITR6.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        if (I >= sprGoodsTraded_Sheet1.RowCount - 1)
                            sprGoodsTraded_Sheet1.RowCount += 1;
                        sprGoodsTraded_Sheet1.Cells[I, 0].Text = obj.ItemName;
                        sprGoodsTraded_Sheet1.Cells[I, 1].Text = TPITRMod1.GetSetCode(obj.UnitOfMeasure);
                        sprGoodsTraded_Sheet1.Cells[I, 2].Text = Conversions.ToString(obj.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[I, 3].Text = Conversions.ToString(obj.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[I, 4].Text = Conversions.ToString(obj.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[I, 5].Text = Conversions.ToString(obj.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[I, 6].Text = Conversions.ToString(obj.AnyShortExces);
                        I += 1;
                    }
                }

                I = 0;
                if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern))
                {
                    if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern.RawMaterial))
                    {
                        foreach (var obj in ITR6.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if (I >= sprRawmaterial_Sheet1.RowCount - 1)
                                sprRawmaterial_Sheet1.RowCount += 1;
                            sprRawmaterial_Sheet1.Cells[I, 0].Text = obj.ItemName;
                            sprRawmaterial_Sheet1.Cells[I, 1].Text = TPITRMod1.GetSetCode(obj.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[I, 2].Text = Conversions.ToString(obj.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[I, 3].Text = Conversions.ToString(obj.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[I, 4].Text = Conversions.ToString(obj.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[I, 5].Text = Conversions.ToString(obj.SaleQty);
                            sprRawmaterial_Sheet1.Cells[I, 6].Text = Conversions.ToString(obj.ClgStock);
                            sprRawmaterial_Sheet1.Cells[I, 7].Text = Conversions.ToString(obj.yldFinisProd);
                            sprRawmaterial_Sheet1.Cells[I, 8].Text = Conversions.ToString(obj.PercentYld / 100d);
                            sprRawmaterial_Sheet1.Cells[I, 9].Text = Conversions.ToString(obj.AnyShortExces);
                            I += 1;
                        }
                    }

                    if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern.FinishrByProd))
                    {
                        I = 0;
                        foreach (var obj in ITR6.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if (I >= sprFinishedProduct_Sheet1.RowCount - 1)
                                sprFinishedProduct_Sheet1.RowCount += 1;
                            sprFinishedProduct_Sheet1.Cells[I, 0].Text = obj.ItemName;
                            sprFinishedProduct_Sheet1.Cells[I, 1].Text = TPITRMod1.GetSetCode(obj.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[I, 2].Text = Conversions.ToString(obj.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[I, 3].Text = Conversions.ToString(obj.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[I, 4].Text = Conversions.ToString(obj.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[I, 5].Text = Conversions.ToString(obj.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[I, 6].Text = Conversions.ToString(obj.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[I, 7].Text = Conversions.ToString(obj.AnyShortExces);
                            I += 1;
                        }
                    }
                }
            }

            if (!Information.IsNothing(ITR6.PARTA_OL))
            {
                sprOL_Sheet1.Cells[(int)OLBalance.CashInHand, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInHand);
                sprOL_Sheet1.Cells[(int)OLBalance.CashInBank, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInBank);
                sprOL_Sheet1.Cells[(int)OLBalance.TotalOpenBal, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.TotalOpenBal);

                sprOL_Sheet1.Cells[(int)OLReceipts.Interest, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Interest);
                sprOL_Sheet1.Cells[(int)OLReceipts.Dividend, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Dividend);

                if (!Information.IsNothing(ITR6.PARTA_OL.Receipts.SaleOfAssets))
                {
                    foreach (var obj in ITR6.PARTA_OL.Receipts.SaleOfAssets.SaleOfAssetsDtls)
                    {
                        var rowSale = dtOL_Sale.NewRow();

                        rowSale["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        rowSale["AY"] = TPITRMod1.strAY;
                        rowSale["Description"] = sprOL_Sheet1.Cells[(int)OLReceipts.SaleOfAssets, 1].Tag;
                        rowSale["Col1"] = obj.OthNatOfInc;
                        rowSale["Col2"] = obj.OthAmount;
                        rowSale["ITRType"] = "ITR-6";

                        dtOL_Sale.Rows.Add(rowSale);

                    }
                }

                sprOL_Sheet1.Cells[(int)OLReceipts.TotalSaleofAssets, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalSaleofAssets);
                sprOL_Sheet1.Cells[(int)OLReceipts.RlznDuesDebtors, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.RlznDuesDebtors);

                if (!Information.IsNothing(ITR6.PARTA_OL.Receipts.OthersIncRec))
                {
                    foreach (var obj in ITR6.PARTA_OL.Receipts.OthersIncRec.OthersIncDtls)
                    {
                        var rowRecOth = dtOL_RecOth.NewRow();

                        rowRecOth["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        rowRecOth["AY"] = TPITRMod1.strAY;
                        rowRecOth["Description"] = sprOL_Sheet1.Cells[(int)OLReceipts.OthersIncRec, 1].Tag;
                        rowRecOth["Col1"] = obj.OthNatOfInc;
                        rowRecOth["Col2"] = obj.OthAmount;
                        rowRecOth["Col3"] = obj.TypeOfIncome;
                        rowRecOth["ITRType"] = "ITR-6";

                        dtOL_RecOth.Rows.Add(rowRecOth);

                    }
                }


                sprOL_Sheet1.Cells[(int)OLReceipts.TotOthersReceiptsOnly, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotOthersReceiptsOnly);
                sprOL_Sheet1.Cells[(int)OLReceipts.TotalOfReceipts, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalOfReceipts);
                sprOL_Sheet1.Cells[(int)OLReceipts.TotalOpenReceipts, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalOpenReceipts);

                sprOL_Sheet1.Cells[(int)OLPayments.RepaymentSecuredloan, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentSecuredloan);
                sprOL_Sheet1.Cells[(int)OLPayments.RepaymentUnsecuredloan, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentUnsecuredloan);
                sprOL_Sheet1.Cells[(int)OLPayments.RepaymentCreditors, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentCreditors);
                sprOL_Sheet1.Cells[(int)OLPayments.Commission, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.Commission);

                if (!Information.IsNothing(ITR6.PARTA_OL.Payments.OthersPayments))
                {
                    foreach (var obj in ITR6.PARTA_OL.Payments.OthersPayments.OthersPaymentsDtls)
                    {
                        var rowPay = dtOL_Payment.NewRow();
                        rowPay["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        rowPay["AY"] = TPITRMod1.strAY;
                        rowPay["Description"] = sprOL_Sheet1.Cells[(int)OLPayments.OthersPayments, 1].Tag;
                        rowPay["Col1"] = obj.OthNatOfInc;
                        rowPay["Col2"] = obj.OthAmount;
                        rowPay["ITRType"] = "ITR-6";

                        dtOL_Payment.Rows.Add(rowPay);
                    }
                }

                sprOL_Sheet1.Cells[(int)OLPayments.TotalOthersPayments, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalOthersPayments);
                sprOL_Sheet1.Cells[(int)OLPayments.TotalPayments, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalPayments);

                sprOL_Sheet1.Cells[(int)OLClosing.CashInHand, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInHand);
                sprOL_Sheet1.Cells[(int)OLClosing.CashInBank, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInBank);
                sprOL_Sheet1.Cells[(int)OLClosing.TotalClBal, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.TotalClBal);
                sprOL_Sheet1.Cells[(int)OLClosing.TotalClPaymnts, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalClPaymnts);
            }
        }
    }

}
