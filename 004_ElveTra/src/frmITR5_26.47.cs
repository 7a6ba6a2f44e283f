/*
 * Keeps several spreadsheet grids on this tax-return form editable and in step with the totals
 * text boxes beside them. The Advance handlers add a row when the user moves past the last one.
 * The combo close-up handler splits a picked "code - description" entry across two cells. The
 * Change handlers recompute DTAA totals from every filled row each time a cell changes.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void sprSchIFPartenerDetail_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward past the end of the sheet, so one
            // empty row is added for the next entry.
            if (e.AdvanceNext == true)
                sprSchIFPartenerDetail_Sheet1.RowCount += 1;
        }

        private void sprEIagri_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprEIagri_Sheet1.RowCount += 1;
        }

        private void sprCGDeduction54GAC_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprCGDeduction54GA_Sheet1.RowCount += 1;
        }

        private void sprSTCG4_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strITRU;
            // Once split, column 2 no longer holds a dash, so closing the combo again on that row
            // leaves it unchanged.
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                strITRU = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                // For "A - B", column 2 gets "A" and column 3 gets "B"; any text after a second
                // dash is dropped.
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strITRU, "-", -1, Constants.vbBinaryCompare)[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strITRU, "-", -1, Constants.vbBinaryCompare)[1]);
            }
        }

        private void sprDeduct9_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Both totals restart at zero and are rebuilt from all rows, so an edit or removed row
            // never counts twice.
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            var loopTo = (short)(sprDeduct9_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                {
                    // Column 9 gets the smaller of columns 5 and 8; Val turns a blank cell into 0,
                    // so 300 and 200 give 200.
                    sprDeduct9_Sheet1.Cells[(int)i, 9].Value = Interaction.IIf(Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 5].Value) < Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 5].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 8].Value));
                    // "Yes" rows add column 0 to the not-chargeable total. "No" rows count toward
                    // the special-rate total only when column 9 is above zero. Any other text adds
                    // to neither.
                    if ((string)(sprDeduct9_Sheet1.Cells[(int)i, 6].Text ?? "") == "Yes")
                        txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 0].Value));
                    else if (Conversions.ToBoolean(Operators.AndObject((string)(sprDeduct9_Sheet1.Cells[(int)i, 6].Text ?? "") == "No", Operators.CompareObjectGreater(sprDeduct9_Sheet1.Cells[(int)i, 9].Value, 0, false))))
                        txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 0].Value));
                }
            }
        }

        private void sprSTCG4_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Each change rebuilds all three totals from row 0.
            txtTotalSTCGDTAA.Text = Conversions.ToString(0);
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            var loopTo = (short)(sprSTCG4_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Every filled row adds column 0 to the overall total, whatever column 6 holds.
                txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[(int)i, 0].Value));
                // Column 9 is read as it stands here, not recomputed as in sprDeduct9_Change.
                if ((string)(sprSTCG4_Sheet1.Cells[(int)i, 6].Text ?? "") == "Yes")
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[(int)i, 0].Value));
                else if (Conversions.ToBoolean(Operators.AndObject((string)(sprSTCG4_Sheet1.Cells[(int)i, 6].Text ?? "") == "No", Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[(int)i, 9].Value, 0, false))))
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[(int)i, 0].Value));
            }
        }
    }
}
