/*
 * Event handlers for a form keep derived totals in step with the user's edits to FarPoint
 * spreadsheets. Change handlers either add up one column of a sheet into a text box or recompute
 * formula-like cells on every edit. Advance handlers append a row so list sheets can grow.
 * MouseDown handlers store the clicked spread in the shared TPITRMod1.activeSpread field. All
 * arithmetic goes through Conversion.Val, so blank or non-numeric text reads as 0, and results are
 * written back as text or cell values that later handlers parse again.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using System.Runtime.CompilerServices;
using System.Data.Common;
using System.Diagnostics.Eventing.Reader;
using System.Reflection.Emit;
using System.Security.Policy;
using System.Windows.Forms.VisualStyles;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Recomputes both partner totals from scratch on every cell edit: column 5 is summed into
        /// txtTotalAmtOfShare and column 6 into txtCapitalBalance. The boxes are cleared first
        /// because each pass adds to the box's current text. Val of an empty string is 0, so the
        /// first row starts each sum from zero.
        /// </summary>
        private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtOfShare.Text = "";
            txtCapitalBalance.Text = "";
            int ii;
            int ictr;
            // Rows 0 through NonEmptyRowCount - 1 are summed. With no filled rows the loop never
            // runs, and both boxes stay blank rather than showing 0. For example, rows holding
            // 1000/500 and 2000/700 give 3000 and 1200.
            ictr = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
            for (ii = 0; ii <= ictr; ii++)
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[ii, 5].Value));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[ii, 6].Value));
                
            }
        }

        /// <summary>
        /// Copies the numeric value of txtTotalSch10AA into txtDeduction10A whenever this box's
        /// text changes. Val keeps only the leading number, so blank text becomes 0.
        /// </summary>
        private void txtTotalSch10A_TextChanged(object sender, EventArgs e)
        {
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text));
        }

        private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Uses the same clear-then-accumulate pattern as the partner sheet, summing column 7
            // of each filled row. The counters are short, so the row count is narrowed with a
            // cast.
            txttotHPInt.Text = "";
            short i;
            short ictr;
            ictr = (short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[i, 7].Value));
            }
        }

        /// <summary>
        /// Derives row 8 of column 1 from the entry cells in rows 0, 1, 2, 4 and 5, then copies the
        /// result to txtTotalHRA. Rows 3, 6, 7 and 8 are outputs and are overwritten on every
        /// change.
        /// </summary>
        private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double dTotalSa;
            dTotalSa = 0.0d;
            // Row 3 is the sum of rows 4 and 5. It is written first because every later step reads
            // it. For example, 30000 and 5000 give 35000.
            sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));

            // Ten percent of row 3 is rounded with Math.Round's default round-half-to-even rule.
            // When row 3 is zero or negative, the deduction stays 0. For 35000 the deduction is
            // 3500.
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0d)
                dTotalSa = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1d);
            // Row 6 is row 2 less that deduction, clamped to 0. With row 2 at 50000 it is 46500;
            // with row 2 at 2000 it would be -1500 and is reset to 0.
            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value) - dTotalSa;
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0d)
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
            // The comparison is exact and case-sensitive, so only the text Metro selects 50
            // percent of row 3. Any other text, including blank, selects 40 percent. For 35000
            // these give 17500 or 14000.
            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5d));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4d));
            }

            // Row 8 takes whatever TPITRMod1.GetMinimum returns for the values of rows 1, 6 and 7.
            // The total box then receives that cell's numeric value.
            sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(TPITRMod1.GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
            txtTotalHRA.Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text));
          
    }
        /// <summary>
        /// When the event reports forward movement, one row is appended so the user can keep
        /// entering lines. The same pattern repeats for each list sheet below.
        /// </summary>
        private void sprInt80EEB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with19 = sprInt80EEB_Sheet1;
                _with19.RowCount = _with19.RowCount + 1;
            }
        }

        private void sprInt80EEA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with21 = sprInt80EEA_Sheet1;
                _with21.RowCount = _with21.RowCount + 1;
            }
        }

        private void sprInt80EE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with20 = sprInt80EE_Sheet1;
                _with20.RowCount = _with20.RowCount + 1;
            }
        }

        private void sprInt80E_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with18 = sprInt80E_Sheet1;
                _with18.RowCount = _with18.RowCount + 1;
            }
        }

        /// <summary>
        /// Records this spread in the shared TPITRMod1.activeSpread field. Every MouseDown handler
        /// overwrites that field, so it holds whichever spread was pressed last.
        /// </summary>
        private void sprInt80E_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80E;
        }

        private void sprInt80EE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EE;
        }

        private void sprInt80EEA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEA;
        }

        private void sprInt80EEB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEB;
        }

        /// <summary>
        /// Sums column 6 of each filled row into txtTot80E after clearing it. The three handlers
        /// that follow do the same for their own sheets and total boxes.
        /// </summary>
        private void sprInt80E_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80E.Text = "";
            short i;
            short ictr;
            ictr = (short)(sprInt80E_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Value));
            }
        }

        private void sprInt80EE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            short i;
            short ictr;
            ictr = (short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Value));
            }
        }

        private void sprInt80EEA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            short i;
            short ictr;
            ictr = (short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Value));
            }
        }

        private void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEB.Text = "";
            short i;
            short ictr;
            ictr = (short)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Value));
            }
        }

        /// <summary>
        /// Appends a row on forward movement, like the interest sheets. The three handlers after it
        /// do the same for the other spr80DHealthIns sheets.
        /// </summary>
        private void spr80DHealthIns1a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with36 = spr80DHealthIns1a_Sheet1;
                _with36.RowCount = _with36.RowCount + 1;
            }
        }

        private void spr80DHealthIns1b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with39 = spr80DHealthIns1b_Sheet1;
                _with39.RowCount = _with39.RowCount + 1;
            }
        }

        private void spr80DHealthIns2a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with37 = spr80DHealthIns2a_Sheet1;
                _with37.RowCount = _with37.RowCount + 1;
            }
        }

        private void spr80DHealthIns2b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with38 = spr80DHealthIns2b_Sheet1;
                _with38.RowCount = _with38.RowCount + 1;
            }
        }

        /// <summary>
        /// Each of these four handlers stores its own spread in TPITRMod1.activeSpread, replacing
        /// whichever spread was stored before.
        /// </summary>
        private void spr80DHealthIns1a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns2a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }

        private void spr80DHealthIns1b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2b;
        }

        /// <summary>
        /// Totals column 2 of this sheet into txtHealthInsPremSlfFam. The next three handlers apply
        /// the same clear-and-sum to the 2a, 1b and 2b sheets, each with its own text box.
        /// </summary>
        private void spr80DHealthIns1a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHealthInsPremSlfFam.Text = "";
            short i;
            short ictr;
            ictr = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, 2].Value));
            }
        }

        private void spr80DHealthIns2a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParents.Text = "";
            short i;
            short ictr;
            ictr = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, 2].Value));
            }
        }

        private void spr80DHealthIns1b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremSlfFamSrCtzn.Text = "";
            short i;
            short ictr;
            ictr = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, 2].Value));
            }
        }

        private void spr80DHealthIns2b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParentsSrCtzn.Text = "";
            short i;
            short ictr;
            ictr = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, 2].Value));
            }
        }

        /// <summary>
        /// Grows the spr80CDetails list by one row on each forward advance.
        /// </summary>
        private void spr80CDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with16 = spr80CDetails_Sheet1;
                _with16.RowCount = _with16.RowCount + 1;
            }
        }

        /// <summary>
        /// Unlike the other list sheets, the amount here is read from column 0. The total in
        /// txtTot80C is therefore the sum of the first column over the filled rows.
        /// </summary>
        private void spr80CDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80C.Text = "";
            short i;
            short ictr;
            ictr = (short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= ictr; i = (short)unchecked(i + 1))
            {
                txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Value));
            }
        }

        private void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80CDetails;
        }

        /// <summary>
        /// Grows the interest sheet by one row on forward advance. Its total is rebuilt by
        /// sprHPInterest_Change on the next edit.
        /// </summary>
        private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with7 = sprHPInterest_Sheet1;
                _with7.RowCount = _with7.RowCount + 1;
            }
        }

        private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHPInterest;
        }

        /// <summary>
        /// When a drop-down closes in the first column, maps the chosen description to a percentage
        /// rate. The rate is written as a fraction into column 1 of the same row.
        /// </summary>
        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {

            int iTaxRate = 0;
            // Closing a drop-down in any other column, or leaving the cell blank, changes nothing.
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0 )
            {
                // Matching is exact on the full text. A description that differs in any character
                // falls through with iTaxRate still 0.
                switch (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text ?? "")
                {
                    case "111A (STCG on shares where STT paid)":
                        {
                            iTaxRate = 15;
                            break;
                        }

                    case "115AD (STCG for FIIs on securities where STT not paid)":
                        {
                            iTaxRate = 30;
                            break;
                        }

                    case "112 proviso (LTCG on listed securities/ units without indexation)":
                        {
                            iTaxRate = 10;
                            break;
                        }

                    case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        {
                            iTaxRate = 10;
                            break;
                        }

                    case "115AC (LTCG for non-resident on bonds/GDR)":
                        {
                            iTaxRate = 10;
                            break;
                        }

                    case "115ACA (LTCG for an employee of specified company on GDR)":
                        {
                            iTaxRate = 10;
                            break;
                        }

                    case "115AD (LTCG for FIIs on securities)":
                        {
                            iTaxRate = 10;
                            break;
                        }

                    case "115E(b) - Income by way of long term capital gains":
                        {
                            iTaxRate = 10;
                            break;
                        }

                    case "112 (LTCG on others)":
                        {
                            iTaxRate = 20;
                            break;
                        }

                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        {
                            iTaxRate = 30;
                            break;
                        }

                    case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        {
                            iTaxRate = 10;
                            break;
                        }

                    case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                        {
                            iTaxRate = 30;
                            break;
                        }

                    case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                        {
                            iTaxRate = 30;
                            break;
                        }
                }
                // The rate is stored as a fraction: 15 becomes 0.15, 30 becomes 0.3, and unmatched
                // text writes 0.
                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(iTaxRate / 100d);
            }
        }

        /// <summary>
        /// Toggles the co-owner group box. Each time it is shown, it is moved and resized to the
        /// same fixed bounds and brought to the front so sibling controls do not cover it. Hiding
        /// it leaves those bounds unchanged.
        /// </summary>
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {

            if (!grpITR2CoOwnProperty.Visible)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.Location = new Point(85, 168);
                grpITR2CoOwnProperty.Size = new Size(731, 229);
                grpITR2CoOwnProperty.BringToFront();
            }
            else
            {
                grpITR2CoOwnProperty.Visible = false;
            }
        }


        /// <summary>
        /// After any edit, recomputes the derived rows of columns 2 through 7 of sprDOA, one column
        /// per pass. It then sets row 15 of column 1 and calls Cal_DEP_DCG. The row order inside
        /// each pass matters, because later rows read values written earlier in the same pass.
        /// </summary>
        private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double dtmp;
            short k;
            k = 2;
            do
            {
                // Row 3 is rows 0 plus 1 less row 2, floored at 0. For example, 100 + 50 - 200 is
                // -50, which is stored as 0.
                sprDOA_Sheet1.Cells[3, k].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, k].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, k].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[3, k].Value) < 0d) { sprDOA_Sheet1.Cells[3, k].Value = 0; }
                // dtmp is the amount by which row 2 exceeds rows 0 and 1 together. In the example
                // above it is 50; when there is no excess it is zero or negative.
                dtmp = Conversion.Val(sprDOA_Sheet1.Cells[2, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, k].Value);
                // Row 6 starts from row 4 less row 5, and is 0 if that is negative. Otherwise any
                // positive dtmp is also subtracted, and the result is floored at 0 again. With
                // rows 4 and 5 at 300 and 100 and dtmp at 50, row 6 is 150. IIf evaluates both
                // branches before choosing, and both are plain arithmetic here.
                sprDOA_Sheet1.Cells[6, k].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[4, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, k].Value) < 0.0, 0, (dtmp > 0.0 ? (Conversion.Val(sprDOA_Sheet1.Cells[4, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, k].Value)) - dtmp : Conversion.Val(sprDOA_Sheet1.Cells[4, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, k].Value))));
                if (Conversion.Val(sprDOA_Sheet1.Cells[6, k].Value) < 0d) { sprDOA_Sheet1.Cells[6, k].Value = 0; }

                // DOACalculation receives the edited column from the event, not k. It is called on
                // each pass while the check box is ticked and the active column index is above 0,
                // and it runs before rows 9 and 11 are recomputed.
                if ((chkAutoCalculatrDEM.Checked & sprDOA_Sheet1.ActiveColumnIndex > 0))
                {
                    DOACalculation(e.Column);
                }
                // Row 9 is rows 7 plus 8, and row 11 is row 9 less row 10. Row 11 is not floored,
                // so it can go negative.
                sprDOA_Sheet1.Cells[9, k].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, k].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, k].Value);
                sprDOA_Sheet1.Cells[11, k].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, k].Value);
                // A non-zero row 14 forces row 15 to 0. Otherwise row 15 starts from rows 4 less 5
                // when row 6 is 0, or from row 6 when it is not. In both cases row 3 is added, row
                // 9 is subtracted, and the result is floored at 0.
                if (Conversion.Val(sprDOA_Sheet1.Cells[14, k].Value) == 0d)
                {
                    if (Conversion.Val(sprDOA_Sheet1.Cells[6, k].Value) == 0d)
                    {
                        // For example, rows 3, 4, 5 and 9 at 0, 300, 100 and 50 give 150.
                        sprDOA_Sheet1.Cells[15, k].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, k].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, k].Value) < 0.0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, k].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, k].Value)));
                    }
                    else
                    {
                        // Using row 6 keeps the excess already taken off there. With row 3 at 0,
                        // row 6 at 150 and row 9 at 50, row 15 is 100.
                        sprDOA_Sheet1.Cells[15, k].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, k].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, k].Value) < 0.0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, k].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, k].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, k].Value)));
                    }
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, k].Value = (object)0;
                }
                // The checked increment cannot overflow, since k never exceeds 8, and the loop
                // ends after column 7.
                k = checked((short)unchecked((int)k + 1));
            }
            while (k <= 7);
            // Column 1 is outside the loop: its row 15 takes the numeric value of its row 0.
            // Cal_DEP_DCG runs only after every column has been written.
            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }
    }
}
