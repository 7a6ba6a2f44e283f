/*
 * Fills the report grid on the shared computation-details form with two sets of figures so they
 * can be compared side by side. Column 2 gets the return's current figures from this form's text
 * boxes. Column 1 gets the figures stored in the first row of dtTaxDetails. Some current values
 * fall back to another text box, or to the negated total row of the capital-gains set-off sheet,
 * when their main box reads zero. Once both columns are filled, rows whose figures disagree are
 * tinted light pink. Notes on exempt income and relief, plus the text from clsITRValidation for
 * the brought-forward losses sheet, then go to the form's message label.
 */
namespace ElveTra
{
	public partial class frmITR2_25 : global::System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills both value columns, reconciles the payable and refund rows, tints mismatching rows
		/// and then sets the message label, in that order, because the reconciliation and the
		/// tinting read the columns filled before them. Every figure passes through Conversion.Val,
		/// so blank text reads as 0 and text such as "12abc" reads as 12.
		/// </summary>
		private void ComputationDetails()
		{
			// Trim only strips the ends, so an empty middle name still leaves two spaces between
			// the first and last names.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = global::Microsoft.VisualBasic.Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);
			// The report form is shown and raised before its grid is written, so the cells are
			// filled on the visible form.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();

            // Column 2 holds the figures as they are now entered on this form; column 1 is filled
            // further down from dtTaxDetails.
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)0, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSalIncome.Text);
			// When HPIncome reads 0 the row falls back to txtHousePropIncome; a nonzero HPIncome
			// always wins.
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtHPIncome.Text) == 0)
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)1, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtHousePropIncome.Text);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)1, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtHPIncome.Text);
			}
            // Rows 3 and 4 of column 2 are blanked with an empty string, which Val reads as 0 when
            // the rows are compared later.
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)3, (int)2].Value = "";
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)4, (int)2].Value = "";
			// Each capital-gains row below takes its text box when it reads nonzero, otherwise the
			// negated value from row 11 of the set-off sheet, so a zero entry with 5000 in that
			// cell shows as -5000. Report row and set-off column pairs: 5/3, 29/4, 6/5, 7/6, 8/8,
			// 30/9, 9/10; set-off column 7 is not read.
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCG15Per.Text) == 0)
			{

                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)5, (int)2].Value = -global::Microsoft.VisualBasic.Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[(int)11, (int)3].Value);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)5, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCG15Per.Text);
			}
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCG20Per.Text) == 0)
			{

                // Rows 29 and 30 sit after the tax rows in the grid, so they are filled out of
                // sequence among the gains rows.
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)29, (int)2].Value = -global::Microsoft.VisualBasic.Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[(int)11, (int)4].Value);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)29, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCG20Per.Text);
			}
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCG30Per.Text) == 0)
			{

                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)6, (int)2].Value = -global::Microsoft.VisualBasic.Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[(int)11, (int)5].Value);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)6, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCG30Per.Text);
			}
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCGAppRate.Text) == 0)
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)7, (int)2].Value = -global::Microsoft.VisualBasic.Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[(int)11, (int)6].Value);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)7, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSTCGAppRate.Text);
			}
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtLTCG10Per.Text) == 0)
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)8, (int)2].Value = -global::Microsoft.VisualBasic.Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[(int)11, (int)8].Value);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)8, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtLTCG10Per.Text);
			}
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtLTCG125Per.Text) == 0)
			{

                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)30, (int)2].Value = -global::Microsoft.VisualBasic.Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[(int)11, (int)9].Value);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)30, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtLTCG125Per.Text);
			}
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtLTCG20Per.Text) == 0)
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)9, (int)2].Value = -global::Microsoft.VisualBasic.Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[(int)11, (int)10].Value);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)9, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtLTCG20Per.Text);
			}
			// Same fallback pattern: txtIncomeFrmOthSrc is used only when txtOtherIncome reads 0.
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtOtherIncome.Text) == 0)
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)10, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtIncomeFrmOthSrc.Text);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)10, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtOtherIncome.Text);
			}
            // Row 11 has no fallback; it is copied straight from txtIncSplRate.
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)11, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtIncSplRate.Text);
			// Race-horse income falls back to txtBalanceRaceHorseIncome when txtRaceHorseIncome
			// reads 0.
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtRaceHorseIncome.Text) == 0)
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)12, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtBalanceRaceHorseIncome.Text);
			}
			else
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)12, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtRaceHorseIncome.Text);
			}
            // Rows 16 to 28 are copied one to one from their text boxes, with row 19 blanked. This
            // method writes nothing to rows 13 to 15 of either column, so those rows keep whatever
            // the grid already held.
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)16, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtDeductionChapVIA.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)17, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtBalanceTotalIncome.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)18, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtAgriIncome.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)19, (int)2].Value = "";
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)20, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtLossesOfCrYear.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)21, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtNetTaxLiability.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)22, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTDSPaid.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)23, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTCSPaid.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)24, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtAdvTaxPaid.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)25, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSATaxPaid.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)26, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTotalTaxesPaid.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)27, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTaxPayable.Text);
            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)28, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtRefund.Text);


			// Column 1 is filled only when dtTaxDetails has at least one row, and only row 0 is
			// read. With no rows, column 1 keeps its earlier contents and is still compared below.
			if (dtTaxDetails.Rows.Count > 0)
			{
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)0, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)1, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                // Row 2 gets BussIncome in column 1 only; this method writes nothing to row 2 of
                // column 2.
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)2, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)3, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)4, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)5, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)6, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)7, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)8, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)9, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)29, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)30, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
                // Row 10 is written twice: first OthIncome alone, then that cell is read back and
                // ClubbingIncome is added, so 4000 and 1000 give 5000.
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)10, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)10, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)10, (int)1].Value) + global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // Row 11 is the sum of CasualIncome and TaxableDividend. Row 17 below likewise
                // adds LTCGAfterSetOff to IncomeAfterSetOff.
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)11, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)12, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)16, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)17, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)18, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
                // Row 20 takes the same text box as column 2, so after this block both columns of
                // that row match and the comparison loop never flags it.
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)20, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtLossesOfCrYear.Text);
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)21, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
				// Sums AmountClaimed over the assessee's TCS entries for the current assessment
				// year. Single quotes in strAY are doubled so the year stays inside its SQL string
				// literal, and a null strAY becomes an empty year.
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And ay ='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' and TDSTCS='TCS'";
				// Math.Round by default sends halves to the even number (2.5 becomes 2). The
				// checked cast throws OverflowException if the rounded sum does not fit in a long.
				long lngTCSPaid = checked((long)(global::System.Math.Round(global::Microsoft.VisualBasic.Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()))));

                // The stored TDSTCS figure is treated as a combined total: the TCS sum is
                // subtracted for this row and shown alone on the next. For example, TDSTCS 12000
                // with TCS 2000 gives 10000 and 2000.
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)22, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - lngTCSPaid;
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)23, (int)1].Value = lngTCSPaid;
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)24, (int)1].Value = global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
                // lngTCSPaid is reused as a scratch total. Here it becomes SAPaid plus
                // TaxPaidBeforeSA for row 25; then it is overwritten with TaxOrRefund.
                lngTCSPaid = 0;
                lngTCSPaid = checked((long)(global::System.Math.Round(global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString()))));
                lngTCSPaid = checked((long)(global::System.Math.Round(lngTCSPaid + global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));

                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)25, (int)1].Value = lngTCSPaid;
                // TaxOrRefund is split by sign. A value of 3000 puts 3000 in payable row 27 and 0
                // in refund row 28; -3000 puts 0 and 3000; 0 leaves both at 0.
                lngTCSPaid = checked((long)(global::System.Math.Round(global::Microsoft.VisualBasic.Conversion.Val(dtTaxDetails.Rows[0]["TaxOrRefund"].ToString()))));
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)27, (int)1].Value = global::Microsoft.VisualBasic.Interaction.IIf(lngTCSPaid >= 0, lngTCSPaid, 0);
                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)28, (int)1].Value = global::Microsoft.VisualBasic.Interaction.IIf(lngTCSPaid <= 0, checked(lngTCSPaid * -1L), 0);
			}


			// When the stored payable minus the entered payable is below 10, column 2 is
			// overwritten with column 1, so the row matches and is not tinted. The test is signed:
			// stored 100 against entered 105 or 500 gives -5 or -400, both below 10, so 100 is
			// copied in. Stored 500 against entered 100 gives 400, and the entered figure is kept.
			if (global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)27, (int)1].Value) - global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)27, (int)2].Value) < 10)
			{
				global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)27, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)27, (int)1].Value);
			}

			// Same signed rule for refund row 28, using the value split from TaxOrRefund in column
			// 1.
			if (global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)28, (int)1].Value) - global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)28, (int)2].Value) < 10)
			{
				global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)28, (int)2].Value = global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)28, (int)1].Value);
			}

			// i is a short, and loopTo is cast to short inside checked, so a non-empty row count
			// above 32768 would throw OverflowException.
			short i = 0;
            checked
            {
                // Only rows 0 to NonEmptyRowCount - 1 are scanned, so rows 29 and 30 are compared
                // only when that count reaches past them.
                int loopTo = (short)(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i++)
                {
                    // Total income row 17 is tinted only when the columns differ by more than 20
                    // either way: 1000 against 1015 is left alone, while 1000 against 1025 is
                    // tinted.
                    if (i == 17)
                    {
                        if (global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)17, (int)2].Value) - global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)17, (int)1].Value) > 20)
                        {
                            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)i].BackColor = global::System.Drawing.Color.LightPink;
                        }
                        else if (global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)17, (int)1].Value) - global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)17, (int)2].Value) > 20)
                        {
                            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)i].BackColor = global::System.Drawing.Color.LightPink;
                        }
                    }
                    else if (global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)i, (int)1].Value) != global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)i, (int)2].Value))
                    {
                        // For rows 5 to 9, a difference is tinted only when Connect.AmtDiff does
                        // not return 1 for the pair. The repeated inequality test always holds
                        // inside this branch. Rows 29 and 30 fall outside the range and take the
                        // strict branch below.
                        if (i >= 5 & i <= 9)
                        {
                            if (Connect.AmtDiff(global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)i, (int)1].Value), global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)i, (int)2].Value)) != 1 && global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)i, (int)1].Value) != global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)i, (int)2].Value))
                            {
                                global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)i].BackColor = global::System.Drawing.Color.LightPink;
                            }
                        }
                        else
                        {
                            // Every other row is tinted on any difference at all, even 1. This
                            // loop only ever sets LightPink and never resets a row's colour.
                            global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)i].BackColor = global::System.Drawing.Color.LightPink;
                        }
                    }
                }
            }
			// Notes for the label are appended one after another, each starting with "#.".
			string strComputationMessage = "";
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtISchEITotal.Text) > 0)
			{
				// The amount is the double from Val turned into text, so 150000 shows as Rs.150000
				// with no digit grouping.
				strComputationMessage = strComputationMessage + "#. Total Exempt Income is Rs." + global::Microsoft.VisualBasic.Conversion.Val(this.txtISchEITotal.Text).ToString() + "\r\n";
			}

			// The two reliefs are summed, so the reminder appears when their total is positive.
			// This note ends without a line break.
			if (global::Microsoft.VisualBasic.Conversion.Val(this.txtRelief90.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtRelief91.Text) > 0)
			{
				strComputationMessage = strComputationMessage + "#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online.";
			}

			// The label shows only the notes for now and is replaced below once the validation
			// text is known.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strComputationMessage;
			var objivalidation = new clsITRValidation();

			string Assessment = "2";
			global::FarPoint.Win.Spread.SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
			// The losses sheet goes by reference through a local and is written back afterwards,
			// so any sheet the validation assigns replaces the form's own reference.
			string strSchValidationsCompute = objivalidation.OldITRAfterDateFile(Assessment, ref sheetBfCfLosses, 8);
			sprBfCfLosses_Sheet1 = sheetBfCfLosses;

			// The validation text follows the notes after a line break, even when it is empty.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strComputationMessage + "\r\n" + strSchValidationsCompute;
			// The same validation text is also raised as an error message, but only when it is
			// non-empty.
			if (!string.IsNullOrEmpty(strSchValidationsCompute))
				TPITRMod1.ShowErrorMessage(strSchValidationsCompute);
		}
	}
}
