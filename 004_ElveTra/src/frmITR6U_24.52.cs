/*
 * Recomputes derived grid cells and running totals on the form whenever the user edits a grid or
 * text box. Most grid Change handlers first clear their total boxes, then walk rows 0 to
 * NonEmptyRowCount - 1 and add a column into a text box. Conversion.Val reads each value, so empty
 * or non-numeric text counts as 0 and only a leading number is used. Several results travel
 * further: into fixed cells of sprLTCG (column 4 of rows 40, 74 and 98), or into text boxes whose
 * own TextChanged handlers compute more, so one edit can cascade. Advance handlers add a row when
 * the user moves past the last one, and MouseDown/MouseEnter handlers record the touched grid in
 * the shared TPITRMod1.activeSpread.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra {
    public partial class frmITR6U_24 : Form {
        /// <summary>
        /// Computes one row of sprCG112A, and the order of steps matters because each step reads
        /// cells written just before it. Column 5 is set only for rows whose column 0 is exactly
        /// "BE". Other rows keep whatever column 5 already holds. Example: col3=100, col4=50 gives
        /// col5=5000; col9=40 gives col10=4000; col8=min(4000,5000)=4000; with col7=4500,
        /// col6=4500; with col11=200, col12=4700; col13=5000-4700=300.
        /// </summary>
        private void Cal_Capital112A(short intRow) {
            // Binary comparison, so "be" or "BE " with a trailing space does not match.
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells.Get(intRow, 0).Value, "BE", false)) {
                sprCG112A_Sheet1.Cells.Get(intRow, 5).Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 3).Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 4).Value)), 4);
            }

            sprCG112A_Sheet1.Cells.Get(intRow, 10).Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 3).Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 9).Value)), 4);


            // The IIf returns the smaller of columns 10 and 5, so column 8 never exceeds column 5.
            sprCG112A_Sheet1.Cells.Get(intRow, 8).Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 10).Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 5).Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 5).Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 10).Value))));
            // The IIf returns the larger of columns 8 and 7, so column 7 acts as a floor for
            // column 6.
            sprCG112A_Sheet1.Cells.Get(intRow, 6).Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 8).Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 7).Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 7).Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 8).Value))));
            // Math.Round with no digit count rounds to a whole number, and midpoints go to the
            // even neighbour, so 2.5 becomes 2.
            sprCG112A_Sheet1.Cells.Get(intRow, 12).Value = Math.Round((Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 6).Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 11).Value))));
            sprCG112A_Sheet1.Cells.Get(intRow, 13).Value = Math.Round((Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 5).Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells.Get(intRow, 12).Value))));
        }
        private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e) {

            // Convert.ToInt16 throws OverflowException for rows above 32767.
            Cal_Capital115AD(Convert.ToInt16(e.Row));

        }
        private void sprVDA_Advance(object sender, AdvanceEventArgs e) {
            // AdvanceNext is true when the user moves forward past the last cell, so the grid
            // grows one row at a time. The other Advance handlers below work the same way.
            if (e.AdvanceNext) {
                sprVDA_Sheet1.RowCount = sprVDA_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Column 5 of each row is column 4 minus column 3, floored at 0. For example 1000 and 800
        /// give 200, and 800 and 1000 give 0. Only rows whose column 2 text exactly matches one of
        /// the two category strings add to a total. Other rows still get column 5 but count toward
        /// neither total.
        /// </summary>
        private void sprVDA_Change(object sender, ChangeEventArgs e) {
            // Totals restart from empty text, which Val reads as 0, so rows are never counted
            // twice across calls.
            txtTotalVDABP.Text = "";
            txtTotalVDACG.Text = "";

            for (var i = 0; i <= sprVDA_Sheet1.NonEmptyRowCount - 1; i++) {
                sprVDA_Sheet1.Cells.Get(i, 5).Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells.Get(i, 4).Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells.Get(i, 3).Value));

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells.Get(i, 5).Value)) < 0d)
                    sprVDA_Sheet1.Cells.Get(i, 5).Value = 0;
                if (Operators.CompareString(sprVDA_Sheet1.Cells.Get(i, 2).Text, "BI : Business Income", false) == 0) {
                    txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells.Get(i, 5).Value)));
                }
                else if (Operators.CompareString(sprVDA_Sheet1.Cells.Get(i, 2).Text, "CG : Capital Gain", false) == 0) {
                    txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells.Get(i, 5).Value)));
                }
            }

            // Setting txtVDACG fires txtVDACG_TextChanged, which refreshes txtTotalCGTI. txtCGC2
            // only takes effect in txtCGC3 the next time txtTotalCG changes.
            txtVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            return;
        }

        /// <summary>
        /// Greys (224,224,224) some columns of the row, depending on the party type chosen in
        /// column 0. Colours return to transparent only in the last branch. So switching straight
        /// from one listed option to the other leaves the first option's grey columns grey, and
        /// column 1 is reset but never greyed.
        /// </summary>
        private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e) {
            if (Operators.CompareString(sprTCS_Sheet1.Cells.Get(e.Row, 0).Text, "O - Other Person", false) == 0) {
                sprTCS_Sheet1.Cells.Get(e.Row, 5).BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells.Get(e.Row, 8).BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells.Get(e.Row, 9).BackColor = Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells.Get(e.Row, 0).Text, "S - Self", false) == 0) {
                sprTCS_Sheet1.Cells.Get(e.Row, 2).BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells.Get(e.Row, 6).BackColor = Color.FromArgb(224, 224, 224);
            }
            else {
                sprTCS_Sheet1.Cells.Get(e.Row, 1).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 2).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 3).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 4).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 5).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 6).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 7).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 8).BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells.Get(e.Row, 9).BackColor = Color.Transparent;
            }
            return;
        }

        private void txtVDACG_TextChanged(object sender, EventArgs e) {

            // Runs only when txtVDACG changes, so a later edit to txtCGIncome alone does not
            // refresh this sum.
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtVDACG.Text));
        }

        private void txtTotalCG_TextChanged(object sender, EventArgs e) {

            // Triggered by txtTotalCG only; a change to txtCGC2 by itself does not update txtCGC3.
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
        }

        private void sprVDA_MouseDown(object sender, MouseEventArgs e) {
            // activeSpread is shared form-wide state that holds whichever grid was last touched.
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprVDA_MouseEnter(object sender, EventArgs e) {
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprSchIFPartenerDetail_MouseEnter(object sender, EventArgs e) {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e) {
            // Both boxes sum column 4, so they always end up holding the same total. The net
            // payable is not floored, so it goes negative when more has been paid than is due.
            txtTaxesPaid.Text = "";
            txtTotalAmountDeposited.Text = "";
            // The short index with Convert.ToInt16 limits the loop to 32767 rows before an
            // OverflowException.
            for (short i = 0; i <= Convert.ToInt16(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1); i++) {
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTPSAPaymentDetails_Sheet1.Cells.Get(i, 4).Value)));
                txtTotalAmountDeposited.Text = Conversions.ToString(Conversion.Val(txtTotalAmountDeposited.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTPSAPaymentDetails_Sheet1.Cells.Get(i, 4).Value)));
            }

            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e) {
            // Each line reads the previous box's already rounded text, so the lines must stay in
            // this order. Example: 100000 gives 18000, then surcharge 2160, then cess
            // round(20160*0.04)=806, then total 20966. The net payable is then the total minus
            // txtTaxesPaid.
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
            txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
            txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04))));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            // Repeated here so the net payable follows changes to either input, this box or the
            // payment grid.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                sprTPSAPaymentDetails_Sheet1.RowCount = sprTPSAPaymentDetails_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Sums column 5 into the share total and column 6 into the capital balance, recomputed
        /// from scratch on every change.
        /// </summary>
        private void sprSchIFPartenerDetail_Change(object sender, ChangeEventArgs e) {

            txtTotalAmtOfShare.Text = "";
            txtCapitalBalance.Text = "";
            for (short i = 0; i <= Convert.ToInt16(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1); i++) {
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells.Get(i, 5).Value)));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells.Get(i, 6).Value)));
            }
        }

        private void sprSchIFPartenerDetail_Advance(object sender, AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                sprSchIFPartenerDetail_Sheet1.RowCount = sprSchIFPartenerDetail_Sheet1.RowCount + 1;
            }
        }

        private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprTPSAPaymentDetails_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprTPSAPaymentDetails;
        }

        /// <summary>
        /// Every row adds column 0 to TextBox54. Rows whose column 6 is exactly "No" go to the
        /// taxable total, and every other row, blank included, goes to the non-taxable total. So
        /// the two partial totals always add up to TextBox54.
        /// </summary>
        private void sprDeduct9_Change(object sender, ChangeEventArgs e) {
            txtTotalAmtNotTaxUsDTAALtcg.Text = "";
            txtTotalAmtTaxUsDTAALtcg.Text = "";
            TextBox54.Text = "";

            for (short i = 0; i <= Convert.ToInt16(sprDeduct9_Sheet1.NonEmptyRowCount - 1); i++) {
                TextBox54.Text = Conversions.ToString(Conversion.Val(TextBox54.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells.Get(i, 0).Value)));    //total lcg80C 
                if (Operators.CompareString(sprDeduct9_Sheet1.Cells.Get(i, 6).Text, "No", false) == 0) {
                    txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells.Get(i, 0).Value)));    //taxable lcg80C
                }
                else {
                    txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells.Get(i, 0).Value)));    //nontaxable lcg80C
                }
            }
            // Only the non-taxable total is carried into sprLTCG, at the fixed row 98, column 4.
            sprLTCG_Sheet1.Cells.Get(98, 4).Value = Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text);
        }

        private void sprDeduct9_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprDeduct9;
        }

        /// <summary>
        /// Splits a combo choice of the form "code - text" into two cells: "A - B" leaves "A" in
        /// column 2 and "B" in column 3. With more than one hyphen, only the first two pieces are
        /// kept, so "X - Y - Z" stores "X" and "Y". Text without a hyphen is left untouched. After
        /// a split, column 2 holds no hyphen, so a second close-up does not split it again.
        /// </summary>
        private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e) {

            //variable initialise
            string strValue = "";

            if (sprSTCG4_Sheet1.Cells.Get(e.Row, 2).Text.Contains("-")) {
                strValue = sprSTCG4_Sheet1.Cells.Get(e.Row, 2).Text;
                sprSTCG4_Sheet1.Cells.Get(e.Row, 2).Text = Strings.Trim(Strings.Split(strValue, "-", -1, CompareMethod.Binary)[0]);
                sprSTCG4_Sheet1.Cells.Get(e.Row, 3).Text = Strings.Trim(Strings.Split(strValue, "-", -1, CompareMethod.Binary)[1]);
            }

        }
        private void sprSTCG4_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprSTCG4;
        }

        /// <summary>
        /// Same split as sprSTCG4_ComboCloseUp, applied to columns 2 and 3 of sprDeduct9.
        /// </summary>
        private void sprDeduct9_ComboCloseUp(object sender, EditorNotifyEventArgs e) {

            //variable initialise
            string strValue = "";

            if (sprDeduct9_Sheet1.Cells.Get(e.Row, 2).Text.Contains("-")) {
                strValue = sprDeduct9_Sheet1.Cells.Get(e.Row, 2).Text;
                sprDeduct9_Sheet1.Cells.Get(e.Row, 2).Text = Strings.Trim(Strings.Split(strValue, "-", -1, CompareMethod.Binary)[0]);
                sprDeduct9_Sheet1.Cells.Get(e.Row, 3).Text = Strings.Trim(Strings.Split(strValue, "-", -1, CompareMethod.Binary)[1]);
            }

        }
        private void cbo115BA_TextChanged(object sender, EventArgs e) {

        }
        private void txtOS562xii_TextChanged(object sender, EventArgs e) {
            // Reuses the grid's recalculation by calling its handler directly with null for both
            // arguments, so that handler must not rely on sender or e.
            sprOS2_Change(null, null);
        }

        private void sprSch80IAC_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread =  sprSch80IAC;
        }

        private void sprSch80IAC_Advance(object sender, AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                sprSch80IAC_Sheet1.RowCount = sprSch80IAC_Sheet1.RowCount + 1;
            }
        }

        private void sprSch80LA_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread =  sprsch80LA;
        }

        private void sprsch80LA_Advance(object sender, AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprsch80LA_Sheet1.RowCount = sprsch80LA_Sheet1.RowCount + 1;
            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread =  spr80GGC;
        }

        private void spr80GGC_Advance(object sender, AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
            }
        }

        private void spr80GGA_Enter(object sender, EventArgs e) {
            // Entering a grid calls MaximiseSpread and leaving it calls MinimisedSprad; each grid
            // below is wired in the same pair.
            this.MaximiseSpread(this.spr80GGA);
        }

        private void spr80GGA_Leave(object sender, EventArgs e) {
            this.MinimisedSprad(this.spr80GGA);
        }

        private void sprsch80LA_Enter(object sender, EventArgs e) {
            this.MaximiseSpread(this.sprsch80LA);
        }

        private void sprsch80LA_Leave(object sender, EventArgs e) {
            this.MinimisedSprad(this.sprsch80LA);
        }

        private void sprSch80IAC_Enter(object sender, EventArgs e) {
            this.MaximiseSpread(this.sprSch80IAC);
        }

        private void sprSch80IAC_Leave(object sender, EventArgs e) {
            this.MinimisedSprad(this.sprSch80IAC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e) {
            this.MaximiseSpread(this.spr80GGC);
        }

        private void Label6_Click(object sender, EventArgs e) {

        }

        private void spr80GGC_Leave(object sender, EventArgs e) {
            this.MinimisedSprad(this.spr80GGC);
        }

        /// <summary>
        /// Totals restart at "0" rather than empty text; Val gives 0 for both.
        /// </summary>
        private void spr80GGC_Change(object sender, ChangeEventArgs e) {
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            for (short i = 0; i <= Convert.ToInt16(spr80GGC_Sheet1.NonEmptyRowCount - 1); i++) {
                // Column 3 is the late-bound sum of the raw values in columns 1 and 2, not their
                // Val results, so the outcome depends on the types stored in the cells.
                spr80GGC_Sheet1.Cells.Get(i, 3).Value = Operators.AddObject(spr80GGC_Sheet1.Cells.Get(i, 1).Value, spr80GGC_Sheet1.Cells.Get(i, 2).Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells.Get(i, 1).Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells.Get(i, 2).Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells.Get(i, 3).Value)));
                // Column 4 is summed as it stands; this handler never computes it.
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells.Get(i, 4).Value)));
            }
        }

        /// <summary>
        /// Sums only column 7 of each filled row into the total.
        /// </summary>
        private void sprsch80LA_Change(object sender, ChangeEventArgs e) {
            txtsch80LATotal.Text = "";
            for (short i = 0; i <= Convert.ToInt16(sprsch80LA_Sheet1.NonEmptyRowCount - 1); i++) {
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprsch80LA_Sheet1.Cells.Get(i, 7).Value)));
            }
        }

        /// <summary>
        /// Splits the difference between tax and refund into a payable and a refund box, each
        /// floored at 0, so at most one is non-zero. Example: tax 5000 and refund 3000 give payable
        /// 2000 and refund 0; equal amounts give 0 in both. It is triggered only by the tax box,
        /// not by txtRefund.
        /// </summary>
        private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e) {

            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));

            if (Conversion.Val(txtTaxPay115TD.Text) < 0d) {
                txtTaxPay115TD.Text = Conversions.ToString(0);
            }

            if (Conversion.Val(txtNetRefund115TD.Text) < 0d) {
                txtNetRefund115TD.Text = Conversions.ToString(0);
            }
        }

        private void txtBalance115AD_TextChanged(object sender, EventArgs e) {
            // Writes to a fixed position, row 74 column 4 of sprLTCG, so that grid's row layout
            // must keep this row in place.
            sprLTCG_Sheet1.Cells.Get(74, 4).Value = Conversion.Val(txtBalance115AD.Text);
        }

        private void txtBalance112A_TextChanged(object sender, EventArgs e) {
            // Same as above for row 40, column 4 of sprLTCG.
            sprLTCG_Sheet1.Cells.Get(40, 4).Value = Conversion.Val(txtBalance112A.Text);
        }

        /// <summary>
        /// Recomputes four derived columns per row, and column 7 must be filled before columns 9
        /// and 11 that build on it. Example: col4=10, col5=20, col6=30 gives col7=60; col8=40 gives
        /// col9=100; col10=25 gives col11=75. Column 3 is column 1 minus column 2 and stands alone.
        /// </summary>
        private void sprBBS_Change(object sender, ChangeEventArgs e) {

            for (short i = 0; i <= Convert.ToInt16(sprBBS_Sheet1.NonEmptyRowCount - 1); i++) {
                sprBBS_Sheet1.Cells.Get(i, 3).Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 1).Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 2).Value));
                sprBBS_Sheet1.Cells.Get(i, 7).Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 5).Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 6).Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 4).Value));
                sprBBS_Sheet1.Cells.Get(i, 9).Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 8).Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 7).Value));
                sprBBS_Sheet1.Cells.Get(i, 11).Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 9).Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells.Get(i, 10).Value));
            }
        }

        private void sprIASDetails_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprIASDetails;
        }

        /// <summary>
        /// Sums column 1 of every filled row into the pass-through income box, recomputed from
        /// empty on each change.
        /// </summary>
        private void sprOSPTI_Change(object sender, ChangeEventArgs e) {
            txtOS_SI_PassIncome.Text = "";
            for (short i = 0; i <= Convert.ToInt16(sprOSPTI_Sheet1.NonEmptyRowCount - 1); i++) {
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells.Get(i, 1).Value)));
            }
        }
    }
}
