/*
 * Loads a deserialized ITR-6 JSON object into the form's controls. ImportVerification fills the
 * declaration text boxes and the capacity combo. ImportPARTA_QD_OL writes the quantitative item
 * lists into three spread grids and the receipts and payments figures into fixed cells of the
 * sprOL grid. The OL detail items go into the three DataTable fields instead of the grid, and each
 * row is stamped with TPITRMod1's current assessee number and AY. Those tables must already exist
 * with matching columns before the import runs, because NewRow is called on them directly.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
namespace ElveTra
{
    public partial class frmITR6U_25 : Form
{
        /// <summary>
        /// Sale-of-assets detail rows for the OL schedule, filled by ImportPARTA_QD_OL using
        /// columns AssesseeNo, AY, Description, Col1, Col2 and ITRType.
        /// </summary>
        private DataTable dtOL_Sale;

        /// <summary>
        /// Other-receipts detail rows for the OL schedule; same columns as dtOL_Sale plus Col3,
        /// which holds the type of income.
        /// </summary>
        private DataTable dtOL_RecOth;

        /// <summary>
        /// Other-payments detail rows for the OL schedule, with the same columns as dtOL_Sale.
        /// </summary>
        private DataTable dtOL_Payment;
        /// <summary>
        /// Copies the declaration's name, father's name, PAN and place straight into text boxes,
        /// then sets the date and the capacity only when the JSON supplies them.
        /// </summary>
        private void ImportVerification(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtFullName.Text = ITR6.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR6.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR6.Verification.Declaration.AssesseeVerPAN;
            txtVeriPlace.Text = ITR6.Verification.Declaration.Place;
            // With no date in the JSON, mskFormDate keeps whatever text it already had; otherwise
            // the value is converted to a date and shown in day/month/year order.
            if (!Information.IsNothing(ITR6.Verification.Declaration.Date))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR6.Verification.Declaration.Date), "dd/MM/yyyy");
            }

            // Codes MD, DR, OL, RA, PO and AS map in that order to combo indexes 0 to 5; any other
            // code, or null, matches no case and leaves the current selection as it was.
            switch (ITR6.Verification.Declaration.Capacity)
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

        /// <summary>
        /// Fills the trading, raw-material and finished-product grids one item per row starting at
        /// row 0, then fills fixed cells of the OL grid and appends OL detail items to the three
        /// DataTables.
        /// </summary>
        private void ImportPARTA_QD_OL(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short intRow;
            // When PARTA_QD is null, all three quantity grids are skipped and only the OL part can
            // still be filled.
            if (!Information.IsNothing(ITR6.PARTA_QD))
            {
                intRow = 0;
                // The trading list is read only when both the concern and its QuantitDet list are
                // present.
                if (!Information.IsNothing(ITR6.PARTA_QD.TradingConcern) && !Information.IsNothing(ITR6.PARTA_QD.TradingConcern.QuantitDet))
                {
                    foreach (var dtlTradingConcernQD in ITR6.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        // Rows are added one at a time so that a blank row always stays below the
                        // last filled one. Example: with RowCount 3, rows 0 and 1 fit; at intRow 2
                        // the test 2 >= 2 holds, RowCount becomes 4, and row 3 stays empty. Rows
                        // are only ever added here, so rows below the imported items keep any
                        // earlier content.
                        if (intRow >= sprGoodsTraded_Sheet1.RowCount - 1)
                        {
                            sprGoodsTraded_Sheet1.RowCount = (int)(sprGoodsTraded_Sheet1.RowCount + 1);
                        }

                        sprGoodsTraded_Sheet1.Cells[intRow, 0].Text = dtlTradingConcernQD.ItemName;
                        // The unit of measure goes through TPITRMod1.GetSetCode before display
                        // rather than being shown as the raw JSON value.
                        sprGoodsTraded_Sheet1.Cells[intRow, 1].Text = TPITRMod1.GetSetCode(dtlTradingConcernQD.UnitOfMeasure);
                        sprGoodsTraded_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(dtlTradingConcernQD.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(dtlTradingConcernQD.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(dtlTradingConcernQD.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(dtlTradingConcernQD.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(dtlTradingConcernQD.AnyShortExces);
                        // The counter is a short in a checked context, so a list longer than 32767
                        // items throws OverflowException instead of wrapping to a negative row.
                        intRow = checked((short)(intRow + 1));
                    }
                }

                // Reset so the raw-material grid is filled from its first row, independent of how
                // many trading items were written.
                intRow = 0;
                if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern))
                {
                    if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern.RawMaterial))
                    {
                        // Raw-material items fill columns 0 to 9, which include the previous-year
                        // consumption, the finished-product yield and the yield percentage.
                        foreach (var dtlRawMaterialQD in ITR6.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if (intRow >= sprRawmaterial_Sheet1.RowCount - 1)
                            {
                                sprRawmaterial_Sheet1.RowCount = (int)(sprRawmaterial_Sheet1.RowCount + 1);
                            }

                            sprRawmaterial_Sheet1.Cells[intRow, 0].Text = dtlRawMaterialQD.ItemName;
                            sprRawmaterial_Sheet1.Cells[intRow, 1].Text = TPITRMod1.GetSetCode(dtlRawMaterialQD.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(dtlRawMaterialQD.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(dtlRawMaterialQD.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(dtlRawMaterialQD.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(dtlRawMaterialQD.SaleQty);
                            sprRawmaterial_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(dtlRawMaterialQD.ClgStock);
                            sprRawmaterial_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(dtlRawMaterialQD.yldFinisProd);
                            // The yield percentage is stored as a fraction, so a JSON value of 85
                            // is written as 0.85.
                            sprRawmaterial_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(dtlRawMaterialQD.PercentYld / 100d);
                            sprRawmaterial_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(dtlRawMaterialQD.AnyShortExces);
                            intRow = checked((short)(intRow + 1));
                        }
                    }

                    if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern.FinishrByProd))
                    {
                        // The counter is reset inside this check, so finished products also start
                        // at row 0 of their own grid.
                        intRow = 0;
                        foreach (var dtlFinishrByProdQD in ITR6.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if (intRow >= sprFinishedProduct_Sheet1.RowCount - 1)
                            {
                                sprFinishedProduct_Sheet1.RowCount = (int)(sprFinishedProduct_Sheet1.RowCount + 1);

                            }

                            sprFinishedProduct_Sheet1.Cells[intRow, 0].Text = dtlFinishrByProdQD.ItemName;
                            sprFinishedProduct_Sheet1.Cells[intRow, 1].Text = TPITRMod1.GetSetCode(dtlFinishrByProdQD.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(dtlFinishrByProdQD.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(dtlFinishrByProdQD.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(dtlFinishrByProdQD.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(dtlFinishrByProdQD.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(dtlFinishrByProdQD.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(dtlFinishrByProdQD.AnyShortExces);
                            intRow = checked((short)(intRow + 1));
                        }
                    }
                }
            }

            // Amounts go into column 2 at fixed rows: opening balances 1 to 3, receipts 5 to 11,
            // payments 13 to 18 and closing balances 20 to 23; rows 4, 12 and 19 are not written.
            // Conversion.Val turns each amount into a Double.
            if (!Information.IsNothing(ITR6.PARTA_OL))
            {
                sprOL_Sheet1.Cells[1, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInHand);
                sprOL_Sheet1.Cells[2, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInBank);
                sprOL_Sheet1.Cells[3, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.TotalOpenBal);
                sprOL_Sheet1.Cells[5, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Interest);
                sprOL_Sheet1.Cells[6, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Dividend);
                if (!Information.IsNothing(ITR6.PARTA_OL.Receipts.SaleOfAssets))
                {
                    foreach (var dtlSaleOfAssetsDtlsJSon in ITR6.PARTA_OL.Receipts.SaleOfAssets.SaleOfAssetsDtls)
                    {
                        // Each detail item becomes a new row, and the tables are not cleared here,
                        // so importing twice adds the same items again. Description is copied from
                        // the Tag of the sale-of-assets line, cell [7,1], which ties the detail
                        // rows to that grid line.
                        var objRow = dtOL_Sale.NewRow();
                        objRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        objRow["AY"] = TPITRMod1.strAY;
                        objRow["Description"] = sprOL_Sheet1.Cells[7, 1].Tag;
                        objRow["Col1"] = dtlSaleOfAssetsDtlsJSon.OthNatOfInc;
                        objRow["Col2"] = dtlSaleOfAssetsDtlsJSon.OthAmount;
                        objRow["ITRType"] = "ITR-6";
                        dtOL_Sale.Rows.Add(objRow);
                    }
                }

                // The total is taken from the JSON as given, not summed from the detail rows just
                // added.
                sprOL_Sheet1.Cells[7, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalSaleofAssets);
                sprOL_Sheet1.Cells[8, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.RlznDuesDebtors);
                if (!Information.IsNothing(ITR6.PARTA_OL.Receipts.OthersIncRec))
                {
                    foreach (var dtlOthersIncDtlOLJSon in ITR6.PARTA_OL.Receipts.OthersIncRec.OthersIncDtls)
                    {
                        // Other-receipt rows use the Tag of cell [9,1] as Description and also
                        // keep the income type in Col3.
                        var objRow = dtOL_RecOth.NewRow();
                        objRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        objRow["AY"] = TPITRMod1.strAY;
                        objRow["Description"] = sprOL_Sheet1.Cells[9, 1].Tag;
                        objRow["Col1"] = dtlOthersIncDtlOLJSon.OthNatOfInc;
                        objRow["Col2"] = dtlOthersIncDtlOLJSon.OthAmount;
                        objRow["Col3"] = dtlOthersIncDtlOLJSon.TypeOfIncome;
                        objRow["ITRType"] = "ITR-6";
                        dtOL_RecOth.Rows.Add(objRow);

                    }
                }

                // Totals for other receipts, all receipts and opening balance plus receipts are
                // copied as supplied, like every other figure in this grid.
                sprOL_Sheet1.Cells[9, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotOthersReceiptsOnly);
                sprOL_Sheet1.Cells[10, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalOfReceipts);
                sprOL_Sheet1.Cells[11, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalOpenReceipts);
                sprOL_Sheet1.Cells[13, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentSecuredloan);
                sprOL_Sheet1.Cells[14, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentUnsecuredloan);
                sprOL_Sheet1.Cells[15, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentCreditors);
                sprOL_Sheet1.Cells[16, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.Commission);
                if (!Information.IsNothing(ITR6.PARTA_OL.Payments.OthersPayments))
                {
                    foreach (var dtlOthersPaymentsDtlsJSon in ITR6.PARTA_OL.Payments.OthersPayments.OthersPaymentsDtls)
                    {
                        var objRow = dtOL_Payment.NewRow();
                        objRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        objRow["AY"] = TPITRMod1.strAY;
                        // Payment detail rows take their Description from the Tag of the
                        // other-payments line, cell [17,1].
                        objRow["Description"] = sprOL_Sheet1.Cells[17, 1].Tag;
                        objRow["Col1"] = dtlOthersPaymentsDtlsJSon.OthNatOfInc;
                        objRow["Col2"] = dtlOthersPaymentsDtlsJSon.OthAmount;
                        objRow["ITRType"] = "ITR-6";
                        dtOL_Payment.Rows.Add(objRow);
                    }
                }

                sprOL_Sheet1.Cells[17, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalOthersPayments);
                sprOL_Sheet1.Cells[18, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalPayments);
                // ClosingStock supplies the closing cash-in-hand, cash-at-bank and total balance
                // for rows 20 to 22. Row 23 takes TotalClPaymnts.
                sprOL_Sheet1.Cells[20, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInHand);
                sprOL_Sheet1.Cells[21, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInBank);
                sprOL_Sheet1.Cells[22, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.TotalClBal);
                sprOL_Sheet1.Cells[23, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalClPaymnts);
            }
        }
    }
}
