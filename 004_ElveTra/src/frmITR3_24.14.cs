/*
 * Event handlers and helpers on a form that keep derived cells and text boxes in step with what
 * the user types into FarPoint Spread grids. Every computed value is written straight back into
 * grid cells or text boxes, so those controls are the only state the handlers share. The sprDOA
 * change handler rebuilds rows of sprDOA for columns 2 to 7 and, when the auto-calculate box is
 * ticked, calls DOACalculation to fill rows 7 and 8 before they are summed. It then calls
 * Cal_DEP_DCG. DPMCalculation applies the same rate pattern to sprDPM for columns 1 to 4. Parsing
 * goes through Conversion.Val, so blank or non-numeric cells count as 0.
 */
namespace ElveTra
{
    using System;
    using System.Drawing;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Syncfusion.DocIO.DLS;
    using Syncfusion.DocToPDFConverter;
    using Syncfusion.Pdf;
    using Syncfusion.Pdf.Tables;
    using System.Windows.Forms;

    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        #region Methods and Functions

        private void sprSchIFPartenerDetail_Change(object sender, ChangeEventArgs e)
        {
                // Both totals are cleared first because the loop adds onto the current text.
                // Without the reset, every edit would add the whole column again.
                this.txtTotalAmtOfShare.Text = "";
                this.txtCapitalBalance.Text = "";

                // NonEmptyRowCount runs up to the last row that holds data, so blank rows in
                // between add 0. For example, column 5 values 500 and 300 give "800".
                for (int i = 0; i <= (this.sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    // The running sum is kept in the text box itself, so it is parsed and
                    // formatted again on each pass.
                    this.txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(this.txtTotalAmtOfShare.Text) + Conversion.Val(this.sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value));
                    this.txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(this.txtCapitalBalance.Text) + Conversion.Val(this.sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value));
                }
        }

        private void txtTotalSch10A_TextChanged(object sender, System.EventArgs e)
        {
                // The value is read from txtTotalSch10AA, not from the box that raised the event.
                // Val turns text with no leading number into 0.
                this.txtDeduction10A.Text = Conversions.ToString(Conversion.Val(this.txtTotalSch10AA.Text));
        }

        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
                int intRate = 0;
                // Only a non-empty choice in column 0 sets a rate. Picks in other columns leave
                // column 1 as it is.
                if (Operators.CompareString(this.sprIncChargebleIT3_Sheet1.Cells[e.Row,e.Column].Text, "", false) != 0 && e.Column == 0)
                {
                    // Matching is on the exact display text. A string not listed here leaves
                    // intRate at 0, so column 1 becomes "0".
                    switch (this.sprIncChargebleIT3_Sheet1.Cells[e.Row,e.Column].Text ?? "")
                    {
                        case "111A (STCG on shares where STT paid)":
                            {
                                intRate = 15;
                                break;
                            }

                        case "115AD (STCG for FIIs on securities where STT not paid)":
                            {
                                intRate = 30;
                                break;
                            }

                        case "112 proviso (LTCG on listed securities/ units without indexation)":
                            {
                                intRate = 10;
                                break;
                            }

                        case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                            {
                                intRate = 10;
                                break;
                            }

                        case "115AC (LTCG for non-resident on bonds/GDR)":
                            {
                                intRate = 10;
                                break;
                            }

                        case "115ACA (LTCG for an employee of specified company on GDR)":
                            {
                                intRate = 10;
                                break;
                            }

                        case "115AD (LTCG for FIIs on securities)":
                            {
                                intRate = 10;
                                break;
                            }

                        case "115E(b) - Income by way of long term capital gains":
                            {
                                intRate = 10;
                                break;
                            }

                        case "112 (LTCG on others)":
                            {
                                intRate = 20;
                                break;
                            }

                        case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                            {
                                intRate = 30;
                                break;
                            }

                        case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                            {
                                intRate = 10;
                                break;
                            }

                        case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                            {
                                intRate = 30;
                                break;
                            }

                        case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                            {
                                intRate = 30;
                                break;
                            }
                    }

                    // The whole-number percent is stored as a fraction. For example, "112 (LTCG on
                    // others)" gives 20, which is written as "0.2".
                    this.sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString((double)intRate / 100);
                }
        }

        private void cmdDetailsOfCoOwner_Click(object sender, System.EventArgs e)
        {
                // Toggles the group box. Each time it is shown, it gets a fixed position and size
                // and is raised above overlapping controls.
                if (this.grpITR2CoOwnProperty.Visible == false)
                {
                    this.grpITR2CoOwnProperty.Visible = true;
                    this.grpITR2CoOwnProperty.Location = new Point(85, 168);
                    this.grpITR2CoOwnProperty.Size = new Size(731, 229);
                    this.grpITR2CoOwnProperty.BringToFront();
                }
                else
                {
                    this.grpITR2CoOwnProperty.Visible = false;
                }
        }

        private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // dblTotalCYL holds row 2 minus rows 1 and 0, which is the amount by which row 3 would
            // fall below zero before the clamp.
            double dblTotalCYL=0;
            // RYear is the column index. The loop covers columns 2 to 7 inclusive, and column 1 is
            // handled after the loop.
            short RYear = 2;
            do
            {
                // Row 3 = row 0 + row 1 - row 2, floored at 0 on the next lines. For example, 100
                // + 0 - 150 gives -50, so row 3 is set to 0.
                this.sprDOA_Sheet1.Cells[3, RYear].Value = Conversion.Val(this.sprDOA_Sheet1.Cells[0, RYear].Value) + Conversion.Val(this.sprDOA_Sheet1.Cells[1, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[2, RYear].Value);
                if (Conversion.Val(this.sprDOA_Sheet1.Cells[3, RYear].Value) < 0)
                {
                    this.sprDOA_Sheet1.Cells[3, RYear].Value = 0;
                }
                dblTotalCYL = Conversion.Val(this.sprDOA_Sheet1.Cells[2, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[1, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[0, RYear].Value);
                // Row 6 is 0 when row 4 is less than row 5. Otherwise it is row 4 - row 5, less
                // any positive shortfall from row 3. For example, with a shortfall of 50 and rows
                // 4 and 5 at 200 and 20, row 6 = 180 - 50 = 130. A result below 0 is clamped on
                // the next lines.
                this.sprDOA_Sheet1.Cells[6, RYear].Value = Conversion.Val(this.sprDOA_Sheet1.Cells[4, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[5, RYear].Value) < 0 ? (object)0 : (object)(dblTotalCYL > 0 ? Conversion.Val(this.sprDOA_Sheet1.Cells[4, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[5, RYear].Value) - dblTotalCYL : Conversion.Val(this.sprDOA_Sheet1.Cells[4, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[5, RYear].Value));
                if (Conversion.Val(this.sprDOA_Sheet1.Cells[6, RYear].Value) < 0)
                {
                    this.sprDOA_Sheet1.Cells[6, RYear].Value = 0;
                }
                // The call passes e.Column, the edited column, not RYear. Rows 7 and 8 of the
                // edited column are refreshed on every pass, and the pass where RYear equals
                // e.Column uses the rows 3 and 6 just computed.
                if (this.chkAutoCalculatrDEM.Checked & this.sprDOA_Sheet1.ActiveColumnIndex > 0)
                {
                    this.DOACalculation(e.Column);
                }

                // This must run after DOACalculation so that row 9 (row 7 + row 8) picks up the
                // new rates. Row 11 is row 9 - row 10.
                this.sprDOA_Sheet1.Cells[9, RYear].Value = Conversion.Val(this.sprDOA_Sheet1.Cells[7, RYear].Value) + Conversion.Val(this.sprDOA_Sheet1.Cells[8, RYear].Value);
                this.sprDOA_Sheet1.Cells[11, RYear].Value = Conversion.Val(this.sprDOA_Sheet1.Cells[9, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[10, RYear].Value);
                // A non-zero row 14 forces row 15 to 0. Otherwise row 15 is the balance left after
                // row 9, floored at 0.
                if (Conversion.Val(this.sprDOA_Sheet1.Cells[14, RYear].Value) == 0)
                {
                    // When row 6 is zero, rows 4 and 5 are used directly. For example, with row 3
                    // = 500, row 4 = 100, row 5 = 150 and row 9 = 200, row 15 = 250.
                    if (Conversion.Val(this.sprDOA_Sheet1.Cells[6, RYear].Value) == 0)
                    {
                        this.sprDOA_Sheet1.Cells[15, RYear].Value = Conversion.Val(this.sprDOA_Sheet1.Cells[3, RYear].Value) + Conversion.Val(this.sprDOA_Sheet1.Cells[4, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[5, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[9, RYear].Value) < 0 ? (object)0 : (object)(Conversion.Val(this.sprDOA_Sheet1.Cells[3, RYear].Value) + Conversion.Val(this.sprDOA_Sheet1.Cells[4, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[5, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[9, RYear].Value));
                    }
                    else
                    {
                        this.sprDOA_Sheet1.Cells[15, RYear].Value = Conversion.Val(this.sprDOA_Sheet1.Cells[3, RYear].Value) + Conversion.Val(this.sprDOA_Sheet1.Cells[6, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[9, RYear].Value) < 0 ? (object)0 : (object)(Conversion.Val(this.sprDOA_Sheet1.Cells[3, RYear].Value) + Conversion.Val(this.sprDOA_Sheet1.Cells[6, RYear].Value) - Conversion.Val(this.sprDOA_Sheet1.Cells[9, RYear].Value));
                    }
                }
                else
                {
                    this.sprDOA_Sheet1.Cells[15, RYear].Value = 0;
                }
                // Adds 1 to the column index. The rounding and cast keep the value a short.
                RYear = (short)Math.Round(RYear + (double)1);
            }
            while (RYear <= 7);
                // Column 1 takes no part in the loop. Its row 15 copies row 0 before the dependent
                // recalculation in Cal_DEP_DCG runs.
                this.sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(this.sprDOA_Sheet1.Cells[0, 1].Value);
                this.Cal_DEP_DCG();
        }

        /// <summary>
        /// Fills rows 9 and 10 of sprDPM for the given column. Row 9 is row 5 times a column rate,
        /// and row 10 is row 8 times half that rate. Column 1 uses 0.15 and 0.075, column 2 uses
        /// 0.30 and 0.15, column 3 uses 0.40 and 0.20, and column 4 uses 0.45 and 0.225. Any other
        /// column is left unchanged.
        /// </summary>
        private void DPMCalculation(int intCol)
        {
            if (intCol == 1)
            {
                // The cell object is multiplied and then rounded through a late-bound Math.Round
                // to a whole number. Math.Round rounds halves to even, so 0.5 gives 0 and 1.5
                // gives 2.
                this.sprDPM_Sheet1.Cells[9, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[5, intCol].Value, 0.15) }, null, null, null);
                this.sprDPM_Sheet1.Cells[10, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[8, intCol].Value, 0.075) }, null, null, null);
            }

            if (intCol == 2)
            {
                this.sprDPM_Sheet1.Cells[9, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[5, intCol].Value, 0.30) }, null, null, null);
                this.sprDPM_Sheet1.Cells[10, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[8, intCol].Value, 0.15) }, null, null, null);
            }

            if (intCol == 3)
            {
                
                this.sprDPM_Sheet1.Cells[9, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[5, intCol].Value, 0.40) }, null, null, null);
                this.sprDPM_Sheet1.Cells[10, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[8, intCol].Value, 0.20) }, null, null, null);
            }

            if (intCol == 4)
            {
                this.sprDPM_Sheet1.Cells[9, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[5, intCol].Value, 0.45) }, null, null, null);
                this.sprDPM_Sheet1.Cells[10, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDPM_Sheet1.Cells[8, intCol].Value, 0.225) }, null, null, null);
            }
        }


        /// <summary>
        /// Fills rows 7 and 8 of sprDOA for one column. Row 7 is row 3 times the column rate, and
        /// row 8 is row 6 times half that rate, each rounded to a whole number. Columns 2 to 7 use
        /// rates 0.05, 0.10, 0.40, 0.10, 0.25 and 0.20. Other columns are left unchanged.
        /// </summary>
        private void DOACalculation(int intCol)
        {
            if (intCol == 2)
            {
                this.sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[3, intCol].Value, 0.05) }, null, null, null);
                this.sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[6, intCol].Value, 0.025) }, null, null, null);
            }

            if (intCol == 3)
            {
                this.sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[3, intCol].Value, 0.10) }, null, null, null);
                this.sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null);
            }

            if (intCol == 4)
            {
                // For example, row 3 = 1000 and row 6 = 130 in column 4 give row 7 = 400 and row 8
                // = 26.
                this.sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[3, intCol].Value, 0.40) }, null, null, null);
                this.sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[6, intCol].Value, 0.20) }, null, null, null);
            }

            if (intCol == 5)
            {
                this.sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[3, intCol].Value, 0.10) }, null, null, null);
                this.sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null);
            }

            if (intCol == 6)
            {
                this.sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[3, intCol].Value, 0.25) }, null, null, null);
                this.sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[6, intCol].Value, 0.125) }, null, null, null);
            }

            if (intCol == 7)
            {
                this.sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[3, intCol].Value, 0.20) }, null, null, null);
                this.sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(this.sprDOA_Sheet1.Cells[6, intCol].Value, 0.10) }, null, null, null);
            }
        }

        #endregion
    }
}
