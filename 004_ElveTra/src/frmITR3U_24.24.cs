/*
 * Event handlers and a Word export routine for the income-tax form. Combo handlers switch related
 * inputs on or off, and some of them reset those inputs to "0". Text and spread change handlers
 * recompute derived amounts and write them back into read-out text boxes. Each intermediate value
 * passes through a text box, so later steps read the rounded text. Word112A_115AD copies spread
 * rows into fixed tables in the second section of a Syncfusion WordDocument and fills named
 * bookmarks. Both the tax-paid and the additional-tax handlers rewrite txtNetTaxPayable from the
 * same two boxes, so whichever runs last decides its value.
 */
using Syncfusion.DocIO.DLS;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// The comparison is case-sensitive: only exactly "Yes" or "No" act, and any other text,
        /// including empty, leaves every field as it is.
        /// </summary>
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = true;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
                txtMedicalExpParentsSrCtzn.Enabled = true;
                txtHlthInsPremParents.Enabled = false;
                txtPrevHlthChckUpParents.Enabled = false;
                // Disabled non-senior fields are reset to "0" rather than cleared, so a disabled
                // box never keeps an earlier amount.
                txtHlthInsPremParents.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = false;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
                txtMedicalExpParentsSrCtzn.Enabled = false;
                // The "No" branch disables and zeroes all three senior fields, but re-enables only
                // two non-senior fields.
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
                txtHlthInsPremParents.Enabled = true;
                txtPrevHlthChckUpParents.Enabled = true;
            }
        }

        private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
        {
            // Val reads only the leading numeric part of each text, so an empty or non-numeric box
            // counts as 0.
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            // The two caps apply in order, first 100000 and then gross total income. For example,
            // 60000 + 50000 gives 110000, which is capped to 100000, and a gross income of 80000
            // then gives 80000.
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100000.0)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
            // An empty gross-income box reads as 0, so any positive sum is cut to 0 here.
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncome.Text))
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text));
            }
        }

        private void cboIncDclrdUs_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Only the exact text "No" enables the three follow-up combos; any other text,
            // including empty, disables them.
            if (Operators.CompareString(cboIncDclrdUs.Text, "No", false) == 0)
            {
                cboTotalSalesExcOneCr.Enabled = true;
                cboAgrOFAllAmtsRcvd.Enabled = true;
                cboAgrOFAllPayMade.Enabled = true;
            }
            else
            {
                cboTotalSalesExcOneCr.Enabled = false;
                cboAgrOFAllAmtsRcvd.Enabled = false;
                cboAgrOFAllPayMade.Enabled = false;
            }
        }

        private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
        {
            // One blank row is appended each time the grid reports a forward advance. Checked
            // arithmetic throws OverflowException at int.MaxValue instead of wrapping.
            if (e.AdvanceNext)
            {
                var sheetView = sprTenantDetails_Sheet1;
                var sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        /// <summary>
        /// Fills the second section's tables 12, 14, 16, 18, 20 and 21 from six spreads, and after
        /// some of the tables fills bookmark values. Each spread row i goes to table row i + 3 (i +
        /// 4 for 80GGC). A row is added for every spread row except the last, so the template must
        /// already hold one empty data row. For example, NonEmptyRowCount 3 adds 2 rows and writes
        /// rows 3, 4 and 5. When NonEmptyRowCount is 0 the bound is -1, so the loop is skipped and
        /// the template row stays empty.
        /// </summary>
        private void Word112A_115AD(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            int lastRowCG112A = checked(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= lastRowCG112A; i = checked(i + 1))
            {
                int cnt4 = checked(i + 3);
                IWTable insertTableCG112 = document.Sections[1].Tables[12];
                if (i < checked(sprCG112A_Sheet1.NonEmptyRowCount - 1))
                {
                    // The table is fetched again on each pass, but it is the same object, so rows
                    // added earlier remain.
                    insertTableCG112.AddRow(true, true);
                }
                for (int col = 0; col <= 13; col++)
                {
                    // Columns 0 through 13 are copied one to one as display Text, so the table
                    // needs at least 14 cells per row.
                    insertTableCG112[cnt4, col].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, col].Text).ApplyCharacterFormat(characterformat);
                }
            }
            // MoveToBookmark followed by InsertText places each total at its bookmark. If a
            // bookmark name is missing from the template, that value does not reach the output.
            bookmarkNavigator.MoveToBookmark("B1");
            bookmarkNavigator.InsertText(txtSaleValue112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B2");
            bookmarkNavigator.InsertText(txtCostAcqWithoutIndx112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B3");
            bookmarkNavigator.InsertText(txtAcquisitionCost112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B4");
            bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B5");
            bookmarkNavigator.InsertText(txtFMV112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B6");
            bookmarkNavigator.InsertText(txtFairMktValueCapAst112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B7");
            bookmarkNavigator.InsertText(txtExpExclCnctTransfer112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B8");
            bookmarkNavigator.InsertText(txtDeductions112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B9");
            bookmarkNavigator.InsertText(txtBalance112A.Text).ApplyCharacterFormat(characterformat);

            // Same pattern as the 112A block, using table 14 and bookmarks A1 through A9.
            int lastRowCG115AD = checked(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (int j = 0; j <= lastRowCG115AD; j = checked(j + 1))
            {
                int cnt2 = checked(j + 3);
                IWTable insertCG1152T = document.Sections[1].Tables[14];
                if (j < checked(sprCG115AD_Sheet1.NonEmptyRowCount - 1))
                {
                    insertCG1152T.AddRow(true, true);
                }
                for (int col = 0; col <= 13; col++)
                {
                    insertCG1152T[cnt2, col].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[j, col].Text).ApplyCharacterFormat(characterformat);
                }
            }
            bookmarkNavigator.MoveToBookmark("A1");
            bookmarkNavigator.InsertText(txtSaleValue115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A2");
            bookmarkNavigator.InsertText(txtCostAcqWithoutIndx115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A3");
            bookmarkNavigator.InsertText(txtAcquisitionCost115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A4");
            bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A5");
            bookmarkNavigator.InsertText(txtFMV115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A6");
            bookmarkNavigator.InsertText(txtFairMktValueCapAst115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A7");
            bookmarkNavigator.InsertText(txtExpExclCnctTransfer115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A8");
            bookmarkNavigator.InsertText(txtDeductions115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A9");
            bookmarkNavigator.InsertText(txtBalance115AD.Text).ApplyCharacterFormat(characterformat);

            // In this and the next three tables, column 0 holds a 1-based serial number, so spread
            // column c is written to table column c + 1. For VDA, spread columns 0 to 5 fill table
            // columns 1 to 6.
            int lastRowVDA = checked(sprVDA_Sheet1.NonEmptyRowCount - 1);
            for (int k = 0; k <= lastRowVDA; k = checked(k + 1))
            {
                int cnt = checked(k + 3);
                IWTable vDATable = document.Sections[1].Tables[16];
                if (k < checked(sprVDA_Sheet1.NonEmptyRowCount - 1))
                {
                    vDATable.AddRow(true, true);
                }
                vDATable[cnt, 0].AddParagraph().AppendText(checked(k + 1).ToString()).ApplyCharacterFormat(characterformat);
                for (int col = 0; col <= 5; col++)
                {
                    vDATable[cnt, col + 1].AddParagraph().AppendText(sprVDA_Sheet1.Cells[k, col].Text).ApplyCharacterFormat(characterformat);
                }
            }
            bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
            bookmarkNavigator.InsertText(txtTotalVDABP.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
            bookmarkNavigator.InsertText(txtTotalVDACG.Text).ApplyCharacterFormat(characterformat);

            // The offset of 4 matches one more header row in the 80GGC template than in the
            // others. Spread columns 0 to 6 fill table columns 1 to 7.
            int lastRow80GGC = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
            for (int i2 = 0; i2 <= lastRow80GGC; i2 = checked(i2 + 1))
            {
                int cnt = checked(i2 + 4);
                IWTable schCG80GGC = document.Sections[1].Tables[18];
                if (i2 < checked(spr80GGC_Sheet1.NonEmptyRowCount - 1))
                {
                    schCG80GGC.AddRow(true, true);
                }
                schCG80GGC[cnt, 0].AddParagraph().AppendText(checked(i2 + 1).ToString()).ApplyCharacterFormat(characterformat);
                for (int col = 0; col <= 6; col++)
                {
                    schCG80GGC[cnt, col + 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i2, col].Text).ApplyCharacterFormat(characterformat);
                }
            }
            bookmarkNavigator.MoveToBookmark("Sch80GGCCash");
            bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCOther");
            bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCTotal");
            bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCEligible");
            bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);

            // The 80DD block writes only table rows, with no bookmark totals after it.
            int lastRow80DD = checked(spr80DD_Sheet1.NonEmptyRowCount - 1);
            for (int l = 0; l <= lastRow80DD; l = checked(l + 1))
            {
                int cnt = checked(l + 3);
                IWTable schCG80DDTable = document.Sections[1].Tables[20];
                if (l < checked(spr80DD_Sheet1.NonEmptyRowCount - 1))
                {
                    schCG80DDTable.AddRow(true, true);
                }
                schCG80DDTable[cnt, 0].AddParagraph().AppendText(checked(l + 1).ToString()).ApplyCharacterFormat(characterformat);
                for (int col = 0; col <= 6; col++)
                {
                    schCG80DDTable[cnt, col + 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, col].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // Only the first four spread columns are exported for 80U.
            int lastRow80U = checked(spr80U_Sheet1.NonEmptyRowCount - 1);
            for (int m = 0; m <= lastRow80U; m = checked(m + 1))
            {
                int cnt = checked(m + 3);
                IWTable schCG80UTable = document.Sections[1].Tables[21];
                if (m < checked(spr80U_Sheet1.NonEmptyRowCount - 1))
                {
                    schCG80UTable.AddRow(true, true);
                }
                schCG80UTable[cnt, 0].AddParagraph().AppendText(checked(m + 1).ToString()).ApplyCharacterFormat(characterformat);
                for (int col = 0; col <= 3; col++)
                {
                    schCG80UTable[cnt, col + 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[m, col].Text).ApplyCharacterFormat(characterformat);
                }
            }
        }

        /// <summary>
        /// Paired with sprPTI_Leave: entering the grid calls MaximiseSpread and leaving it calls
        /// MinimisedSprad, both on the same control.
        /// </summary>
        private void sprPTI_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprPTI);
        }

        private void sprPTI_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprPTI);
        }

        private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Clearing to "" makes the first Val read 0, so the running total starts from zero.
            txtTaxesPaid.Text = "";
            // The short counter and cast are checked, so more than 32768 non-empty rows throw
            // OverflowException instead of wrapping.
            short j = checked((short)(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= j; i = checked((short)unchecked(i + 1)))
            {
                // Sums column 4 by its Value, not its Text, passing through the text box on each
                // step. For example, 1000 and 2500 give "3500".
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value)));
            }
            // Net payable is total additional tax minus taxes paid, so it goes negative when the
            // payments exceed the tax.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
        {
            // Each step rounds and then reads the rounded text of the step before. For example,
            // 100000 gives 18000, then a surcharge of 2160, then a cess of Math.Round(20160 *
            // 0.04) = 806, for a total of 20966.
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
            txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
            // Math.Round without a mode rounds a .5 midpoint to the even neighbour, so 806.5
            // becomes 806.
            txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04)));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            // Recomputed here with the same formula as the payment-grid handler, so the result
            // follows whichever of the two handlers fired last.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e)
        {
            // Same row-append behaviour as sprTenantDetails_Advance, applied to the payment grid.
            if (e.AdvanceNext)
            {
                var sheetView = sprTPSAPaymentDetails_Sheet1;
                var sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprCG112A_ComboSelChange(object sender, EditorNotifyEventArgs e)
        {
            // The check reads column 0 of the edited row, whichever column's combo changed. When
            // that cell equals "AE", columns 1 and 2 are overwritten with fixed text; any other
            // value leaves them untouched.
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG112A_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
                sprCG112A_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
            }
        }

        private void sprCG115AD_ComboSelChange(object sender, EditorNotifyEventArgs e)
        {
            // Same rule as sprCG112A_ComboSelChange, applied to the 115AD grid.
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG115AD_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
                sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
            }
        }
    }
}
