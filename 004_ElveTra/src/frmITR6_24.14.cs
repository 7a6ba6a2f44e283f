/*
 * Copies an ITR-6 return object, already parsed from JSON, into this form's spreadsheet grids,
 * data tables and input controls. ImportPARTA_QD_OL writes the quantitative details into three
 * item grids: traded goods, raw material and finished products. It then writes the PARTA_OL
 * amounts into fixed cells of the OL sheet and appends the itemised receipts and payments to three
 * data tables. Each appended row is stamped with the assessee number, the assessment year and the
 * "ITR-6" type. ImportVerification fills the verification text boxes and date, and turns the
 * capacity code into a combo box position. Both methods take the return by ref but only read from
 * it.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24
    {
        /// <summary>
        /// Each section is skipped when its object is null. The row counter restarts at zero for
        /// each grid, so every list begins in row 0. Existing cells are overwritten rather than
        /// cleared first, so rows from an earlier, longer import can remain below the new data.
        /// </summary>
        private void ImportPARTA_QD_OL(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The row index is a short, and each increment goes through Convert.ToInt16, so a list
            // longer than 32767 items would make that conversion throw OverflowException.
            short n;
            // Alias that is used only to grow whichever sheet is being filled.
            FarPoint.Win.Spread.SheetView objSheet;
            if (!ReferenceEquals(ITR6.PARTA_QD, null))
            {
                // Trading Concern
                n = 0;
                if (!ReferenceEquals(ITR6.PARTA_QD.TradingConcern, null))
                {
                    if (!ReferenceEquals(ITR6.PARTA_QD.TradingConcern.QuantitDet, null))
                    {
                        foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_QDJSon.TradingConcernJSon.TradingConcernQDJSon objqdItem in ITR6.PARTA_QD.TradingConcern.QuantitDet)
                        {
                            // The sheet grows once the index reaches RowCount - 1, so one spare
                            // row always stays below the last item written. With RowCount 5, items
                            // 0 to 3 fit as they are. At n = 4 the count becomes 6 before row 4 is
                            // written, which leaves row 5 empty.
                            if (n >= sprGoodsTraded_Sheet1.RowCount - 1)
                            {
                                objSheet = sprGoodsTraded_Sheet1;
                                objSheet.RowCount = objSheet.RowCount + 1;
                            }

                            // Column layout for traded goods: name, unit, opening stock,
                            // purchases, sales, closing stock, shortage or excess.
                            sprGoodsTraded_Sheet1.Cells[n, 0].Text = objqdItem.ItemName;
                            // The unit of measure is passed through TPITRMod1.GetSetCode before it
                            // is shown, instead of being copied as it stands.
                            sprGoodsTraded_Sheet1.Cells[n, 1].Text = TPITRMod1.GetSetCode(objqdItem.UnitOfMeasure);
                            // Numeric quantities are written as text through Conversions.ToString.
                            sprGoodsTraded_Sheet1.Cells[n, 2].Text = Conversions.ToString(objqdItem.OpeningStock);
                            sprGoodsTraded_Sheet1.Cells[n, 3].Text = Conversions.ToString(objqdItem.PurchaseQty);
                            sprGoodsTraded_Sheet1.Cells[n, 4].Text = Conversions.ToString(objqdItem.SaleQty);
                            sprGoodsTraded_Sheet1.Cells[n, 5].Text = Conversions.ToString(objqdItem.ClgStock);
                            sprGoodsTraded_Sheet1.Cells[n, 6].Text = Conversions.ToString(objqdItem.AnyShortExces);
                            n = Convert.ToInt16(n + 1);
                        }
                    }
                }

                // Manufcturing Concern
                n = 0;
                // Raw material and finished products sit under the same manufacturing object, so
                // both lists are skipped when it is null.
                if (!ReferenceEquals(ITR6.PARTA_QD.ManfactrConcern, null))
                {
                    if (!ReferenceEquals(ITR6.PARTA_QD.ManfactrConcern.RawMaterial, null))
                    {
                        // The raw material grid has ten columns, because it adds previous-year
                        // consumption, yield of finished products and yield percent to the
                        // traded-goods layout.
                        foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_QDJSon.ManfactrConcernJSon.RawMaterialJSon.RawMaterialQDJson objqdItem in ITR6.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if (n >= sprRawmaterial_Sheet1.RowCount - 1)
                            {
                                objSheet = sprRawmaterial_Sheet1;
                                objSheet.RowCount = objSheet.RowCount + 1;
                            }

                            sprRawmaterial_Sheet1.Cells[n, 0].Text = objqdItem.ItemName;
                            sprRawmaterial_Sheet1.Cells[n, 1].Text = TPITRMod1.GetSetCode(objqdItem.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[n, 2].Text = Conversions.ToString(objqdItem.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[n, 3].Text = Conversions.ToString(objqdItem.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[n, 4].Text = Conversions.ToString(objqdItem.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[n, 5].Text = Conversions.ToString(objqdItem.SaleQty);
                            sprRawmaterial_Sheet1.Cells[n, 6].Text = Conversions.ToString(objqdItem.ClgStock);
                            sprRawmaterial_Sheet1.Cells[n, 7].Text = Conversions.ToString(objqdItem.yldFinisProd);
                            // The yield percent is divided by 100 before display, so 85 is written
                            // as 0.85.
                            sprRawmaterial_Sheet1.Cells[n, 8].Text = Conversions.ToString(objqdItem.PercentYld / (double)100);
                            sprRawmaterial_Sheet1.Cells[n, 9].Text = Conversions.ToString(objqdItem.AnyShortExces);
                            n = Convert.ToInt16(n + 1);
                        }
                    }

                    if (!ReferenceEquals(ITR6.PARTA_QD.ManfactrConcern.FinishrByProd, null))
                    {
                        // The counter resets here, so finished products also start at row 0 of
                        // their own sheet.
                        n = 0;
                        foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_QDJSon.ManfactrConcernJSon.FinishrByProdJSon.FinishrByProdQDJson objqdItem in ITR6.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if (n >= sprFinishedProduct_Sheet1.RowCount - 1)
                            {
                                objSheet = sprFinishedProduct_Sheet1;
                                objSheet.RowCount = objSheet.RowCount + 1;
                            }

                            // The finished product grid has eight columns, and puts previous-year
                            // manufacture between purchases and sales.
                            sprFinishedProduct_Sheet1.Cells[n, 0].Text = objqdItem.ItemName;
                            sprFinishedProduct_Sheet1.Cells[n, 1].Text = TPITRMod1.GetSetCode(objqdItem.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[n, 2].Text = Conversions.ToString(objqdItem.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[n, 3].Text = Conversions.ToString(objqdItem.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[n, 4].Text = Conversions.ToString(objqdItem.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[n, 5].Text = Conversions.ToString(objqdItem.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[n, 6].Text = Conversions.ToString(objqdItem.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[n, 7].Text = Conversions.ToString(objqdItem.AnyShortExces);
                            n = Convert.ToInt16(n + 1);
                        }
                    }
                }
            }

            // The OL amounts go into column 2 at fixed row positions, and rows 0, 4, 12 and 19 are
            // left alone. Conversion.Val turns each value into a double, and text that does not
            // start with a number becomes 0.
            if (!ReferenceEquals(ITR6.PARTA_OL, null))
            {
                sprOL_Sheet1.Cells[1, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInHand);
                sprOL_Sheet1.Cells[2, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInBank);
                sprOL_Sheet1.Cells[3, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.TotalOpenBal);
                sprOL_Sheet1.Cells[5, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Interest);
                sprOL_Sheet1.Cells[6, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Dividend);
                if (!ReferenceEquals(ITR6.PARTA_OL.Receipts.SaleOfAssets, null))
                {
                    // Each sale-of-assets detail becomes a new row in dtOL_Sale. The row's
                    // Description is the Tag of the label cell in row 7, which ties the detail
                    // rows to that summary line. Rows are only appended, and the table is not
                    // cleared here.
                    foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ReceiptsJSon.SaleOfAssetsJSon.SaleOfAssetsDtlsJSon objSaleofAs in ITR6.PARTA_OL.Receipts.SaleOfAssets.SaleOfAssetsDtls)
                    {
                        DataRow dRow = dtOL_Sale.NewRow();
                        dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["Description"] = sprOL_Sheet1.Cells[7, 1].Tag;
                        dRow["Col1"] = objSaleofAs.OthNatOfInc;
                        dRow["Col2"] = objSaleofAs.OthAmount;
                        dRow["ITRType"] = "ITR-6";
                        dtOL_Sale.Rows.Add(dRow);
                    }
                }

                // The total comes straight from the return and is not computed from the detail
                // rows added above.
                sprOL_Sheet1.Cells[7, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalSaleofAssets);
                sprOL_Sheet1.Cells[8, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.RlznDuesDebtors);
                if (!ReferenceEquals(ITR6.PARTA_OL.Receipts.OthersIncRec, null))
                {
                    // Other receipts carry a third value, the type of income, in Col3. They are
                    // linked to the summary line through the Tag of row 9.
                    foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.OthersIncDtlOL objInc in ITR6.PARTA_OL.Receipts.OthersIncRec.OthersIncDtls)
                    {
                        DataRow dRow = dtOL_RecOth.NewRow();
                        dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["Description"] = sprOL_Sheet1.Cells[9, 1].Tag;
                        dRow["Col1"] = objInc.OthNatOfInc;
                        dRow["Col2"] = objInc.OthAmount;
                        dRow["Col3"] = objInc.TypeOfIncome;
                        dRow["ITRType"] = "ITR-6";
                        dtOL_RecOth.Rows.Add(dRow);
                    }
                }

                // Row 9 takes the total of the other receipts only. Row 10 takes the total of all
                // receipts, and row 11 takes opening balance plus receipts.
                sprOL_Sheet1.Cells[9, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotOthersReceiptsOnly);
                sprOL_Sheet1.Cells[10, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalOfReceipts);
                sprOL_Sheet1.Cells[11, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalOpenReceipts);
                sprOL_Sheet1.Cells[13, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentSecuredloan);
                sprOL_Sheet1.Cells[14, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentUnsecuredloan);
                sprOL_Sheet1.Cells[15, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentCreditors);
                sprOL_Sheet1.Cells[16, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.Commission);
                if (!ReferenceEquals(ITR6.PARTA_OL.Payments.OthersPayments, null))
                {
                    // Other payments are linked to the summary line through the Tag of row 17, and
                    // they fill only Col1 and Col2.
                    foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.OthersPaymentsDtlsJSon objPayments in ITR6.PARTA_OL.Payments.OthersPayments.OthersPaymentsDtls)
                    {
                        DataRow dRow = dtOL_Payment.NewRow();
                        dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["Description"] = sprOL_Sheet1.Cells[17, 1].Tag;
                        dRow["Col1"] = objPayments.OthNatOfInc;
                        dRow["Col2"] = objPayments.OthAmount;
                        dRow["ITRType"] = "ITR-6";
                        dtOL_Payment.Rows.Add(dRow);
                    }
                }

                sprOL_Sheet1.Cells[17, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalOthersPayments);
                sprOL_Sheet1.Cells[18, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalPayments);
                // Rows 20 to 22 hold the closing cash balances. Row 23 takes the total of closing
                // balance and payments, as the return gives it.
                sprOL_Sheet1.Cells[20, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInHand);
                sprOL_Sheet1.Cells[21, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInBank);
                sprOL_Sheet1.Cells[22, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.TotalClBal);
                sprOL_Sheet1.Cells[23, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalClPaymnts);
            }
        }

        /// <summary>
        /// Reads Verification.Declaration without any null check, so callers need both objects
        /// present. Only the date and the capacity code are guarded.
        /// </summary>
        private void ImportVerification(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtFullName.Text = ITR6.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR6.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR6.Verification.Declaration.AssesseeVerPAN;
            txtVeriPlace.Text = ITR6.Verification.Declaration.Place;
            // The date is skipped when null. Otherwise it is converted with Conversions.ToDate and
            // written into the masked box as dd/MM/yyyy.
            if (!Information.IsNothing(ITR6.Verification.Declaration.Date))
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR6.Verification.Declaration.Date), "dd/MM/yyyy");
            // A null capacity becomes an empty string and matches no case. Unknown codes also
            // leave the combo selection unchanged. The indexes 0 to 5 must follow the order of the
            // combo's items: MD, DR, OL, RA, PO, AS.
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
    }
}
