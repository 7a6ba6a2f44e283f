/*
 * Event handlers for a capital-gains and deduction entry form built on FarPoint Spread grids. An
 * edit in the 112A or 115AD grid recalculates only that row's derived columns, through
 * Cal_Capital112A or Cal_Capital115AD. The 115AD Change handler then re-sums every row into totals
 * text boxes and copies three of those totals into fixed cells of sprLTCG_Sheet1. Advance handlers
 * add a row or column when the user moves forward past a grid's end, and MouseDown handlers record
 * the clicked grid in the shared TPITRMod1.activeSpread. The remaining handlers enable or reset
 * dependent controls and cap the health-insurance figures.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing.Printing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Recalculates only the derived cells of the edited row; no totals are touched here. The
        /// checked cast throws OverflowException for a row index above 32767.
        /// </summary>
        private void sprCG112A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            this.Cal_Capital112A(checked((short)e.Row));
        }

        /// <summary>
        /// Rebuilds every 115AD total from scratch. Each box is cleared first because the loop adds
        /// onto the box's current text; without the clearing, totals would pile up across events.
        /// Since Val("") is 0, each sum starts at zero.
        /// </summary>
        private void sprCG115AD_Change(object sender, ChangeEventArgs e)
        {
            this.txtSaleValue115AD.Text = "";
            this.txtCostAcqWithoutIndx115AD.Text = "";
            this.txtAcquisitionCost115AD.Text = "";
            this.txtLTCGBeforelowerB1B2115AD.Text = "";
            this.txtFairMktValueCapAst115AD.Text = "";
            this.txtFMV115AD.Text = "";
            this.txtExpExclCnctTransfer115AD.Text = "";
            this.txtDeductions115AD.Text = "";
            this.txtBalance115AD.Text = "";
            this.txtTot115AD.Text = "";
            this.txtTot115ADAft23July.Text = "";
            this.txtTot115ADBef23July.Text = "";
            // Rows 0 to NonEmptyRowCount - 1 are summed. With no non-empty rows, lastRow is -1,
            // the loop is skipped, and every total ends as "0" after rounding.
            short lastRow = checked((short)(this.sprCG115AD_Sheet1.NonEmptyRowCount - 1));
            for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
            {
                // Running sums are kept as text: each step parses the box with Val, adds the
                // cell's Val and writes the result back. Val reads only the leading number, so
                // "12abc" counts as 12 and non-numeric text as 0. Columns 6 to 14 map to the boxes
                // in order, except that column 10 feeds txtFMV115AD and column 11 feeds
                // txtFairMktValueCapAst115AD.
                this.txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(this.txtSaleValue115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 6].Value)));
                this.txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 7].Value)));
                this.txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(this.txtAcquisitionCost115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 8].Value)));
                this.txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 9].Value)));
                this.txtFMV115AD.Text = Conversions.ToString(Conversion.Val(this.txtFMV115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 10].Value)));
                this.txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(this.txtFairMktValueCapAst115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 11].Value)));
                this.txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 12].Value)));
                this.txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(this.txtDeductions115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 13].Value)));
                this.txtBalance115AD.Text = Conversions.ToString(Conversion.Val(this.txtBalance115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 14].Value)));
                // The marker in column 1 decides which dated subtotal receives the row's column-14
                // balance. The comparison is binary, so only the exact text "BE" or "AE" matches.
                // A row with any other marker still adds to txtBalance115AD but to neither
                // subtotal.
                if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[(int)row, 1].Value, "BE", false))
                {
                    this.txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(this.txtTot115ADBef23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 14].Value)));
                }
                else if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[(int)row, 1].Value, "AE", false))
                {
                    this.txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(this.txtTot115ADAft23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)row, 14].Value)));
                }
            }

            // Rounding is applied once to the finished sums, not row by row, so fractions from
            // several rows can add up first. Math.Round on a double rounds halves to even: 2.5
            // becomes 2 and 3.5 becomes 4.
            this.txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtSaleValue115AD.Text)));
            this.txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text)));
            this.txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAcquisitionCost115AD.Text)));
            this.txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text)));
            this.txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFMV115AD.Text)));
            this.txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFairMktValueCapAst115AD.Text)));
            this.txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text)));
            this.txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtDeductions115AD.Text)));
            this.txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtBalance115AD.Text)));
            this.txtTot115ADBef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTot115ADBef23July.Text)));
            this.txtTot115ADAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTot115ADAft23July.Text)));
            // The grand total is the before-subtotal plus the after-subtotal, not the balance. For
            // example, rows BE 1000, AE 500 and an unmarked row of 200 give a balance of 1700 but
            // a total of 1500.
            this.txtTot115AD.Text = Conversions.ToString(Conversion.Val(this.txtTot115ADBef23July.Text) + Conversion.Val(this.txtTot115ADAft23July.Text));
            // Column 4 of rows 105, 107 and 108 of sprLTCG_Sheet1 receives the balance, the
            // before-subtotal and the after-subtotal.
            this.sprLTCG_Sheet1.Cells[105, 4].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(this.txtBalance115AD.Text))));
            this.sprLTCG_Sheet1.Cells[107, 4].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(this.txtTot115ADBef23July.Text))));
            this.sprLTCG_Sheet1.Cells[108, 4].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(this.txtTot115ADAft23July.Text))));
            // While blnLoadFormITR is set, the recalculation of sprLTCG is skipped. Otherwise
            // sprLTCG_Change is called directly, with a null sender and null arguments.
            if (!this.blnLoadFormITR)
            {
                this.sprLTCG_Change((object)null, (ChangeEventArgs)null);
            }
        }

        /// <summary>
        /// Derives one row's columns in a fixed order, each step using cells written by earlier
        /// steps, so the order of the steps must stay as it is. Example for a "BE" row: col4=100
        /// and col5=50 give col6=5000; col10=30 gives col11=3000; col9=min(3000,5000)=3000;
        /// col8=2000 gives col7=max(3000,2000)=3000; col12=100 gives col13=3100;
        /// col14=5000-3100=1900.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            // Only a row whose column 0 holds exactly "BE" gets column 6 computed as column 4
            // times column 5. Any other row keeps whatever column 6 already holds and has it
            // rounded.
            if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
            {
                this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue((Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value))));
            }

            // Math.Round is called late-bound, so the overload is chosen at run time from the type
            // of the cell's current value.
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet((object)null, typeof(Math), "Round", new object[] {
        RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)
      }, (string[])null, (Type[])null, (bool[])null));
            // Column 11 is the rounded product of column 4 and column 10.
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value)))));
            // Column 9 takes the smaller of columns 11 and 6: IIf yields column 6 when column 11
            // exceeds it, and column 11 otherwise. This step must run after both of those columns
            // are set.
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value = RuntimeHelpers.GetObjectValue((Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value)))));
            // Column 7 takes the larger of columns 9 and 8, rounded late-bound; it therefore
            // depends on the column 9 just written.
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet((object)null, typeof(Math), "Round", new object[] {
        RuntimeHelpers.GetObjectValue((Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value)))))
      }, (string[])null, (Type[])null, (bool[])null));
            // Column 13 is column 7 plus column 12, rounded.
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value)))));
            // Column 14 is column 6 minus column 13. Nothing stops it from going negative when
            // column 13 is larger.
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 14].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value)))));
        }

        /// <summary>
        /// Runs the same column chain as Cal_Capital115AD on sprCG112A, with two differences: the
        /// "BE" product is rounded as soon as it is written, and column 7 is stored without
        /// rounding.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            if (Operators.ConditionalCompareObjectEqual(this.sprCG112A_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
            {
                this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value)))));
            }

            this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet((object)null, typeof(Math), "Round", new object[] {
        RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)
      }, (string[])null, (Type[])null, (bool[])null));
            this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value)))));
            this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value = RuntimeHelpers.GetObjectValue((Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value)))));
            this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value = RuntimeHelpers.GetObjectValue((Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value)))));
            this.sprCG112A_Sheet1.Cells[(int)intRow, 13].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 12].Value)))));
            this.sprCG112A_Sheet1.Cells[(int)intRow, 14].Value = RuntimeHelpers.GetObjectValue((Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 13].Value)))));
        }

        /// <summary>
        /// Recalculates only the edited row; the 115AD totals are rebuilt in sprCG115AD_Change.
        /// </summary>
        private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            this.Cal_Capital115AD(checked((short)e.Row));
        }

        private void sprCG115AD_Advance(object sender, AdvanceEventArgs e)
        {
            // The grid gains one row each time the user moves forward past its end. Moving
            // backward adds nothing.
            if (e.AdvanceNext)
            {
                this.sprCG115AD_Sheet1.RowCount = checked(this.sprCG115AD_Sheet1.RowCount + 1);
            }
        }

        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            // Saves the clicked grid in the shared TPITRMod1.activeSpread, where other code can
            // look up which grid was clicked last.
            TPITRMod1.activeSpread = this.sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprCG115AD;
        }

        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprSchBA_Sheet1.RowCount = checked(this.sprSchBA_Sheet1.RowCount + 1);
            }
        }

        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Land grids grow by a column instead of a row. SprLandWidth is called after
                // ColumnCount is raised, so it receives the sheet with the new column already in
                // place.
                this.sprLTCGLand_Sheet1.ColumnCount = checked(this.sprLTCGLand_Sheet1.ColumnCount + 1);
                TPITRMod1.SprLandWidth(this.sprLTCGLand_Sheet1);
            }
        }

        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprSTCGLand_Sheet1.ColumnCount = checked(this.sprSTCGLand_Sheet1.ColumnCount + 1);
                TPITRMod1.SprLandWidth(this.sprSTCGLand_Sheet1);
            }
        }

        private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprBankForeign_Sheet1.RowCount = checked(this.sprBankForeign_Sheet1.RowCount + 1);
            }
        }

        private void sprITR2SchdFSI_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Column 7 takes the smaller of columns 5 and 6. The comparison uses Val, but the raw
            // cell value is what gets copied. On a tie, column 6 is used. Example: 800 and 500
            // give 500.
            this.sprITR2SchdFSI_Sheet1.Cells[(int)e.Row, 7].Value = RuntimeHelpers.GetObjectValue((Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[(int)e.Row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[(int)e.Row, 6].Value)), RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[(int)e.Row, 5].Value), RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[(int)e.Row, 6].Value))));
        }

        private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The comparison is binary, so only the exact text "Yes" enables the dependent inputs;
            // "yes" counts as any other answer.
            if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
            {
                this.cboDiposited1Crore.Enabled = true;
                this.cboTravelExpenses.Enabled = true;
                this.cboElectric.Enabled = true;
                this.txtDiposited1Crore.Enabled = true;
                this.txtTravelExpenses.Enabled = true;
                this.txtElectric.Enabled = true;
            }
            else
            {
                this.cboDiposited1Crore.Enabled = false;
                this.cboTravelExpenses.Enabled = false;
                this.cboElectric.Enabled = false;
                this.txtDiposited1Crore.Enabled = false;
                this.txtTravelExpenses.Enabled = false;
                this.txtElectric.Enabled = false;
                // Disabling also blanks the combo boxes and sets the text boxes to "0", so a later
                // "Yes" enables them again without bringing back the old entries.
                this.cboDiposited1Crore.Text = "";
                this.cboTravelExpenses.Text = "";
                this.cboElectric.Text = "";
                this.txtDiposited1Crore.Text = Conversions.ToString((int)0);
                this.txtTravelExpenses.Text = Conversions.ToString((int)0);
                this.txtElectric.Text = Conversions.ToString((int)0);
            }
        }

        private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
        {
            // The preventive-checkup amount is capped at 5000 by overwriting the user's entry. The
            // test is >= 5001, so a value such as 5000.5 passes unchanged.
            if (Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
            {
                this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString((int)5000);
            }

            // The claim is the premium plus the checkup, capped at 25000. Example: premium 22000
            // and checkup 6000 give a checkup of 5000, a sum of 27000, and a claim of 25000.
            this.txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(this.txtHealthInsPremSlfFam.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(this.txtSelfAndFamily.Text) >= 25001.0)
            {
                this.txtSelfAndFamily.Text = Conversions.ToString((int)25000);
            }
        }

        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
            {
                this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString((int)5000);
            }

            // The senior-citizen claim adds medical expenditure to the premium and checkup and is
            // capped at 50000 instead of 25000.
            this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
            {
                this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString((int)50000);
            }
        }

        private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtPrevHlthChckUpParents.Text) >= 5001.0)
            {
                this.txtPrevHlthChckUpParents.Text = Conversions.ToString((int)5000);
            }

            // Same rule as for self and family: the checkup is capped at 5000 and the parents'
            // claim at 25000.
            this.txtParents.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParents.Text) + Conversion.Val(this.txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(this.txtParents.Text) >= 25001.0)
            {
                this.txtParents.Text = Conversions.ToString((int)25000);
            }
        }

        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
            {
                this.txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString((int)5000);
            }

            // The senior-citizen parents' claim includes medical expenditure and is capped at
            // 50000.
            this.txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(this.txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(this.txtParentsSeniorCitizen.Text) >= 50001.0)
            {
                this.txtParentsSeniorCitizen.Text = Conversions.ToString((int)50000);
            }
        }
    }
}
