/*
 * Recalculates totals on a return-entry form as the user types. Box and grid-cell text is turned
 * into numbers with Conversion.Val, where blank or non-numeric text counts as 0, and each sum is
 * written back as text. Text-box handlers add or subtract sibling boxes into a total box; writing
 * that box's Text raises its own TextChanged when the text differs, so totals such as turnover,
 * business income and salary income can feed later handlers. Grid Change handlers zero a total and
 * re-add one column over rows 0 to NonEmptyRowCount − 1, and Advance handlers add a row. Focus and
 * mouse handlers pass grids to TPITRMod1, whose activeSpread field they share, and a button copies
 * the data into the computation through clsSaveData.
 */
using Microsoft.VisualBasic;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Adds the two turnover boxes into txtTotal44AD. Assigning that box's Text raises its
        /// TextChanged, which lets the figure move on into the business-income total. Example:
        /// 120000 and 80000 give 200000.
        /// </summary>
        private void txtGTO6Per_TextChanged(object sender, System.EventArgs e)
        {
            (txtTotal44AD.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtGTO6Per.Text) + Conversion.Val(txtGTO8Per.Text)));
        }

        /// <summary>
        /// Business total is the 44AD total plus txt44ADA plus the 44AE total. Any of the three
        /// that is blank or starts with no digits adds 0, because Val reads only a leading number.
        /// </summary>
        private void txtTotal44AD_TextChanged(object sender, System.EventArgs e)
        {
            (txtTotalBP.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(txt44ADA.Text) + Conversion.Val(txtTotal44AE.Text)));
        }

        /// <summary>
        /// Copies the business total into txtBusinessIncome through a Val round-trip, so text such
        /// as "150000abc" becomes 150000 and blank text becomes 0.
        /// </summary>
        private void txtTotalBP_TextChanged(object sender, System.EventArgs e)
        {
            (txtBusinessIncome.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalBP.Text)));
        }

        /// <summary>
        /// Net salary adds salary, perquisites, profit in lieu and the two 89A-notified amounts,
        /// then subtracts the allowance total that sprSalAllowance_Change keeps and the 89A relief.
        /// Example: 600000 + 50000 + 0 + 0 + 0 − 20000 − 0 = 630000. A result below zero is written
        /// as is, with no clamp.
        /// </summary>
        private void txtSal_TextChanged(object sender, System.EventArgs e)
        {
            (txtSalNet.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text)));
        }

        /// <summary>
        /// Fills two boxes from the same three section 16 fields. Their sum goes to
        /// txtDeductionUs16, and net salary minus each of them goes to txtSalIncome. Example: net
        /// 630000 with 50000, 0 and 2500 gives a deduction of 52500 and an income of 577500.
        /// </summary>
        private void txtSalNet_TextChanged(object sender, System.EventArgs e)
        {
            (txtDeductionUs16.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text)));
            (txtSalIncome.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text)));
        }

        /// <summary>
        /// Annual value is rent less municipal tax, e.g. 240000 − 12000 = 228000. Writing it into
        /// txtHPAnnu raises that box's TextChanged, which drives the 30% step.
        /// </summary>
        private void txtHPRent_TextChanged(object sender, System.EventArgs e)
        {
            (txtHPAnnu.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text)));
        }

        /// <summary>
        /// The 30% figure must be written to txtHP30 before the next line reads it back, so house
        /// income uses the freshly rounded value; Math.Round rounds exact halves to the even
        /// neighbour. Example: annual value 228000 gives 68400, and with interest 100000 and
        /// unrealised rent 0 the income is 59600. A loss stays negative.
        /// </summary>
        private void txtHPAnnu_TextChanged(object sender, System.EventArgs e)
        {
            (txtHP30.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(System.Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3)));
            (txtHouseIncome.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text)));
        }

        /// <summary>
        /// Adds txtFinPartner, txtFinSecured, txtFinUnsecured, txtFinAdvance, txtFinSundryCre and
        /// txtFinLia with no subtraction, each read with Val so blanks add 0.
        /// </summary>
        private void txtFinPartner_TextChanged(object sender, System.EventArgs e)
        {
            (txtFinTotCapi.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtFinPartner.Text) + Conversion.Val(txtFinSecured.Text) + Conversion.Val(txtFinUnsecured.Text) + Conversion.Val(txtFinAdvance.Text) + Conversion.Val(txtFinSundryCre.Text) + Conversion.Val(txtFinLia.Text)));
        }

        /// <summary>
        /// Adds the seven asset boxes, from txtFinFixed through txtFinOtherAsset, in the same way.
        /// Nothing here compares this total with the capital total.
        /// </summary>
        private void txtFinFixed_TextChanged(object sender, System.EventArgs e)
        {
            (txtFinTotAsset.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtFinFixed.Text) + Conversion.Val(txtFinInventory.Text) + Conversion.Val(txtFinDebtors.Text) + Conversion.Val(txtFinBankBalance.Text) + Conversion.Val(txtFinCash.Text) + Conversion.Val(txtFinLoans.Text) + Conversion.Val(txtFinOtherAsset.Text)));
        }

        /// <summary>
        /// Each grid's Enter handler passes that grid to TPITRMod1.MaximiseSpread, and its Leave
        /// handler passes the same grid to MinimisedSprad, so the two calls bracket the time the
        /// grid has focus.
        /// </summary>
        private void sprTCS_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTCS);
        }

        /// <summary>
        /// Enter half of the MaximiseSpread/MinimisedSprad pair for the other-than-salary TDS grid.
        /// </summary>
        private void sprTDSOnOthThanSal_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDSOnOthThanSal);
        }


        private void sprTDSOnOthThanSal_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDSOnOthThanSal);
        }

        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread field on a mouse press. The grid
        /// pressed last stays there until another MouseDown handler replaces it.
        /// </summary>
        private void sprTDSOnOthThanSal_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDSOnOthThanSal;
        }

        /// <summary>
        /// Only a forward advance grows the sheet, by raising RowCount by one so a blank row is
        /// added at the end; a backward advance changes nothing.
        /// </summary>
        private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with7 = sprExemptIncome_Sheet1;
                _with7.RowCount = _with7.RowCount + 1;
            }
        }

        /// <summary>
        /// Rebuilds the exempt-income total from scratch. The box is set to 0, then column 2 of
        /// rows 0 through NonEmptyRowCount − 1 is added one row at a time, with the running sum
        /// kept as the box's own text and re-read with Val. With no filled rows the bound is −1 and
        /// the total stays 0. Example: 10000 and 5000 give 15000.
        /// </summary>
        private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            (txtExemptOth.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            var _with8 = sprExemptIncome_Sheet1;
            var loopTo = (short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                (txtExemptOth.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txtExemptOth.Text)) + Conversion.Val(_with8.Cells[i, 2].Value)));
        }

        /// <summary>
        /// Sums column 5 of the filled rows into txtTDS26QC first, and only then builds txtTDSPaid
        /// from salary TDS, the claimed amount and that new total. Swapping the two steps would
        /// pick up the previous 26QC figure. Example: 20000 + 5000 + 3000 = 28000.
        /// </summary>
        private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            (txtTDS26QC.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            var _with9 = sprTDS26QC_Sheet1;
            var loopTo = (short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                (txtTDS26QC.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(_with9.Cells[i, 5].Value)));
            (txtTDSPaid.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text)));
        }

        /// <summary>
        /// Marks this grid as TPITRMod1.activeSpread when it is clicked.
        /// </summary>
        private void sprTDS26QC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QC;
        }

        /// <summary>
        /// Unlike the other Advance handlers, this one calls AddRows at index NonEmptyRowCount. The
        /// new row goes right after the last filled row and any rows below it shift down, instead
        /// of RowCount growing at the end.
        /// </summary>
        private void sprTDS26QC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// Shows the frmBusinessMasterCode instance held by My.MyProject.Forms and brings it to the
        /// front so it is not left behind this form.
        /// </summary>
        private void btnBussMaster_Click(object sender, System.EventArgs e)
        {
            global::ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
            global::ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        /// <summary>
        /// Zeroes both deduction boxes, then walks the filled rows of sprDeduction once, adding
        /// column 1 into txtDeduction and column 2 into txtTotalDeduction in the same pass. The
        /// loop bound here is an int rather than a short.
        /// </summary>
        private void CallDeduction()
        {
            (txtDeduction.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            (txtTotalDeduction.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            var _with10 = sprDeduction_Sheet1;
            var loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                (txtDeduction.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(_with10.Cells[i, 1].Value)));
                (txtTotalDeduction.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(_with10.Cells[i, 2].Value)));
            }
        }

        /// <summary>
        /// GST total is column 1 of the filled rows, rebuilt from 0 on every change.
        /// </summary>
        private void sprGST_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            (txtGSTTot.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            var _with11 = sprGST_Sheet1;
            var loopTo = (short)(sprGST_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                (txtGSTTot.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txtGSTTot.Text)) + Conversion.Val(_with11.Cells[i, 1].Value)));
        }

        /// <summary>
        /// Forward-only row growth for the GST grid, one row per advance.
        /// </summary>
        private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with12 = sprGST_Sheet1;
                _with12.RowCount = _with12.RowCount + 1;
            }
        }

        /// <summary>
        /// When TPITRMod1.blnImportITR is set, the data goes straight to SaveToDataBase with the
        /// argument "4", with no prompt and no success message. Otherwise the same save runs only
        /// if the user answers Yes to a prompt saying existing incomes and tax details in the
        /// computation are replaced, and a message follows it. Answering No saves nothing.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, System.EventArgs e)
        {
            if (TPITRMod1.blnImportITR)
            {
                var obj = new clsSaveData();
                obj.SaveToDataBase("4");
            }
            else if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
            {
                var obj = new clsSaveData();
                obj.SaveToDataBase("4");
                Interaction.MsgBox("Data Saved Successfully..", Constants.vbOKOnly);
            }
        }

        /// <summary>
        /// Recomputes column 8 of the edited row as column 3 plus column 4 minus column 5, e.g.
        /// 10000 + 2000 − 7000 = 5000. Other rows keep their column 8.
        /// </summary>
        private void sprTDS26QC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            (sprTDS26QC_Sheet1.Cells[e.Row, 8].Value) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble((Conversion.Val(sprTDS26QC_Sheet1.Cells[e.Row, 3].Value) + Conversion.Val(sprTDS26QC_Sheet1.Cells[e.Row, 4].Value) - Conversion.Val(sprTDS26QC_Sheet1.Cells[e.Row, 5].Value))));
        }

        /// <summary>
        /// Allowance total is column 2 of the filled rows, rebuilt from 0; txtSal_TextChanged
        /// subtracts it from gross salary.
        /// </summary>
        private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            (txtSalAllow.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            var _with13 = sprSalAllowance_Sheet1;
            var loopTo = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                (txtSalAllow.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txtSalAllow.Text)) + Conversion.Val(_with13.Cells[i, 2].Value)));
        }

        /// <summary>
        /// Forward-only row growth for the other-sources grid.
        /// </summary>
        private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with14 = sprOS_Sheet1;
                _with14.RowCount = _with14.RowCount + 1;
            }
        }

        /// <summary>
        /// Sums column 2 of the filled rows in a local double rather than in the box, then writes
        /// that sum less the 57(iia) deduction and the 89A relief, e.g. 80000 − 15000 − 0 = 65000.
        /// txtDed57iia_TextChanged repeats these steps, so a change to the formula has to be made
        /// in both places.
        /// </summary>
        private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            (txtOtherIncom.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            double _sumOS = 0d;
            var _with15 = sprOS_Sheet1;
            var loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                _sumOS = _sumOS + Conversion.Val(_with15.Cells[i, 2].Value);
            (txtOtherIncom.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_sumOS - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text)));
        }

        /// <summary>
        /// Focus pair for the allowance grid, passing it to MaximiseSpread on entry and to
        /// MinimisedSprad on exit.
        /// </summary>
        private void sprSalAllowance_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSalAllowance);
        }

        private void sprSalAllowance_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSalAllowance);
        }

        private void sprOS_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS);
        }

        private void sprOS_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS);
        }

        private void sprExemptIncome_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprExemptIncome);
        }

        private void sprExemptIncome_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprExemptIncome);
        }

        private void sprDeduction_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDeduction);
        }

        private void sprDeduction_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDeduction);
        }

        /// <summary>
        /// Adds cash donation boxes A to D, each reading as 0 when blank.
        /// </summary>
        private void txtCashDonationA_TextChanged(object sender, System.EventArgs e)
        {
            (txtTotalCashDonat80G.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text)));
        }

        /// <summary>
        /// Adds the other-mode donation boxes A to D in the same way as the cash ones.
        /// </summary>
        private void txtOthDonationA_TextChanged(object sender, System.EventArgs e)
        {
            (txtTotalOthDonat80G.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text)));
        }

        /// <summary>
        /// Runs the same other-sources calculation as sprOS_Change. This lets a new 57(iia)
        /// deduction show in txtOtherIncom without any edit to the grid.
        /// </summary>
        private void txtDed57iia_TextChanged(object sender, System.EventArgs e)
        {
            (txtOtherIncom.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            double _sumOS = 0d;
            var _with16 = sprOS_Sheet1;
            var loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                _sumOS = _sumOS + Conversion.Val(_with16.Cells[i, 2].Value);
            (txtOtherIncom.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_sumOS - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text)));
        }

        /// <summary>
        /// Forward-only row growth for the allowance grid.
        /// </summary>
        private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with17 = sprSalAllowance_Sheet1;
                _with17.RowCount = _with17.RowCount + 1;
            }
        }

        private void LinkLabel1_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
        }

        /// <summary>
        /// Forward-only row growth for the 89A grid.
        /// </summary>
        private void sprSal89A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with18 = sprSal89A_Sheet1;
                _with18.RowCount = _with18.RowCount + 1;
            }
        }

        /// <summary>
        /// Sums column 1 of the filled rows, not column 2 as in the allowance grid, into
        /// txtSalNotified89A, which net salary then adds.
        /// </summary>
        private void sprSal89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            (txtSalNotified89A.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            var _with19 = sprSal89A_Sheet1;
            var loopTo = (short)(sprSal89A_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                (txtSalNotified89A.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txtSalNotified89A.Text)) + Conversion.Val(_with19.Cells[i, 1].Value)));
        }

        /// <summary>
        /// Works on column 1 of fixed rows of sprHRACalculation. Row 3 becomes row 4 plus row 5
        /// (basic plus DA). Row 6 becomes row 2 less 10% of that, floored at 0. Row 7 becomes 50%
        /// of it when row 0 reads "Metro" and 40% otherwise. Row 8 becomes the least of rows 1, 6
        /// and 7.
        /// </summary>
        private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double _minimum = 0d;
            sprHRACalculation_Sheet1.Cells[3, 1].Text = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text)));     // Basic + DA
            // The 10% amount stays 0 when basic plus DA is 0 or negative, so row 6 is then row 2
            // unchanged.
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0d)
            {
                _minimum = System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1d);        // 10% of basic + DA 
            }

            (sprHRACalculation_Sheet1.Cells[6, 1].Value) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value) - _minimum));
            // If row 2 is below 10% of basic plus DA, row 6 would be negative; it is written back
            // as 0, so a negative value cannot become the minimum.
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0d)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            }

            // The test is an exact, case-sensitive match on "Metro"; blank text or any other
            // spelling takes the 40% branch.
            if ((sprHRACalculation_Sheet1.Cells[0, 1].Text ?? "") == ("Metro" ?? ""))
            {
                // Metro 50% of basic + DA
                sprHRACalculation_Sheet1.Cells[7, 1].Text = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5)));
            }
            else
            {
                // Non Metro 40% of basic + DA
                sprHRACalculation_Sheet1.Cells[7, 1].Text = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4)));
            }

            // Example: basic 30000 and DA 10000 give 40000, so 10% is 4000. Row 2 of 15000 gives
            // row 6 = 11000, and non-metro 40% gives row 7 = 16000. With row 1 at 12000, row 8
            // becomes 11000.
            sprHRACalculation_Sheet1.Cells[8, 1].Text = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text))));
        }

        /// <summary>
        /// Returns the smallest of three numbers, starting from a and replacing it only on a
        /// strictly smaller value, so a tie keeps the earlier argument. Example: (12000, 11000,
        /// 16000) gives 11000.
        /// </summary>
        private double GetMinimum(double a, double b, double c)
        {
            double minValue = a;       // temp Variable
            if (b < minValue)
            {
                minValue = b;
            }

            if (c < minValue)
            {
                minValue = c;
            }

            return minValue;
        }

        private void Button1_Click(object sender, System.EventArgs e)
        {
        }

        /// <summary>
        /// Highlights one 10IEA label in yellow and clears the other two, chosen by combo index: 0
        /// picks A, 1 picks B and 3 picks C.
        /// </summary>
        private void cboOutNewTax_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            switch (cboOutNewTax.SelectedIndex)
            {
                case 0:
                    {
                        lbl10IEA_A.BackColor = System.Drawing.Color.Yellow;
                        lbl10IEA_B.BackColor = System.Drawing.Color.Transparent;
                        lbl10IEA_C.BackColor = System.Drawing.Color.Transparent;
                        break;
                    }

                case 1:
                    {
                        lbl10IEA_B.BackColor = System.Drawing.Color.Yellow;
                        lbl10IEA_A.BackColor = System.Drawing.Color.Transparent;
                        lbl10IEA_C.BackColor = System.Drawing.Color.Transparent;
                        break;
                    }

                // Index 2 leaves every label colour as it was, as do no selection (−1) and any
                // index above 3, since no case matches them.
                case 2:
                    {
                        break;
                    }

                case 3:
                    {
                        lbl10IEA_C.BackColor = System.Drawing.Color.Yellow;
                        lbl10IEA_A.BackColor = System.Drawing.Color.Transparent;
                        lbl10IEA_B.BackColor = System.Drawing.Color.Transparent;
                        break;
                    }
            }
        }

        private void sprGST_AnnotationModeEnding(object sender, FarPoint.Win.Spread.AnnotationModeEventArgs e)
        {
        }

        /// <summary>
        /// Both regime combo boxes are enabled only when TPITRMod1.ShowDialogMSG returns Yes to the
        /// warning; any other answer leaves them as they were.
        /// </summary>
        private void piclocknewregime_Click(object sender, System.EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == System.Windows.Forms.DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboOutNewTax.Enabled = true;
            }
        }

        /// <summary>
        /// Forward-only row growth for the 80DD grid; its Enter, Leave and MouseDown handlers
        /// follow the shared TPITRMod1 pattern.
        /// </summary>
        private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with20 = spr80DD_Sheet1;
                _with20.RowCount = _with20.RowCount + 1;
            }
        }

        private void spr80DD_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80DD);
        }

        private void spr80DD_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80DD);
        }

        private void spr80DD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        /// <summary>
        /// Forward-only row growth for the 80U grid.
        /// </summary>
        private void spr80U_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with21 = spr80U_Sheet1;
                _with21.RowCount = _with21.RowCount + 1;
            }
        }

        private void spr80U_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        private void spr80U_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        private void spr80U_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        /// <summary>
        /// Forward-only row growth for the 80GGC grid.
        /// </summary>
        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with22 = spr80GGC_Sheet1;
                _with22.RowCount = _with22.RowCount + 1;
            }
        }

        private void spr80GGC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        /// <summary>
        /// Zeroes all four totals. For each filled row it then writes column 3 as column 1 plus
        /// column 2 through AddObject on the raw cell values, and adds columns 1 to 4 into the four
        /// boxes.
        /// </summary>
        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            (txt80GGCCash.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            (txt80GGCOther.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            (txt80GGCTotal.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            (txt80GGCeligibleamt.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0));
            var _with23 = spr80GGC_Sheet1;
            var loopTo = (short)(spr80GGC_Sheet1.NonEmptyRowCount - 1);
            // Column 3 is written before it is summed in the same pass, so txt80GGCTotal uses the
            // new row value. Example: rows (5000, 2000) and (0, 3000) give cash 5000, other 5000
            // and total 10000.
            for (short i = 0; i <= loopTo; i++)
            {
                (spr80GGC_Sheet1.Cells[i, 3].Value) = (global::Microsoft.VisualBasic.CompilerServices.Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value));
                (txt80GGCCash.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txt80GGCCash.Text)) + Conversion.Val(_with23.Cells[i, 1].Value)));
                (txt80GGCOther.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txt80GGCOther.Text)) + Conversion.Val(_with23.Cells[i, 2].Value)));
                (txt80GGCTotal.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txt80GGCTotal.Text)) + Conversion.Val(_with23.Cells[i, 3].Value)));
                (txt80GGCeligibleamt.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val((txt80GGCeligibleamt.Text)) + Conversion.Val(_with23.Cells[i, 4].Value)));
            }
        }

        /// <summary>
        /// 44AD turnover is the account, cash and other receipts added together, e.g. 100000 +
        /// 20000 + 5000 = 125000.
        /// </summary>
        private void txtGTOother_TextChanged(object sender, System.EventArgs e)
        {
            (txtGTO44AD.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOCash.Text) + Conversion.Val(txtGTOother.Text)));
        }

        /// <summary>
        /// Adds the account, cash and other receipts for 44ADA in the same way into txtGTO44ADA.
        /// </summary>
        private void txtGTO44ADAOther_TextChanged(object sender, System.EventArgs e)
        {
            (txtGTO44ADA.Text) = (global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtGTO44ADAaccount.Text) + Conversion.Val(txtGTO44ADACash.Text) + Conversion.Val(txtGTO44ADAOther.Text)));
        }

        /// <summary>
        /// Forward-only row growth for the first health-insurance grid; the grid after it works the
        /// same way.
        /// </summary>
        private void spr80DHealthIns1a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with24 = spr80DHealthIns1a_Sheet1;
                _with24.RowCount = _with24.RowCount + 1;
            }
        }

        /// <summary>
        /// Marks the first health-insurance grid as TPITRMod1.activeSpread when it is pressed.
        /// </summary>
        private void spr80DHealthIns1a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns1b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with25 = spr80DHealthIns1b_Sheet1;
                _with25.RowCount = _with25.RowCount + 1;
            }
        }

        private void spr80DHealthIns1b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        /// <summary>
        /// Forward-only row growth for the third health-insurance grid.
        /// </summary>
        private void spr80DHealthIns2a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with26 = spr80DHealthIns2a_Sheet1;
                _with26.RowCount = _with26.RowCount + 1;
            }
        }

        /// <summary>
        /// Marks this grid as TPITRMod1.activeSpread on a mouse press, replacing whichever grid was
        /// stored before.
        /// </summary>
        private void spr80DHealthIns2a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }
    }
}
