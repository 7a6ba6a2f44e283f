/*
 * Event handlers for a Windows Forms tax-return entry screen whose inputs live in FarPoint Spread
 * grids and text boxes. Grid Change handlers recompute row totals and grand totals, and Advance
 * handlers add a row when the user moves forward past the last one. The TCS combo handler shades
 * cells according to the chosen option. TextChanged handlers pass capital-gain figures from box to
 * box, so setting one box's Text can trigger another handler. GenerateScheduleSH copies three
 * shareholding grids into the ScheduleSH part of the JSON model passed in. Numbers are read with
 * Conversion.Val, which gives 0 for blank text or text that does not start with a number.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {

        /// <summary>
        /// Grows the sheet by one row only when the user advances forward past its edge, so entry
        /// can continue on a fresh row.
        /// </summary>
        private void sprSchIA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchIA_Sheet1.RowCount += 1;
            }
        }

        private void sprSchIA_Change(object sender, ChangeEventArgs e)
        {
            // The grand total is cleared and then rebuilt row by row. With no filled rows, loopTo
            // is -1, the loop never runs, and the box is left empty rather than showing "0".
            txtTotIA.Text = "";
            // Only the first NonEmptyRowCount rows are visited, counting from row 0.
            var loopTo = (short)(sprSchIA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Column 5 holds the sum of columns 1 to 4. For example, 100, 50, blank and 25
                // give 175.
                sprSchIA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value);
                // The running total is parsed back from the text box on each pass. On the first
                // pass Val("") is 0, so the total starts from the first row's sum.
                txtTotIA.Text = Conversions.ToString(Conversion.Val(txtTotIA.Text) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value));
            }
        }

        private void sprSchDA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchDA_Sheet1.RowCount += 1;
            }
        }

        private void sprSchDA_Change(object sender, ChangeEventArgs e)
        {
            // Works like the IA handler, but each row sums five input columns (1 to 5) into column
            // 6.
            txtTotDA.Text = "";
            var loopTo = (short)(sprSchDA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                sprSchDA_Sheet1.Cells[i, 6].Value = Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value);
                txtTotDA.Text = Conversions.ToString(Conversion.Val(txtTotDA.Text) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value));
            }
        }

        private void sprVDA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprVDA_Sheet1.RowCount += 1;
            }
        }

        private void sprVDA_Change(object sender, ChangeEventArgs e)
        {
            // Both category totals are cleared before the rows are walked again.
            txtTotalVDABP.Text = "";
            txtTotalVDACG.Text = "";
            var loopTo = sprVDA_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Column 5 is column 4 minus column 3, floored at zero by the next check. For
                // example, 1000 minus 1200 gives -200, which is stored as 0.
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
                if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0d)
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;

                // CompareString with false compares binary and case-sensitive, so a row counts
                // only if its column 2 text matches exactly. A row with any other category is
                // added to neither total.
                if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI:Business Income", false) == 0)
                {
                    txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
                else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", false) == 0)
                {
                    txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
            }
            // Copies the capital-gain total into txtCGC2. If the text changes, txtCGC2_TextChanged
            // runs and passes the figure on to the Part B boxes.
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Each branch greys only its own set of columns. The "Other PAN" branch does not touch
            // columns 2, 6, 8 and 9, and the "Self" branch does not touch 1, 5 and 7. Only the
            // final branch returns all seven to white.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            }
            else
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.White;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.White;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.White;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.White;
            }
        }

        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            // txtCGC3 is the sum of the overall capital-gain box and the VDA capital-gain box.
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
        }

        private void txtCGC2_TextChanged(object sender, EventArgs e)
        {
            // The box is overwritten with the VDA capital-gain total, so a typed value does not
            // stay. Writing the same value a second time raises no new TextChanged, which ends the
            // re-entry.
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            txtpartB1CGd.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            // The single | evaluates both exemption checks. The figure goes into Part B2 only when
            // at least one exemption amount is positive.
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0)
            {
                txtPartB2CGd.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            }

            // Matches only the exact text "Yes". When it matches, item d receives the VDA capital
            // gain and item e is rebuilt as c plus d. For example, 400 and 100 give 500.
            if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                txtPartB37iiid.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
                txtPartB37iiie.Text = Conversions.ToString(Conversion.Val(txtPartB37iiic.Text) + Conversion.Val(txtPartB37iiid.Text));
            }
        }

        private void SprScheduleR_Change(object sender, ChangeEventArgs e)
        {
            // Row 5 of each of columns 1 to 3 holds the sum of rows 0 and 1 in that column. For
            // example, 300 and 200 give 500. Rows 2 to 4 are not included.
            SprScheduleR_Sheet1.Cells[5, 1].Value = Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value) + Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value);
            SprScheduleR_Sheet1.Cells[5, 2].Value = Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value) + Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value);
            SprScheduleR_Sheet1.Cells[5, 3].Value = Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value) + Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value);
        }

        private void SprScheduleR_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SprScheduleR_Sheet1.RowCount += 1;
            }
        }

        private void spr115BBI_Change(object sender, ChangeEventArgs e)
        {
            // Row 6 of column 1 is the sum of rows 0 to 5. The result is then copied into the
            // chargeable-income box.
            spr115BBI_Sheet1.Cells[6, 1].Value = Conversion.Val(spr115BBI_Sheet1.Cells[0, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[1, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[2, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[3, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[4, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[5, 1].Value);
            txtIncomeChargeable11B.Text = Conversions.ToString(Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value));

            // Binary comparison, so this matches only the lowercase text "yes".
            if (Operators.CompareString(cbo22provisionFlag.Text, "yes", false) == 0)
            {
                txtPartB34i.Text = Conversions.ToString(Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value));
                txtPartB312.Text = Conversions.ToString(Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value));
            }
        }

        private void txtVolContribution_TextChanged(object sender, EventArgs e)
        {
            // Voluntary contribution plus the previous-year aggregate, minus the exemption and the
            // difference amount. For example, 500 + 200 - 300 - 600 gives -200, which the next
            // check replaces with "0".
            txtCorpusNotExemption.Text = Conversions.ToString(Conversion.Val(txtVolContribution.Text) + Conversion.Val(txtPreYrAggrIncome.Text) - Conversion.Val(txtAmtExemption11C.Text) - Conversion.Val(txtschA_A1AaDifference.Text));
            if (Conversion.Val(txtCorpusNotExemption.Text) < 0d)
                txtCorpusNotExemption.Text = Conversions.ToString(0);
        }

        private void sprAmtAccumulatedDetail_Enter(object sender, EventArgs e)
        {
        }

        private void sprAmtAccumulatedDetail_Leave(object sender, EventArgs e)
        {
        }

        private void txtPartB2CGe_TextChanged(object sender, EventArgs e)
        {
            // Rebuilds its own Text as d plus T2CG, using those boxes' values at that moment, so
            // anything typed here is replaced. The self-assignment fires this handler once more,
            // and it stops when the value no longer changes.
            txtPartB2CGe.Text = Conversions.ToString(Conversion.Val(txtPartB2CGd.Text) + Conversion.Val(txtT2CG.Text));
        }

        private void txtPartB1CGe_TextChanged(object sender, EventArgs e)
        {
            // Same self-recomputing pattern, with e set to the total capital gain plus item d.
            txtPartB1CGe.Text = Conversions.ToString(Conversion.Val(txtTotalCapGain.Text) + Conversion.Val(txtpartB1CGd.Text));
        }

        /// <summary>
        /// The model is changed through its members. Because it is passed by ref, the ScheduleSH
        /// assigned here is the one the caller sees. If all three grids are empty, ScheduleSH is
        /// left as it was.
        /// </summary>
        private void GenerateScheduleSH(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // The single | checks all three grids. ScheduleSH is created whenever any of them has
            // rows. The later blocks depend on this, because each runs only when its grid is
            // non-empty, which means this block has already run.
            if (sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount > 0 | sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0 | sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleSH = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson();
                ITR7.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson();
                ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson>();
                // If this grid is empty but another is not, loopTo is -1. The list is still
                // created, but it stays empty.
                var loopTo = sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var _dtlsSHEndPreviousYearUC = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson();
                    _dtlsSHEndPreviousYearUC.ShareholderName = Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text);
                    _dtlsSHEndPreviousYearUC.ResidentialStatus = Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value);
                    _dtlsSHEndPreviousYearUC.ShareType = Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value);
                    _dtlsSHEndPreviousYearUC.PAN = Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text);
                    // The date is written only when the cell text parses as a date, and it is
                    // formatted as yyyy-MM-dd. Otherwise AcquisitionDate stays unset.
                    if (Information.IsDate(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text))
                    {
                        _dtlsSHEndPreviousYearUC.AcquisitionDate = Strings.Format(Conversions.ToDate(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
                    }

                    // Math.Round uses banker's rounding before the cast to long, so 2.5 becomes 2
                    // and 3.5 becomes 4. A blank cell becomes 0.
                    _dtlsSHEndPreviousYearUC.NumberOfSharesHeld = (long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value));
                    _dtlsSHEndPreviousYearUC.FaceValuePerShare = (long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value));
                    _dtlsSHEndPreviousYearUC.IssuePricePerShare = (long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value));
                    _dtlsSHEndPreviousYearUC.AmountReceived = (long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value));
                    ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(_dtlsSHEndPreviousYearUC);
                }
            }

            if (sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson>();
                var loopTo1 = sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var _dtlsEquityShareEndPrvYr = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson();
                    _dtlsEquityShareEndPrvYr.ApplicantName = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text);
                    _dtlsEquityShareEndPrvYr.ResidentialStatus = Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value);
                    _dtlsEquityShareEndPrvYr.ShareType = Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value);
                    // The free-text other-type description in column 3 is read only when the share
                    // type value equals "OT". Otherwise ShareTypeOthers stays unset.
                    if (Operators.ConditionalCompareObjectEqual(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value, "OT", false))
                    {
                        _dtlsEquityShareEndPrvYr.ShareTypeOthers = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text);
                    }

                    // Columns 5 and 6 are read around the PAN, so column 5 of this grid is not
                    // used.
                    _dtlsEquityShareEndPrvYr.PAN = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text);
                    if (Information.IsDate(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text))
                    {
                        _dtlsEquityShareEndPrvYr.ApplicationDate = Strings.Format(Conversions.ToDate(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text), "yyyy-MM-dd");
                    }

                    // The four amounts are read from columns 7 to 10 and rounded the same way as
                    // in the first grid.
                    _dtlsEquityShareEndPrvYr.NumberOfSharesApplied = (long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value));
                    _dtlsEquityShareEndPrvYr.ApplicationMoneyReceived = (long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value));
                    _dtlsEquityShareEndPrvYr.FaceValuePerShare = (long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value));
                    _dtlsEquityShareEndPrvYr.ProposedIssuePrice = (long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value));
                    ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(_dtlsEquityShareEndPrvYr);
                }
            }

            if (sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson>();
                var loopTo2 = sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var _sHDtlsAnyTimePrevYearUC = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson();
                    _sHDtlsAnyTimePrevYearUC.ShareholderName = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text);
                    _sHDtlsAnyTimePrevYearUC.ResidentialStatus = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value);
                    _sHDtlsAnyTimePrevYearUC.ShareType = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value);
                    _sHDtlsAnyTimePrevYearUC.PAN = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text);
                    // Here the amounts come before the dates: shares, face value, issue price and
                    // amount come from columns 5 to 8, and the two dates from 9 and 10. Column 4
                    // is not read.
                    _sHDtlsAnyTimePrevYearUC.NumberOfSharesHeld = (long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value));
                    _sHDtlsAnyTimePrevYearUC.FaceValuePerShare = (long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value));
                    _sHDtlsAnyTimePrevYearUC.IssuePricePerShare = (long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value));
                    _sHDtlsAnyTimePrevYearUC.AmountReceived = (long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value));
                    if (Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text))
                    {
                        _sHDtlsAnyTimePrevYearUC.AcquisitionDate = Strings.Format(Conversions.ToDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text), "yyyy-MM-dd");
                    }

                    // The cessation date is set only when column 10 parses as a date,
                    // independently of the acquisition date.
                    if (Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text))
                    {
                        _sHDtlsAnyTimePrevYearUC.CeaseShareholderDate = Strings.Format(Conversions.ToDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text), "yyyy-MM-dd");
                    }

                    _sHDtlsAnyTimePrevYearUC.CessationMode = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value);
                    // The new-shareholder PAN is set only when column 12 is non-empty. The check
                    // runs before trimming, so whitespace-only text still sets the property, as an
                    // empty string.
                    if (Operators.CompareString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text, "", false) != 0)
                    {
                        _sHDtlsAnyTimePrevYearUC.NewShareholderPAN = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text);
                    }

                    ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(_sHDtlsAnyTimePrevYearUC);
                }
            }
        }
    }
}
