/*
 * Event handlers keep derived figures on this tax-return form in step with what the user types
 * into its spreadsheet grids and text boxes, and GenerateScheduleSH copies three shareholding
 * grids into the ITR7 JSON object. Grid Change handlers recompute row sums and running totals and
 * write them to text boxes. Those text boxes in turn fire TextChanged handlers that copy or add
 * values into further boxes, so one grid edit can cascade through several fields; for example,
 * sprVDA_Change sets txtCGC2, whose handler fills the Part B fields. Every numeric read goes
 * through Conversion.Val, so blank or non-numeric input counts as zero. GenerateScheduleSH shares
 * the form field i as its loop counter across all three loops.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_25
		: Form
	{

        /// <summary>
        /// When the user moves forward off the grid's end, one row is added so data entry can
        /// continue on a fresh line; backward moves leave the row count unchanged.
        /// </summary>
        private void sprSchIA_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprSchIA_Sheet1.RowCount += 1;
            }
        }

        private void sprSchIA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtTotIA.Text = "";
            // With no filled rows, loopTo is -1, the loop is skipped and the total box stays
            // empty, which later Val calls read as 0.
            var loopTo = Conversions.ToShort(this.sprSchIA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i += 1)
            {
                // Column 5 holds the row sum of columns 1 to 4; Val turns blank cells into 0, so
                // cells of 100, 50, blank and 25 give 175.
                this.sprSchIA_Sheet1.Cells[i, 5].Value = Operators.AddObject(Operators.AddObject(Operators.AddObject(Conversion.Val(this.sprSchIA_Sheet1.Cells[i, 1].Value), Conversion.Val(this.sprSchIA_Sheet1.Cells[i, 2].Value)), Conversion.Val(this.sprSchIA_Sheet1.Cells[i, 3].Value)), Conversion.Val(this.sprSchIA_Sheet1.Cells[i, 4].Value));
                // The running total lives in the text box itself: each pass reparses it with Val
                // and adds this row's column 5.
                this.txtTotIA.Text = Conversions.ToString(Conversion.Val(this.txtTotIA.Text) + Conversion.Val(this.sprSchIA_Sheet1.Cells[i, 5].Value));
            }
        }
        private void sprSchDA_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprSchDA_Sheet1.RowCount += 1;
            }
        }

        private void sprSchDA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtTotDA.Text = "";
            // Same pattern as the schedule IA grid, but with five input columns summed into column
            // 6.
            var loopTo = Conversions.ToShort(this.sprSchDA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i += 1)
            {
                // Column 6 = columns 1 + 2 + 3 + 4 + 5, with blanks counted as 0.
                this.sprSchDA_Sheet1.Cells[i, 6].Value = Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Conversion.Val(this.sprSchDA_Sheet1.Cells[i, 1].Value), Conversion.Val(this.sprSchDA_Sheet1.Cells[i, 2].Value)), Conversion.Val(this.sprSchDA_Sheet1.Cells[i, 3].Value)), Conversion.Val(this.sprSchDA_Sheet1.Cells[i, 4].Value)), Conversion.Val(this.sprSchDA_Sheet1.Cells[i, 5].Value));
                this.txtTotDA.Text = Conversions.ToString(Conversion.Val(this.txtTotDA.Text) + Conversion.Val(this.sprSchDA_Sheet1.Cells[i, 6].Value));
            }
        }

        private void sprVDA_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprVDA_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Both category totals are rebuilt from scratch on every edit.
        /// </summary>
        private void sprVDA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtTotalVDABP.Text = "";
            this.txtTotalVDACG.Text = "";
            var loopTo = checked(this.sprVDA_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i++)
            {
                // Column 5 is column 4 minus column 3; with 500 and 800 the result is -300, which
                // the next check clamps to 0.
                this.sprVDA_Sheet1.Cells[i, 5].Value = Operators.SubtractObject(Conversion.Val(this.sprVDA_Sheet1.Cells[i, 4].Value), Conversion.Val(this.sprVDA_Sheet1.Cells[i, 3].Value));
                if (Conversion.Val(this.sprVDA_Sheet1.Cells[i, 5].Value) < 0d)
                    this.sprVDA_Sheet1.Cells[i, 5].Value = 0;
                // The category in column 2 is matched by exact, case-sensitive text; rows with any
                // other text add to neither total.
                if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI:Business Income", false) == 0)
                {
                    this.txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDABP.Text) + Conversion.Val(this.sprVDA_Sheet1.Cells[i, 5].Value));
                }
                else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", false) == 0)
                {
                    this.txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text) + Conversion.Val(this.sprVDA_Sheet1.Cells[i, 5].Value));
                }
            }

            // Setting txtCGC2 raises its TextChanged handler, which carries the capital-gain total
            // into the Part B boxes.
            this.txtCGC2.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
        }

        /// <summary>
        /// Fires when a combo in column 0 closes. The two named choices grey out different sets of
        /// columns in that row; only the final branch sets all seven of those columns back to
        /// white.
        /// </summary>
        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.White;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.White;
            }
        }

        private void txtTotalCG_TextChanged(System.Object sender, EventArgs e)
        {
            // txtCGC3 is txtTotalCG + txtCGC2, recomputed when txtTotalCG changes.
            this.txtCGC3.Text = Conversions.ToString(Conversion.Val(this.txtTotalCG.Text) + Conversion.Val(this.txtCGC2.Text));
        }

        private void txtCGC2_TextChanged(System.Object sender, EventArgs e)
        {
            // Both boxes take the capital-gain total from the VDA grid, not the text that raised
            // the event.
            this.txtCGC2.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
            this.txtpartB1CGd.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
            // The non-short-circuit | evaluates both checks; a positive amount in either exemption
            // box is enough to fill txtPartB2CGd.
            if (Conversion.Val(this.txtExmpIncomeUS1021.Text) > 0d | Conversion.Val(this.txtExmptIncomeUS1023C.Text) > 0d)
            {
                this.txtPartB2CGd.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
            }

            // The flag must read exactly "Yes"; then 37iiid takes the capital-gain total and
            // 37iiie becomes 37iiic + 37iiid, for example 400 + 250 = 650.
            if (Operators.CompareString(this.cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                this.txtPartB37iiid.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
                this.txtPartB37iiie.Text = Conversions.ToString(Conversion.Val(this.txtPartB37iiic.Text) + Conversion.Val(this.txtPartB37iiid.Text));
            }
        }

        private void SprScheduleR_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 5 holds rows 0 + 1 for each of columns 1 to 3; rows 2 to 4 are not part of these
            // sums.
            this.SprScheduleR_Sheet1.Cells[5, 1].Value = Operators.AddObject(Conversion.Val(this.SprScheduleR_Sheet1.Cells[0, 1].Value), Conversion.Val(this.SprScheduleR_Sheet1.Cells[1, 1].Value));
            this.SprScheduleR_Sheet1.Cells[5, 2].Value = Operators.AddObject(Conversion.Val(this.SprScheduleR_Sheet1.Cells[0, 2].Value), Conversion.Val(this.SprScheduleR_Sheet1.Cells[1, 2].Value));
            this.SprScheduleR_Sheet1.Cells[5, 3].Value = Operators.AddObject(Conversion.Val(this.SprScheduleR_Sheet1.Cells[0, 3].Value), Conversion.Val(this.SprScheduleR_Sheet1.Cells[1, 3].Value));
        }

        /// <summary>
        /// Grows the grid by one row when navigation moves forward off its end.
        /// </summary>
        private void SprScheduleR_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.SprScheduleR_Sheet1.RowCount += 1;
            }
        }

        private void spr115BBI_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 6, column 1 is the sum of rows 0 to 5 in that column; the result is also copied
            // to txtIncomeChargeable11B.
            this.spr115BBI_Sheet1.Cells[6, 1].Value = Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Conversion.Val(this.spr115BBI_Sheet1.Cells[0, 1].Value), Conversion.Val(this.spr115BBI_Sheet1.Cells[1, 1].Value)), Conversion.Val(this.spr115BBI_Sheet1.Cells[2, 1].Value)), Conversion.Val(this.spr115BBI_Sheet1.Cells[3, 1].Value)), Conversion.Val(this.spr115BBI_Sheet1.Cells[4, 1].Value)), Conversion.Val(this.spr115BBI_Sheet1.Cells[5, 1].Value));
            this.txtIncomeChargeable11B.Text = Conversions.ToString(Conversion.Val(this.spr115BBI_Sheet1.Cells[6, 1].Value));
            // This is a binary comparison, so it matches only the exact lowercase text "yes".
            if (Operators.CompareString(this.cbo22provisionFlag.Text, "yes", false) == 0)
            {
                this.txtPartB34i.Text = Conversions.ToString(Conversion.Val(this.spr115BBI_Sheet1.Cells[6, 1].Value));
                this.txtPartB312.Text = Conversions.ToString(Conversion.Val(this.spr115BBI_Sheet1.Cells[6, 1].Value));
            }
        }

        private void txtVolContribution_TextChanged(object sender, EventArgs e)
        {
            // Amount = voluntary contribution + previous-year income - exemption amount -
            // difference; for example, 1000 + 200 - 700 - 300 = 200. A negative result is replaced
            // by 0 below. This is recomputed only when txtVolContribution changes.
            this.txtCorpusNotExemption.Text = Conversions.ToString(Conversion.Val(this.txtVolContribution.Text) + Conversion.Val(this.txtPreYrAggrIncome.Text) - Conversion.Val(this.txtAmtExemption11C.Text) - Conversion.Val(this.txtschA_A1AaDifference.Text));
            if (Conversion.Val(this.txtCorpusNotExemption.Text) < 0d)
            {
                this.txtCorpusNotExemption.Text = Conversions.ToString(0);
            }
        }

        private void sprAmtAccumulatedDetail_Enter(object sender, EventArgs e)
        {
        }

        private void sprAmtAccumulatedDetail_Leave(object sender, EventArgs e)
        {
        }

        private void txtPartB2CGe_TextChanged(System.Object sender, EventArgs e)
        {
            this.txtPartB2CGe.Text = Conversions.ToString(Conversion.Val(this.txtPartB2CGd.Text) + Conversion.Val(this.txtT2CG.Text));
        }

        private void txtPartB1CGe_TextChanged(System.Object sender, EventArgs e)
        {
            this.txtPartB1CGe.Text = Conversions.ToString(Conversion.Val(this.txtTotalCapGain.Text) + Conversion.Val(this.txtpartB1CGd.Text));
        }
		/// <summary>
		/// Fills ITR7.ScheduleSH in the caller's object only if at least one of the three grids has
		/// rows; otherwise ScheduleSH is left untouched. Each grid row becomes one list entry, in
		/// grid order. Text cells are trimmed; ResidentialStatus and ShareType take the cell's
		/// Value rather than its displayed Text. Amounts are parsed with Val, rounded with
		/// Math.Round's default to-even mode (2.5 gives 2, 3.5 gives 4) and stored as Int64, so
		/// blanks become 0. A date is set only when the cell text parses as a date, formatted
		/// yyyy-MM-dd; otherwise the property is not assigned. The form field i is reset to 0
		/// before each loop, and the checked increments throw on overflow.
		/// </summary>
		private void GenerateScheduleSH(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
		{

			// SCHEDULE SH
			if (this.sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount > 0 | this.sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0 | this.sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleSH = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson();
				ITR7.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson();
				// This list is created whenever ScheduleSH is, so it is empty if this grid has no
				// rows but one of the other two does.
				ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson>();
				var loopTo = this.sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount - 1;
				this.i = 0;
				while (this.i <= loopTo)
				{
					var s1 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson();
					// Columns 0 to 3 and 5 to 9 are read; column 4 is not used here.
					s1.ShareholderName = Strings.Trim(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 0].Text);
					s1.ResidentialStatus = Conversions.ToString(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 1].Value);
					s1.ShareType = Conversions.ToString(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 2].Value);
					s1.PAN = Strings.Trim(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 3].Text);
					if (Information.IsDate(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 5].Text))
					{
						s1.AcquisitionDate = Strings.Format(Conversions.ToDate(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 5].Text), "yyyy-MM-dd");
					}

					s1.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 6].Value)));
					s1.FaceValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 7].Value)));
					s1.IssuePricePerShare = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 8].Value)));
					s1.AmountReceived = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[this.i, 9].Value)));
					ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(s1);
					this.i = checked(this.i + 1);
				}

				// The list is assigned only when the grid has rows, so an empty grid leaves the
				// property unset.
				if (this.sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0)
				{
					ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson>();
					var loopTo1 = this.sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount - 1;
					this.i = 0;
					while (this.i <= loopTo1)
					{
						var s1 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson();
						s1.ApplicantName = Strings.Trim(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 0].Text);
						s1.ResidentialStatus = Conversions.ToString(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 1].Value);
						s1.ShareType = Conversions.ToString(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 2].Value);
						// The free-text share type in column 3 is copied only when the share type
						// value in column 2 equals "OT".
						if (Operators.ConditionalCompareObjectEqual(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 2].Value, "OT", false) == true)
						{
							s1.ShareTypeOthers = Strings.Trim(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 3].Text);
						}

						// PAN comes from column 4, and reading resumes at column 6 for the date;
						// column 5 is not used.
						s1.PAN = Strings.Trim(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 4].Text);
						if (Information.IsDate(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 6].Text))
						{
							s1.ApplicationDate = Strings.Format(Conversions.ToDate(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 6].Text), "yyyy-MM-dd");
						}

						s1.NumberOfSharesApplied = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 7].Value)));
						s1.ApplicationMoneyReceived = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 8].Value)));
						s1.FaceValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 9].Value)));
						s1.ProposedIssuePrice = Convert.ToInt64(Math.Round(Conversion.Val(this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 10].Value)));
						ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(s1);
						this.i = checked(this.i + 1);
					}
				}

				// As with the other grids, this list is assigned only when the grid has at least
				// one row.
				if (this.sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
				{
					ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson>();
					var loopTo2 = this.sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount - 1;
					this.i = 0;
					while (this.i <= loopTo2)
					{
						var s1 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson();
						s1.ShareholderName = Strings.Trim(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 0].Text);
						s1.ResidentialStatus = Conversions.ToString(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 1].Value);
						s1.ShareType = Conversions.ToString(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 2].Value);
						s1.PAN = Strings.Trim(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 3].Text);
						// Column 4 is not read; amounts come from columns 5 to 8, ahead of the two
						// date columns.
						s1.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 5].Value)));
						s1.FaceValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 6].Value)));
						s1.IssuePricePerShare = Convert.ToInt64(Math.Round(Conversion.Val(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 7].Value)));
						s1.AmountReceived = Convert.ToInt64(Math.Round(Conversion.Val(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 8].Value)));
						if (Information.IsDate(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 9].Text))
						{
							s1.AcquisitionDate = Strings.Format(Conversions.ToDate(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 9].Text), "yyyy-MM-dd");
						}

						// The cessation date in column 10 follows the same rule as the acquisition
						// date: it is set only when the text parses as a date.
						if (Information.IsDate(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 10].Text))
						{
							s1.CeaseShareholderDate = Strings.Format(Conversions.ToDate(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 10].Text), "yyyy-MM-dd");
						}

						s1.CessationMode = Conversions.ToString(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 11].Value);
						// The new shareholder's PAN is set only when column 12 has text, and it is
						// trimmed before it is stored.
						if (Operators.CompareString(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 12].Text, "", false) != 0)
						{
							s1.NewShareholderPAN = Strings.Trim(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 12].Text);
						}

						ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(s1);
						this.i = checked(this.i + 1);
					}
				}
			}
		}

    }
}
