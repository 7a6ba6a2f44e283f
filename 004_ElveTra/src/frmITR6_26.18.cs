/*
 * Copies a loaded ITR-6 return object back into this form's controls. The verification declaration
 * goes into text boxes, a date mask and a capacity combo. The quantitative-details lists go into
 * three goods grids. The cash receipts-and-payments section goes into fixed cells of the OL grid
 * and three detail DataTables. Both import methods take the same root object by reference and only
 * read from it, so neither depends on the other having run first. Detail rows are stamped with
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so those values must be set before the import runs.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITR26Json = BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_QDJSon;
using ITR6Json = BriteRex.API21.ITR6_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Fills the verification block straight from ITR6.Verification.Declaration, overwriting
        /// whatever the name, father's name, PAN and place boxes held before.
        /// </summary>
        private void ImportVerification(ref ITR6Json.ITR6JSon ITR6)
        {
            txtFullName.Text = ITR6.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR6.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR6.Verification.Declaration.AssesseeVerPAN;
            txtVeriPlace.Text = ITR6.Verification.Declaration.Place;
            // When Date is null the masked box keeps its previous text. Otherwise the value goes
            // through Conversions.ToDate and is shown as two-digit day, two-digit month and
            // four-digit year.
            if(!Information.IsNothing(ITR6.Verification.Declaration.Date))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR6.Verification.Declaration.Date), "dd/MM/yyyy");
            }          

            // Each capacity code maps to a fixed combo position from 0 to 5, so the combo's item
            // order must match this table. A null code becomes "", which, like any unlisted code,
            // matches no case and leaves the current selection unchanged.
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

        /// <summary>
        /// Loads the quantitative-details grids and then the OL receipts-and-payments section. The
        /// two blocks are independent, and either is skipped when its part of the object is null.
        /// </summary>
        private void ImportPARTA_QD_OL(ref ITR6Json.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.PARTA_QD))
            {

                // The row counter is a short and is incremented in checked arithmetic, so a list
                // longer than 32767 items throws OverflowException.
                short lineNo = 0;

                if (!Information.IsNothing(ITR6.PARTA_QD.TradingConcern) && !Information.IsNothing(ITR6.PARTA_QD.TradingConcern.QuantitDet))
                {
                    foreach (ITR26Json.TradingConcernJSon.TradingConcernQDJSon gltradJSon in ITR6.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        // The sheet grows by one row whenever the next write index reaches its
                        // last row. For example, with 3 rows, writing index 2 first raises
                        // RowCount to 4, leaving row 3 empty below the data. This holds as long as
                        // the sheet starts with at least one row.
                        if (lineNo >= checked(sprGoodsTraded_Sheet1.RowCount - 1))
                        {
                            sprGoodsTraded_Sheet1.RowCount = checked(sprGoodsTraded_Sheet1.RowCount + 1);
                        }

                        sprGoodsTraded_Sheet1.Cells[(int)lineNo, 0].Text = gltradJSon.ItemName;
                        // The unit of measure is not shown as stored; it passes through
                        // TPITRMod1.GetSetCode before being placed in column 1.
                        sprGoodsTraded_Sheet1.Cells[(int)lineNo, 1].Text = TPITRMod1.GetSetCode(gltradJSon.UnitOfMeasure);
                        sprGoodsTraded_Sheet1.Cells[(int)lineNo, 2].Text = Conversions.ToString(gltradJSon.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[(int)lineNo, 3].Text = Conversions.ToString(gltradJSon.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[(int)lineNo, 4].Text = Conversions.ToString(gltradJSon.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[(int)lineNo, 5].Text = Conversions.ToString(gltradJSon.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[(int)lineNo, 6].Text = Conversions.ToString(gltradJSon.AnyShortExces);
                        lineNo = checked((short)(lineNo + 1));
                    }
                }

                // Resets the counter so the raw-material grid fills from its first row,
                // independently of how many trading rows were written.
                lineNo = 0;

                if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern))
                {
                    if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern.RawMaterial))
                    {
                        foreach (ITR26Json.ManfactrConcernJSon.RawMaterialJSon.RawMaterialQDJson glRawJSon in ITR6.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if (lineNo >= checked(sprRawmaterial_Sheet1.RowCount - 1))
                            {
                                sprRawmaterial_Sheet1.RowCount = checked(sprRawmaterial_Sheet1.RowCount + 1);
                            }

                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 0].Text = glRawJSon.ItemName;
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 1].Text = TPITRMod1.GetSetCode(glRawJSon.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 2].Text = Conversions.ToString(glRawJSon.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 3].Text = Conversions.ToString(glRawJSon.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 4].Text = Conversions.ToString(glRawJSon.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 5].Text = Conversions.ToString(glRawJSon.SaleQty);
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 6].Text = Conversions.ToString(glRawJSon.ClgStock);
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 7].Text = Conversions.ToString(glRawJSon.yldFinisProd);
                            // The yield percentage is stored in the cell as a fraction, so a JSON
                            // value of 85 is written as 0.85.
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 8].Text = Conversions.ToString(glRawJSon.PercentYld / 100.00d);
                            sprRawmaterial_Sheet1.Cells[(int)lineNo, 9].Text = Conversions.ToString(glRawJSon.AnyShortExces);
                            lineNo = checked((short)(lineNo + 1));
                        }
                    }

                    if (!Information.IsNothing(ITR6.PARTA_QD.ManfactrConcern.FinishrByProd))
                    {
                        // Resets the counter inside this branch so finished products also start at
                        // row 0, regardless of how many raw-material rows came before.
                        lineNo = 0;
                        foreach (ITR26Json.ManfactrConcernJSon.FinishrByProdJSon.FinishrByProdQDJson glfinJSon in ITR6.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if (lineNo >= checked(sprFinishedProduct_Sheet1.RowCount - 1))
                            {
                                sprFinishedProduct_Sheet1.RowCount = checked(sprFinishedProduct_Sheet1.RowCount + 1);
                            }

                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 0].Text = glfinJSon.ItemName;
                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 1].Text = TPITRMod1.GetSetCode(glfinJSon.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 2].Text = Conversions.ToString(glfinJSon.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 3].Text = Conversions.ToString(glfinJSon.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 4].Text = Conversions.ToString(glfinJSon.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 5].Text = Conversions.ToString(glfinJSon.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 6].Text = Conversions.ToString(glfinJSon.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[(int)lineNo, 7].Text = Conversions.ToString(glfinJSon.AnyShortExces);
                            lineNo = checked((short)(lineNo + 1));
                        }
                    }
                }
            }

            // The OL values go into column 2 of fixed rows: 1–3 hold the opening balance, 5–11 the
            // receipts, 13–18 the payments and 20–23 the closing figures. Rows 0, 4, 12 and 19 are
            // not touched. Conversion.Val reads the leading number of each value's text, so text
            // that does not start with a number yields 0.
            if (!Information.IsNothing(ITR6.PARTA_OL))
            {
                DataRow dtRow;
                sprOL_Sheet1.Cells[1, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInHand);
                sprOL_Sheet1.Cells[2, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.CashInBank);
                sprOL_Sheet1.Cells[3, 2].Value = Conversion.Val(ITR6.PARTA_OL.OpeningBal.TotalOpenBal);
                sprOL_Sheet1.Cells[5, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Interest);
                sprOL_Sheet1.Cells[6, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.Dividend);
                if (!Information.IsNothing(ITR6.PARTA_OL.Receipts.SaleOfAssets))
                {
                    // Each sale-of-assets detail becomes a new row in dtOL_Sale. Rows are added to
                    // whatever the table already holds, and nothing here clears it first.
                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ReceiptsJSon.SaleOfAssetsJSon.SaleOfAssetsDtlsJSon conassetJSon in ITR6.PARTA_OL.Receipts.SaleOfAssets.SaleOfAssetsDtls)
                    {
                        dtRow = dtOL_Sale.NewRow();
                        dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtRow["AY"] = TPITRMod1.strAY;
                        // The Description column is copied from the Tag of the grid's label cell
                        // for the matching line, row 7 column 1, which links each detail row to
                        // that grid line.
                        dtRow["Description"] = sprOL_Sheet1.Cells[7, 1].Tag;
                        dtRow["Col1"] = conassetJSon.OthNatOfInc;
                        dtRow["Col2"] = conassetJSon.OthAmount;
                        dtRow["ITRType"] = "ITR-6";
                        dtOL_Sale.Rows.Add(dtRow);
                    }
                }

                // The total cell takes the total stored in the JSON; it is not summed from the
                // detail rows just added.
                sprOL_Sheet1.Cells[7, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalSaleofAssets);
                sprOL_Sheet1.Cells[8, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.RlznDuesDebtors);
                if (!Information.IsNothing(ITR6.PARTA_OL.Receipts.OthersIncRec))
                {
                    // Other-receipt details go to dtOL_RecOth, using the tag of grid row 9 as
                    // their description.
                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.OthersIncDtlOL othreceJSon in ITR6.PARTA_OL.Receipts.OthersIncRec.OthersIncDtls)
                    {
                        dtRow = dtOL_RecOth.NewRow();
                        dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtRow["AY"] = TPITRMod1.strAY;
                        dtRow["Description"] = sprOL_Sheet1.Cells[9, 1].Tag;
                        dtRow["Col1"] = othreceJSon.OthNatOfInc;
                        dtRow["Col2"] = othreceJSon.OthAmount;
                        // Only other-receipt rows carry a third column, which holds the income
                        // type alongside the nature and amount.
                        dtRow["Col3"] = othreceJSon.TypeOfIncome;
                        dtRow["ITRType"] = "ITR-6";
                        dtOL_RecOth.Rows.Add(dtRow);
                    }
                }

                // Row 9 receives the JSON's own total of other receipts only, and row 10 the
                // overall receipts total. Neither is recomputed from the detail rows.
                sprOL_Sheet1.Cells[9, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotOthersReceiptsOnly);
                sprOL_Sheet1.Cells[10, 2].Value = Conversion.Val(ITR6.PARTA_OL.Receipts.TotalOfReceipts);
                sprOL_Sheet1.Cells[11, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalOpenReceipts);
                sprOL_Sheet1.Cells[13, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentSecuredloan);
                sprOL_Sheet1.Cells[14, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentUnsecuredloan);
                sprOL_Sheet1.Cells[15, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.RepaymentCreditors);
                sprOL_Sheet1.Cells[16, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.Commission);
                if (!Information.IsNothing(ITR6.PARTA_OL.Payments.OthersPayments))
                {
                    // Other-payment details go to dtOL_Payment with the same column layout as the
                    // sale rows, described by the tag of grid row 17.
                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.OthersPaymentsDtlsJSon othpayJSon in ITR6.PARTA_OL.Payments.OthersPayments.OthersPaymentsDtls)
                    {
                        DataRow dtRowPayment = dtOL_Payment.NewRow();
                        dtRowPayment["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtRowPayment["AY"] = TPITRMod1.strAY;
                        dtRowPayment["Description"] = sprOL_Sheet1.Cells[17, 1].Tag;
                        dtRowPayment["Col1"] = othpayJSon.OthNatOfInc;
                        dtRowPayment["Col2"] = othpayJSon.OthAmount;
                        dtRowPayment["ITRType"] = "ITR-6";
                        dtOL_Payment.Rows.Add(dtRowPayment);
                    }
                }

                // The payments totals in rows 17 and 18 also come directly from the JSON.
                sprOL_Sheet1.Cells[17, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalOthersPayments);
                sprOL_Sheet1.Cells[18, 2].Value = Conversion.Val(ITR6.PARTA_OL.Payments.TotalPayments);
                // Closing cash in hand and at bank fill rows 20 and 21, and their total fills row
                // 22. The separate grand total TotalClPaymnts goes in row 23.
                sprOL_Sheet1.Cells[20, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInHand);
                sprOL_Sheet1.Cells[21, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.CashInBank);
                sprOL_Sheet1.Cells[22, 2].Value = Conversion.Val(ITR6.PARTA_OL.ClosingStock.TotalClBal);
                sprOL_Sheet1.Cells[23, 2].Value = Conversion.Val(ITR6.PARTA_OL.TotalClPaymnts);
            }
        }
    }
}
