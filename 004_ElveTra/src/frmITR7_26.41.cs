/*
 * Keeps running totals on the form's spreadsheet grids and text boxes in step as the user edits,
 * and builds the Schedule SH part of the ITR7 JSON object from three shareholding grids. The
 * Advance handlers append a row when the user moves past the end of a grid, so a grid grows as
 * data is entered. The Change handlers recompute each row's total column and write a sum into a
 * text box, and some TextChanged handlers then copy those sums into Part B boxes, so one edit can
 * ripple through several boxes in turn. Amounts are read with Val, so blank or non-numeric text
 * counts as 0.
 */
namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Adds one empty row to the end of the grid when the grid raises Advance with AdvanceNext
        /// set; an advance with AdvanceNext false leaves the row count alone.
        /// </summary>
        private void sprSchIA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprSchIA_Sheet1.RowCount = sprSchIA_Sheet1.RowCount + 1;
        }

        /// <summary>
        /// Recomputes every counted row on each edit, not only the changed one, so column 5 and
        /// txtTotIA always reflect the whole grid. Example: a row holding 100, 50, blank and 25 in
        /// columns 1 to 4 gets 175 in column 5, and that 175 is added to the running total.
        /// </summary>
        private void sprSchIA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The total is cleared first so the loop's running Val(txtTotIA.Text) starts from 0;
            // without this each edit would add on top of the previous total.
            txtTotIA.Text = "";

            // Only rows up to NonEmptyRowCount are summed; with an empty grid the bound is -1, the
            // loop does not run and the total stays blank.
            for (int i = 0, loopTo = (short)(sprSchIA_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                sprSchIA_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value);
                // The running total is kept as text and re-parsed on each pass, so the box ends
                // with the sum of column 5 over the counted rows.
                txtTotIA.Text = (Microsoft.VisualBasic.Conversion.Val(txtTotIA.Text) + Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value)).ToString();
            }
        }

        /// <summary>
        /// Same row-append rule as the other Advance handlers, for the DA grid.
        /// </summary>
        private void sprSchDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprSchDA_Sheet1.RowCount = sprSchDA_Sheet1.RowCount + 1;
        }

        /// <summary>
        /// Same scheme as the IA grid, but five amount columns (1 to 5) are summed into column 6
        /// and totalled in txtTotDA.
        /// </summary>
        private void sprSchDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Cleared so the total for this pass starts from 0.
            txtTotDA.Text = "";

            for (int i = 0, loopTo = (short)(sprSchDA_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                sprSchDA_Sheet1.Cells[i, 6].Value = Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value);
                txtTotDA.Text = (Microsoft.VisualBasic.Conversion.Val(txtTotDA.Text) + Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value)).ToString();
            }
        }

        /// <summary>
        /// Same row-append rule, for the VDA grid.
        /// </summary>
        private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprVDA_Sheet1.RowCount = sprVDA_Sheet1.RowCount + 1;
        }

        /// <summary>
        /// Sets each row's column 5 to column 4 minus column 3, floored at 0, then adds the floored
        /// values into one of two totals chosen by the category text in column 2.
        /// </summary>
        private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Both totals are reset so each pass rebuilds them from the grid alone.
            txtTotalVDABP.Text = "";
            txtTotalVDACG.Text = "";

            for (int i = 0, loopTo = sprVDA_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                // Example: 3000 in column 4 and 5000 in column 3 gives -2000, which the next check
                // replaces with 0; 5000 and 3000 give 2000.
                sprVDA_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);

                if (Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0d)
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;

                // Exact text match on the category label; any other text, including a blank cell,
                // adds to neither total.
                if (sprVDA_Sheet1.Cells[i, 2].Text == "BI:Business Income")
                    txtTotalVDABP.Text = (Microsoft.VisualBasic.Conversion.Val(txtTotalVDABP.Text) + Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value)).ToString();
                else if (sprVDA_Sheet1.Cells[i, 2].Text == "CG:Capital Gain")
                    txtTotalVDACG.Text = (Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text) + Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value)).ToString();
            }

            // Copies the capital-gain total into txtCGC2; txtCGC2_TextChanged reads txtTotalVDACG
            // again and spreads the same figure into the Part B boxes.
            txtCGC2.Text = Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text).ToString();

        }

        /// <summary>
        /// After the combo in column 0 closes, shades cells by the choice: "O - Other PAN" greys
        /// columns 1, 5 and 7, "S - Self" greys columns 2, 6, 8 and 9. The two grey branches touch
        /// only their own columns; only the last branch resets all seven.
        /// </summary>
        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprTCS_Sheet1.Cells[e.Row, 0].Text == "O - Other PAN")
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else if (sprTCS_Sheet1.Cells[e.Row, 0].Text == "S - Self")
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else
            {
                // Any other selection, including a blank one, restores white on both column sets.
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;

                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.White;
            }
        }

        /// <summary>
        /// txtCGC3 is the sum of txtTotalCG and txtCGC2, recomputed when txtTotalCG changes; for
        /// example 1000 and 250 give 1250.
        /// </summary>
        private void txtTotalCG_TextChanged(object sender, System.EventArgs e)
        {
            txtCGC3.Text = (Microsoft.VisualBasic.Conversion.Val(txtTotalCG.Text) + Microsoft.VisualBasic.Conversion.Val(txtCGC2.Text)).ToString();
        }

        /// <summary>
        /// Takes the figure from txtTotalVDACG, not from txtCGC2's own text, and spreads it to the
        /// Part B boxes.
        /// </summary>
        private void txtCGC2_TextChanged(object sender, System.EventArgs e)
        {
            txtCGC2.Text = Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text).ToString();
            txtpartB1CGd.Text = Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text).ToString();
            
            // The non-short-circuit | evaluates both Val calls; txtPartB2CGd is set only if either
            // exemption box holds a positive amount, otherwise it keeps its previous value.
            if (Microsoft.VisualBasic.Conversion.Val(txtExmpIncomeUS1021.Text) > 0d | Microsoft.VisualBasic.Conversion.Val(txtExmptIncomeUS1023C.Text) > 0d)
                txtPartB2CGd.Text = Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text).ToString();

            // Matches only the exact text "Yes".
            if (cbo22provisionFlag.Text == "Yes")
            {
                txtPartB37iiid.Text = Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text).ToString();
                // txtPartB37iiie is iiic plus the iiid just set; for example 400 and 600 give
                // 1000.
                txtPartB37iiie.Text = (Microsoft.VisualBasic.Conversion.Val(txtPartB37iiic.Text) + Microsoft.VisualBasic.Conversion.Val(txtPartB37iiid.Text)).ToString();
            }
        }

        /// <summary>
        /// Row 5 of columns 1 to 3 holds the sum of rows 0 and 1 in the same column; rows 2 to 4
        /// are not part of the sum.
        /// </summary>
        private void SprScheduleR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            SprScheduleR_Sheet1.Cells[5, 1].Value = Microsoft.VisualBasic.Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value) + Microsoft.VisualBasic.Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value);
            SprScheduleR_Sheet1.Cells[5, 2].Value = Microsoft.VisualBasic.Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value) + Microsoft.VisualBasic.Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value);
            SprScheduleR_Sheet1.Cells[5, 3].Value = Microsoft.VisualBasic.Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value) + Microsoft.VisualBasic.Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value);
        }

        /// <summary>
        /// Same row-append rule, for the Schedule R grid.
        /// </summary>
        private void SprScheduleR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                SprScheduleR_Sheet1.RowCount = SprScheduleR_Sheet1.RowCount + 1;
        }

        /// <summary>
        /// Cell [6,1] holds the sum of rows 0 to 5 of column 1, and that total is mirrored into
        /// txtIncomeChargeable11B.
        /// </summary>
        private void spr115BBI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            spr115BBI_Sheet1.Cells[6, 1].Value = Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[0, 1].Value) + Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[1, 1].Value) + Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[2, 1].Value) + Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[3, 1].Value) + Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[4, 1].Value) + Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[5, 1].Value);
            txtIncomeChargeable11B.Text = Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value).ToString();

            // The string comparison is case-sensitive and uses "yes", so only that exact
            // lower-case text copies the total into the two Part B boxes.
            if (cbo22provisionFlag.Text == "yes")
            {
                txtPartB34i.Text = Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value).ToString();
                txtPartB312.Text = Microsoft.VisualBasic.Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value).ToString();
            }
        }

        /// <summary>
        /// Computes txtVolContribution plus txtPreYrAggrIncome minus txtAmtExemption11C minus
        /// txtschA_A1AaDifference, floored at 0. Example: 500 + 200 - 300 - 100 gives 300; 100 + 0
        /// - 300 - 0 gives -200, shown as 0.
        /// </summary>
        private void txtVolContribution_TextChanged(object sender, System.EventArgs e)
        {
            txtCorpusNotExemption.Text = (Microsoft.VisualBasic.Conversion.Val(txtVolContribution.Text) + Microsoft.VisualBasic.Conversion.Val(txtPreYrAggrIncome.Text) - Microsoft.VisualBasic.Conversion.Val(txtAmtExemption11C.Text) - Microsoft.VisualBasic.Conversion.Val(txtschA_A1AaDifference.Text)).ToString();
            if (Microsoft.VisualBasic.Conversion.Val(txtCorpusNotExemption.Text) < 0d)
                txtCorpusNotExemption.Text = 0.ToString();
        }

        private void sprAmtAccumulatedDetail_Enter(object sender, System.EventArgs e)
        {
        }

        private void sprAmtAccumulatedDetail_Leave(object sender, System.EventArgs e)
        {
        }

        /// <summary>
        /// Sets the box to txtPartB2CGd plus txtT2CG whenever its own text changes, so a value
        /// typed here is replaced by that sum.
        /// </summary>
        private void txtPartB2CGe_TextChanged(object sender, System.EventArgs e)
        {
            txtPartB2CGe.Text = (Microsoft.VisualBasic.Conversion.Val(txtPartB2CGd.Text) + Microsoft.VisualBasic.Conversion.Val(txtT2CG.Text)).ToString();
        }

        /// <summary>
        /// Sets the box to txtTotalCapGain plus txtpartB1CGd whenever its own text changes, so a
        /// typed value is replaced by that sum.
        /// </summary>
        private void txtPartB1CGe_TextChanged(object sender, System.EventArgs e)
        {
            txtPartB1CGe.Text = (Microsoft.VisualBasic.Conversion.Val(txtTotalCapGain.Text) + Microsoft.VisualBasic.Conversion.Val(txtpartB1CGd.Text)).ToString();
        }

        /// <summary>
        /// Adds Schedule SH to the ITR7 object passed by reference only when at least one of the
        /// three grids has a counted row; otherwise ScheduleSH is left as it was.
        /// </summary>
        private void GenerateScheduleSH(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            // The non-short-circuit | checks all three row counts.
            if (sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount > 0 | sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0 | sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
            {
                // ShrhldngUnlistedCompany and its DtlsSHEndPreviousYearUC list are created
                // whenever this branch runs, even if that first grid is empty, while the other two
                // lists are created only when their own grid has rows.
                ITR7.ScheduleSH = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson();
                ITR7.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson();
                ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson>();

                // Each counted row becomes one entry, in grid order; column 4 is not read.
                for (i = 0; i <= sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var DtlsSHEndPreviousYearUC = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson();

                    DtlsSHEndPreviousYearUC.ShareholderName = Microsoft.VisualBasic.Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text);
                    DtlsSHEndPreviousYearUC.ResidentialStatus = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value);
                    DtlsSHEndPreviousYearUC.ShareType = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value);
                    DtlsSHEndPreviousYearUC.PAN = Microsoft.VisualBasic.Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text);
                    // The date is written only when IsDate accepts the cell text, then reparsed
                    // and reformatted as yyyy-MM-dd; otherwise AcquisitionDate is not set.
                    if (Microsoft.VisualBasic.Information.IsDate(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text))
                    {
                        DtlsSHEndPreviousYearUC.AcquisitionDate = System.DateTime.Parse(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }

                    // Amounts are rounded to whole numbers with Math.Round's default to-even rule,
                    // so 2.5 becomes 2 and 3.5 becomes 4.
                    DtlsSHEndPreviousYearUC.NumberOfSharesHeld = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value));
                    DtlsSHEndPreviousYearUC.FaceValuePerShare = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value));
                    DtlsSHEndPreviousYearUC.IssuePricePerShare = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value));
                    DtlsSHEndPreviousYearUC.AmountReceived = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value));

                    ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(DtlsSHEndPreviousYearUC);
                }

                // The list is created only when this grid has rows, so an empty grid leaves
                // DtlsEquityShareEndPrvYr unset.
                if (sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson>();

                    for (i = 0; i <= sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var DtlsEquityShareEndPrvYr = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson();

                        DtlsEquityShareEndPrvYr.ApplicantName = Microsoft.VisualBasic.Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text);
                        DtlsEquityShareEndPrvYr.ResidentialStatus = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value);
                        DtlsEquityShareEndPrvYr.ShareType = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value);
                        // ShareTypeOthers is filled from column 3 only when column 2's value
                        // compares equal to "OT"; for other share types column 3 is ignored.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value, "OT", false))
                        {
                            DtlsEquityShareEndPrvYr.ShareTypeOthers = Microsoft.VisualBasic.Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text);
                        }
                        DtlsEquityShareEndPrvYr.PAN = Microsoft.VisualBasic.Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text);
                        // As above, ApplicationDate is set only for text IsDate accepts, in
                        // yyyy-MM-dd form.
                        if (Microsoft.VisualBasic.Information.IsDate(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text))
                        {
                            DtlsEquityShareEndPrvYr.ApplicationDate = System.DateTime.Parse(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                        }

                        // Same whole-number rounding applies to the share count and the three
                        // money columns.
                        DtlsEquityShareEndPrvYr.NumberOfSharesApplied = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value));
                        DtlsEquityShareEndPrvYr.ApplicationMoneyReceived = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value));
                        DtlsEquityShareEndPrvYr.FaceValuePerShare = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value));
                        DtlsEquityShareEndPrvYr.ProposedIssuePrice = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value));

                        ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(DtlsEquityShareEndPrvYr);
                    }
                }

                // The list is created only when this grid has rows, so an empty grid leaves
                // SHDtlsAnyTimePrevYearUC unset.
                if (sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson>();

                    for (i = 0; i <= sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var SHDtlsAnyTimePrevYearUC = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson();

                        SHDtlsAnyTimePrevYearUC.ShareholderName = Microsoft.VisualBasic.Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text);
                        SHDtlsAnyTimePrevYearUC.ResidentialStatus = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value);
                        SHDtlsAnyTimePrevYearUC.ShareType = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value);
                        // Column 4 is skipped here as in the first grid; amounts start at column
                        // 5.
                        SHDtlsAnyTimePrevYearUC.PAN = Microsoft.VisualBasic.Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text);
                        SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value));
                        SHDtlsAnyTimePrevYearUC.FaceValuePerShare = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value));
                        SHDtlsAnyTimePrevYearUC.IssuePricePerShare = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value));
                        SHDtlsAnyTimePrevYearUC.AmountReceived = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value));
                        // Acquisition and cessation dates are each set only when their column
                        // holds text IsDate accepts.
                        if (Microsoft.VisualBasic.Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text))
                        {
                            SHDtlsAnyTimePrevYearUC.AcquisitionDate = System.DateTime.Parse(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text).ToString("yyyy-MM-dd");
                        }

                        if (Microsoft.VisualBasic.Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text))
                        {
                            SHDtlsAnyTimePrevYearUC.CeaseShareholderDate = System.DateTime.Parse(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text).ToString("yyyy-MM-dd");
                        }

                        // The cessation mode is copied as the cell value converted to a string,
                        // with no trimming.
                        SHDtlsAnyTimePrevYearUC.CessationMode = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value);

                        // The new shareholder PAN is set, trimmed, only when column 12 has text; a
                        // blank cell leaves it unset.
                        if (sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text != "")
                            SHDtlsAnyTimePrevYearUC.NewShareholderPAN = Microsoft.VisualBasic.Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text);

                        ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(SHDtlsAnyTimePrevYearUC);
                    }
                }
            }
        }
    }
}
