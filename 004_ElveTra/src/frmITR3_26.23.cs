/*
 * Derives values in FarPoint Spread sheets and text boxes on this form. DPMCalculation and
 * DOACalculation each fill two rows of one column with rounded products of that column's input
 * cells and fixed rates. Cal_DEP_DCG copies chosen rows of sprDPM and sprDOA into column 2 of
 * sprDEP and sprDCG. It reads rows that neither calculation method writes, so those rows hold
 * whatever the sheets already contain. The ComboCloseUp handlers split a picked "code - text"
 * entry across columns 0 and 1. The two TextChanged handlers keep txtGrossTaxPayable at the larger
 * of the deemed tax and the gross tax liability.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using VB = Microsoft.VisualBasic;

namespace ElveTra
{

    public partial class frmITR3_26 : System.Windows.Forms.Form
    {

        #region ITR3_26_1

        /// <summary>
        /// For intCol 1 to 4, sets row 9 to round(row 5 × rate) and row 10 to round(row 8 × half
        /// that rate). Any other intCol leaves the sheet unchanged. The cell values go through
        /// Visual Basic late-bound multiplication before becoming a double. Math.Round(double)
        /// rounds halves to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
        /// </summary>
        private void DPMCalculation(int intCol)
        {

            if (intCol == 1)
            {
                // Column 1 uses rates 0.15 and 0.075. A row 5 value of 1000 gives 150 in row 9,
                // and a row 8 value of 1000 gives 75 in row 10.
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.15)));
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.075)));
            }

            if (intCol == 2)
            {
                // Column 2 uses rates 0.3 and 0.15. A row 5 value of 200 gives 60.
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.3)));
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.15)));
            }
            if (intCol == 3)
            {
                // Column 3 uses rates 0.4 and 0.2. A row 8 value of 500 gives 100 in row 10.
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.4)));
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.2)));
            }
            if (intCol == 4)
            {
                // Column 4 uses rates 0.45 and 0.225, the largest pair in this method.
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.45)));
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.225)));
            }

        }
        /// <summary>
        /// For intCol 2 to 7, sets row 7 to round(row 3 × rate) and row 8 to round(row 6 × half
        /// that rate). Columns 0, 1 and anything above 7 are left unchanged. Columns 3 and 5 share
        /// the same pair of rates, 0.1 and 0.05.
        /// </summary>
        private void DOACalculation(int intCol)
        {

            if (intCol == 2)
            {
                // Column 2 uses rates 0.05 and 0.025. A row 3 value of 400 gives 20 in row 7, and
                // a row 6 value of 400 gives 10 in row 8.
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.05)));
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.025)));

            }
            if (intCol == 3)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1)));
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05)));


            }
            if (intCol == 4)
            {
                // Column 4 uses rates 0.4 and 0.2, the same pair that DPMCalculation applies to
                // its column 3.
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.4)));
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.2)));


            }
            if (intCol == 5)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1)));
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05)));


            }
            if (intCol == 6)
            {
                // Column 6 uses rates 0.25 and 0.125. A row 3 value of 800 gives 200.
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.25)));
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.125)));


            }
            if (intCol == 7)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.2)));
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.1)));


            }

        }
        /// <summary>
        /// Fills column 2 of sprDEP and sprDCG from sprDPM and sprDOA. Every value passes through
        /// VB Val, which reads only the leading number of the text: "12abc" gives 12, and an empty
        /// cell gives 0. For sprDEP, the later row (DPM row 17, DOA row 12) wins only when it is
        /// greater than zero. Otherwise the earlier row (DPM row 16, DOA row 11) is used. For
        /// example, row 17 = -5 with row 16 = 300 writes 300.
        /// </summary>
        private void Cal_DEP_DCG()
        {

            if (VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value) > 0)
            {
                // DPM column n lands in DEP row n for n from 1 to 4. This is the first of four
                // identical choices, one per DPM column.
                sprDEP_Sheet1.Cells[1, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[1, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[16, 1].Value);
            }


            if (VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value) > 0)
            {
                sprDEP_Sheet1.Cells[2, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[2, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[16, 2].Value);
            }

            if (VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value) > 0)
            {
                sprDEP_Sheet1.Cells[3, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[3, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[16, 3].Value);
            }


            if (VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value) > 0)
            {
                sprDEP_Sheet1.Cells[4, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[4, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[16, 4].Value);
            }

            //DEP

            if (VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0)
            {
                // DOA columns 2 to 4 go to DEP rows 7 to 9, and columns 5 to 7 go to rows 11 to
                // 13. DEP row 10 and rows 5 and 6 are not written here.
                sprDEP_Sheet1.Cells[7, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[7, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);
            }

            if (VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0)
            {
                sprDEP_Sheet1.Cells[8, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[8, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);
            }

            if (VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0)
            {
                sprDEP_Sheet1.Cells[9, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[9, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);
            }

            if (VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0)
            {
                // The jump from DEP row 9 to row 11 here matches the same skip in the DCG block
                // below.
                sprDEP_Sheet1.Cells[11, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[11, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);
            }

            if (VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0)
            {
                sprDEP_Sheet1.Cells[12, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[12, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);
            }

            if (VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) > 0)
            {
                sprDEP_Sheet1.Cells[13, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[13, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);
            }



            //DCG


            sprDCG_Sheet1.Cells[1, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[19, 1].Value);

            // DCG rows 1 to 4 are copied straight from DPM row 19 with no fallback. An empty or
            // non-numeric source writes 0.
            sprDCG_Sheet1.Cells[2, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[19, 2].Value);

            sprDCG_Sheet1.Cells[3, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[19, 3].Value);

            sprDCG_Sheet1.Cells[4, 2].Value = VB.Conversion.Val(sprDPM_Sheet1.Cells[19, 4].Value);
            //DCG

            sprDCG_Sheet1.Cells[7, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);

            // DOA row 14, columns 2 to 7, goes to DCG rows 7 to 9 and 11 to 13, using the same
            // layout as the DEP block.
            sprDCG_Sheet1.Cells[8, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);

            sprDCG_Sheet1.Cells[9, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);

            sprDCG_Sheet1.Cells[11, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);

            sprDCG_Sheet1.Cells[12, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);


            sprDCG_Sheet1.Cells[13, 2].Value = VB.Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);


        }
        /// <summary>
        /// When the picked text in column 0 contains "-", it is split at every "-". The trimmed
        /// first piece stays in column 0 and the trimmed second piece goes to column 1. "A1 - Land"
        /// becomes "A1" and "Land". "A - B - C" keeps only "A" and "B", and a trailing dash leaves
        /// column 1 empty. Text without a dash is left as it is.
        /// </summary>
        private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                // The full text is held in a because column 0 is overwritten before column 1 is
                // taken from the same split.
                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
        }
        /// <summary>
        /// Splits the entry the same way as sprITR2SchdTR_ComboCloseUp. It then moves the active
        /// cell to column 2 of the same row, whether or not a split happened.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Same split and move to column 2 as the handler above, applied to sprSchITR2FA2_Sheet1.
        /// </summary>
        private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Same split and move to column 2, applied to sprSchITR2FA3_Sheet1.
        /// </summary>
        private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Same split and move to column 2, applied to sprSchITR2FA4_Sheet1.
        /// </summary>
        private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Although its name starts with sprSchITR2, this handler reads and writes
        /// sprITR2SchFAB_Sheet1, with the same split and move to column 2.
        /// </summary>
        private void sprSchITR2FAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Same split and move to column 2, on sprITR2SchFAC_Sheet1.
        /// </summary>
        private void sprSchITR2FAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Same split and move to column 2, on sprITR2SchFAD_Sheet1.
        /// </summary>
        private void sprSchITR2FAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Same split and move to column 2, on sprITR2SchFAF_Sheet1.
        /// </summary>
        private void sprSchITR2FAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string a = "";
            if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                a = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[0]).ToString();
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = VB.Strings.Trim(VB.Strings.Split(a, "-", -1, VB.CompareMethod.Binary)[1]).ToString();
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);

        }
        /// <summary>
        /// Sets gross tax payable to the larger of the deemed tax and the gross tax liability, both
        /// read with Val. Deemed 5000 and liability 3000 give 5000. On a tie the strict comparison
        /// picks the liability, which is the same number. IIf evaluates both branches before
        /// choosing, which is harmless here because each branch only calls Val.
        /// </summary>
        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
            // Reads back the text just written to txtGrossTaxPayable, so txtTaxInc17 always shows
            // the same number that txtGrossTaxPayable holds.
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));
            // The deemed tax is stored in row 0, column 5, and the liability handler below stores
            // its value in row 1 of the same column.
            sprSchAMTC16_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);

        }
        /// <summary>
        /// Mirrors txtdeemedTax_TextChanged with the same maximum, so editing either box refreshes
        /// payable and txtTaxInc17.
        /// </summary>
        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));
            // Only the liability is stored here, in row 1, column 5. The deemed tax cell in row 0
            // keeps its last value.
            sprSchAMTC16_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);

        }
        #endregion

    }
}
