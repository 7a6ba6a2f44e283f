/*
 * Fills the shared computation-details form with two columns of figures for the same report rows,
 * compares them and marks mismatched rows red. It also resets every grid and tab of this form to
 * an empty state, and reads a return file when the form closes. In ComputationDetails, column 2 of
 * each row comes from this form's text boxes, and column 1 comes from the first row of
 * dtTaxDetails plus one database sum of TCS amounts. The payable and refund rows are aligned
 * before the comparison pass runs. The current assessee and assessment year are read from
 * TPITRMod1 fields rather than passed in.
 */
namespace ElveTra;

public partial class frmITR1_26 : global::System.Windows.Forms.Form
{
	/// <summary>
	/// Writes into the My.Forms default instance of frmComputationDetails, so each call reuses the
	/// same form and grid, and any cell this method does not write keeps its previous value. Val
	/// converts text and objects to double and gives 0 for empty or non-numeric text, so blank text
	/// boxes show as 0 rather than failing.
	/// </summary>
	private void ComputationDetails()
	{
		// Trim only strips the ends, so an empty middle name leaves two inner spaces: "A", "", "B"
		// gives "A  B".
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = global::Microsoft.VisualBasic.Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);
		// Show and BringToFront run before the grid is filled, so the form is already visible
		// while its cells are written.
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSalIncome.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTotalHousePropIncome.Text);
		// Rows with no matching text box on this form get a literal 0 in column 2, so the
		// comparison below turns them red whenever column 1 carries a nonzero figure.
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtLTCG112A.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtOtherIncome.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTotalDeduction.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTotalIncome.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = 0;
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTaxPlusSCEduCess.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTDSPaid.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTCSPaid.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtAdvTaxPaid.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtSATaxPaid.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTotalTaxPaid.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtTaxPayable.Text);
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = global::Microsoft.VisualBasic.Conversion.Val(this.txtRefund.Text);
		// Column 1 is filled only when dtTaxDetails has a row. With no rows it keeps the values
		// from the previous call, and the later comparison runs against those.
		if (this.dtTaxDetails.Rows.Count > 0)
		{
			// IIf evaluates both branches and returns an object. IsDBNull swaps a database null
			// for 0 before Val converts it, so null columns read as 0.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["SalIncome"]), 0, this.dtTaxDetails.Rows[0]["SalIncome"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["HPIncome"]), 0, this.dtTaxDetails.Rows[0]["HPIncome"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["BussIncome"]), 0, this.dtTaxDetails.Rows[0]["BussIncome"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, this.dtTaxDetails.Rows[0]["SpeculationProfit"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, this.dtTaxDetails.Rows[0]["SpecifiedProfit"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["STCG111A"]), 0, this.dtTaxDetails.Rows[0]["STCG111A"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["STCG30"]), 0, this.dtTaxDetails.Rows[0]["STCG30"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["STCGOther"]), 0, this.dtTaxDetails.Rows[0]["STCGOther"]));
			// Row 8 column 1 adds LTCG10 and LTCG125, so the sum is compared with the single
			// LTCG112A box in column 2, for example 30000 + 5000 = 35000.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["LTCG10"]), 0, this.dtTaxDetails.Rows[0]["LTCG10"])) + global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["LTCG125"]), 0, this.dtTaxDetails.Rows[0]["LTCG125"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["LTCG20"]), 0, this.dtTaxDetails.Rows[0]["LTCG20"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["OthIncome"]), 0, this.dtTaxDetails.Rows[0]["OthIncome"]));
			// Row 10 is built in two steps: OthIncome is written first, then read back through Val
			// with ClubbingIncome added, so 12000 and 3000 leave 15000.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, this.dtTaxDetails.Rows[0]["ClubbingIncome"]));
			// Uses ToString instead of the IsDBNull guard. A DBNull converts to an empty string,
			// which Val reads as 0, so the result is the same as the guarded rows.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["CasualIncome"].ToString());
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, this.dtTaxDetails.Rows[0]["RaceHorsesProfit"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, this.dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(global::Microsoft.VisualBasic.Interaction.IIf(global::Microsoft.VisualBasic.Information.IsDBNull(this.dtTaxDetails.Rows[0]["TaxPlusCess"]), 0, this.dtTaxDetails.Rows[0]["TaxPlusCess"]));
			// Row 17 column 1 is IncomeAfterSetOff plus LTCGAfterSetOff. In the highlight loop
			// this row is compared with a two-sided tolerance of 20 instead of an exact match.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
			long num = 0L;
			// Sums AmountClaimed over TDSDetails rows marked TCS for the assessee number and
			// assessment year held in TPITRMod1. The query text is also left behind in
			// TPITRMod1.strsql.
			TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + global::ElveTra.TPITRMod1.intAssesseeNo.ToString() + " And AY='" + global::ElveTra.TPITRMod1.strAY + "' and TDSTCS='TCS'";
			// The sum is parsed with Val, rounded and cast under checked, so a value outside the
			// long range throws OverflowException instead of wrapping.
			num = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(global::ElveTra.Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
			// TDSTCS holds TDS and TCS together, so the TCS sum is subtracted here and shown on
			// its own in row 23. For example, TDSTCS of 50000 with a TCS sum of 2000 gives 48000
			// in row 22 and 2000 in row 23.
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - num;
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = num;
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
			// Row 25 column 1 becomes SAPaid plus TaxPaidBeforeSA, each step rounded to long with
			// overflow checking. For example, 4000.4 first rounds to 4000, then adding 1500 gives
			// 5500.
			num = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["SAPaid"].ToString())));
			num = checked((long)Math.Round((double)num + global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = num;
			double num2 = 0.0;
			// One signed TaxOrRefund value is split across two rows. A non-negative value goes to
			// row 27 and row 28 gets 0; a negative value goes to row 28, still negative, and row
			// 27 gets 0. Zero puts 0 in both, and -3500 gives 0 and -3500.
			num2 = global::Microsoft.VisualBasic.Conversion.Val(this.dtTaxDetails.Rows[0]["TaxOrRefund"].ToString());
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = global::Microsoft.VisualBasic.Interaction.IIf(num2 >= 0.0, num2, 0);
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = global::Microsoft.VisualBasic.Interaction.IIf(num2 <= 0.0, num2, 0);
		}
		// When column 1 minus column 2 is below 20, column 2 is overwritten with column 1 so the
		// comparison pass sees them as equal. The test is one-sided: 1000 against 1015 gives -15
		// and copies, and 1000 against 1500 gives -500 and also copies. Only a column 2 value at
		// least 20 below column 1, such as 1000 against 970, keeps its own value.
		if (global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 20.0)
		{
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
		}
		// Applies the same one-sided alignment to row 28. Because column 1 holds refunds as
		// negatives, -3500 against 500 gives -4000, which is below 20, so -3500 is copied into
		// column 2.
		if (global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 20.0)
		{
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
		}
		// NonEmptyRowCount is read after all writes, so the loop covers every row up to the last
		// filled one. With an empty sheet the bound is -1 and the loop does not run. Both the
		// bound and the counter are checked shorts, so row counts beyond the short range throw
		// OverflowException.
		short num3 = checked((short)(global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1));
		for (short i = 0; i <= num3; i = checked((short)(i + 1)))
		{
			// Row 17 is compared with a tolerance in both directions and turns red only when the
			// columns differ by more than 20. For example, 500000 against 500015 stays uncolored,
			// while 500000 against 500025 turns red.
			if (i == 17)
			{
				if (global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20.0)
				{
					global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = global::System.Drawing.Color.Red;
				}
				else if (global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20.0)
				{
					global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = global::System.Drawing.Color.Red;
				}
			}
			else if (global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != global::Microsoft.VisualBasic.Conversion.Val((object)global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
			{
				// Every other row must match exactly after Val conversion, so any difference, even
				// 0.5, turns the row red. Rows are only ever set to red here, so a row that now
				// matches keeps whatever color it had before.
				global::ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = global::System.Drawing.Color.Red;
			}
		}
		// The message label is rebuilt from scratch with the exempt income figure and a line
		// break, so text appended on an earlier call does not pile up.
		global::ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " + global::Microsoft.VisualBasic.Conversion.Val(this.txtExemptOth.Text).ToString() + "\r\n";
		// The Form 10E reminder is appended only when txtRelief89 parses to a positive number; 0,
		// blank or negative text adds nothing.
		if (global::Microsoft.VisualBasic.Conversion.Val(this.txtRelief89.Text) > 0.0)
		{
			global::ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text += "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online.";
		}
	}

	/// <summary>
	/// Resets this form's input grids and the controls on every tab page so a fresh entry can
	/// start. Some grids keep their rows and lose only their contents, while others are rebuilt
	/// with a fixed number of blank rows.
	/// </summary>
	private void ClearForm()
	{
		// Clears from cell 0,0 across the sheet's used rows and columns without changing the row
		// count, so grids cleared this way keep their row layout.
		this.sprDeduction_Sheet1.ClearRange(0, 0, this.sprDeduction_Sheet1.NonEmptyRowCount, this.sprDeduction_Sheet1.NonEmptyColumnCount, true);
		this.sprTDS16AB_Sheet1.ClearRange(0, 0, this.sprTDS16AB_Sheet1.NonEmptyRowCount, this.sprTDS16AB_Sheet1.NonEmptyColumnCount, true);
		this.sprTDS16A_Sheet1.ClearRange(0, 0, this.sprTDS16A_Sheet1.NonEmptyRowCount, this.sprTDS16A_Sheet1.NonEmptyColumnCount, true);
		// Dropping RowCount to 0 and back discards every existing row and its contents, then
		// recreates blank rows. The TCS, 26QC and tax payment grids get two rows, and the others
		// reset this way get one.
		this.sprTCS_Sheet1.RowCount = 0;
		this.sprTCS_Sheet1.RowCount = 2;
		this.sprTDS26QC_Sheet1.RowCount = 0;
		this.sprTDS26QC_Sheet1.RowCount = 2;
		this.sprExemptIncome_Sheet1.ClearRange(0, 0, this.sprExemptIncome_Sheet1.NonEmptyRowCount, this.sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
		this.sprTxPayment_Sheet1.RowCount = 0;
		this.sprTxPayment_Sheet1.RowCount = 2;
		this.spr80cccPensionfund_Sheet1.RowCount = 0;
		this.spr80cccPensionfund_Sheet1.RowCount = 1;
		this.sprPRANNo_Sheet1.RowCount = 0;
		this.sprPRANNo_Sheet1.RowCount = 1;
		this.spr80GA_Sheet1.ClearRange(0, 0, this.spr80GA_Sheet1.NonEmptyRowCount, this.spr80GA_Sheet1.NonEmptyColumnCount, true);
		this.spr80GB_Sheet1.ClearRange(0, 0, this.spr80GB_Sheet1.NonEmptyRowCount, this.spr80GB_Sheet1.NonEmptyColumnCount, true);
		this.spr80GC_Sheet1.ClearRange(0, 0, this.spr80GC_Sheet1.NonEmptyRowCount, this.spr80GC_Sheet1.NonEmptyColumnCount, true);
		this.spr80GD_Sheet1.ClearRange(0, 0, this.spr80GD_Sheet1.NonEmptyRowCount, this.spr80GD_Sheet1.NonEmptyColumnCount, true);
		this.sprSchBA_Sheet1.ClearRange(0, 0, this.sprSchBA_Sheet1.NonEmptyRowCount, this.sprSchBA_Sheet1.NonEmptyColumnCount, true);
		this.sprSalAllowance_Sheet1.RowCount = 0;
		this.sprSalAllowance_Sheet1.RowCount = 1;
		this.sprOS_Sheet1.RowCount = 0;
		this.sprOS_Sheet1.RowCount = 1;
		// sprExemptIncome was already cleared with ClearRange above; this step also shrinks it to
		// a single blank row.
		this.sprExemptIncome_Sheet1.RowCount = 0;
		this.sprExemptIncome_Sheet1.RowCount = 1;
		this.spr80GGA_Sheet1.RowCount = 0;
		this.spr80GGA_Sheet1.RowCount = 1;
		// Blanks only row 0, columns 1 to 5, so column 0 and any other rows keep their content.
		this.sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
		this.sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
		this.sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
		this.sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
		this.sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";
		this.spr80GGC_Sheet1.ClearRange(0, 0, this.spr80GGC_Sheet1.NonEmptyRowCount, this.spr80GGC_Sheet1.NonEmptyColumnCount, true);
		this.spr80DD_Sheet1.ClearRange(0, 0, this.spr80DD_Sheet1.NonEmptyRowCount, this.spr80DD_Sheet1.NonEmptyColumnCount, true);
		this.spr80U_Sheet1.ClearRange(0, 0, this.spr80U_Sheet1.NonEmptyRowCount, this.spr80U_Sheet1.NonEmptyColumnCount, true);
		this.spr80CDetails_Sheet1.ClearRange(0, 0, this.spr80CDetails_Sheet1.NonEmptyRowCount, this.spr80CDetails_Sheet1.NonEmptyColumnCount, true);
		this.sprHPInterest_Sheet1.RowCount = 0;
		this.sprHPInterest_Sheet1.RowCount = 1;
		this.sprInt80E_Sheet1.RowCount = 0;
		this.sprInt80E_Sheet1.RowCount = 1;
		this.sprInt80EE_Sheet1.RowCount = 0;
		this.sprInt80EE_Sheet1.RowCount = 1;
		this.sprInt80EEA_Sheet1.RowCount = 0;
		this.sprInt80EEA_Sheet1.RowCount = 1;
		this.sprInt80EEB_Sheet1.RowCount = 0;
		this.sprInt80EEB_Sheet1.RowCount = 1;
		this.spr80DHealthIns1a_Sheet1.RowCount = 0;
		this.spr80DHealthIns1a_Sheet1.RowCount = 1;
		this.spr80DHealthIns1b_Sheet1.RowCount = 0;
		this.spr80DHealthIns1b_Sheet1.RowCount = 1;
		this.spr80DHealthIns2b_Sheet1.RowCount = 0;
		this.spr80DHealthIns2b_Sheet1.RowCount = 1;
		this.spr80DHealthIns2a_Sheet1.RowCount = 0;
		this.spr80DHealthIns2a_Sheet1.RowCount = 1;
		this.sprITR2CoOwnerProp_Sheet1.RowCount = 0;
		this.sprITR2CoOwnerProp_Sheet1.RowCount = 1;
		this.sprTenantDetails_Sheet1.RowCount = 0;
		this.sprTenantDetails_Sheet1.RowCount = 1;
		// Blanks only column 1 in each used row and leaves column 0 as it is. With an empty sheet
		// the bound is -1 and nothing runs.
		short num = checked((short)(this.sprHRACalculation_Sheet1.NonEmptyRowCount - 1));
		for (short i = 0; i <= num; i = checked((short)(i + 1)))
		{
			this.sprHRACalculation_Sheet1.Cells[i, 1].Text = "";
		}
		// Blanks columns 1 and 2 of each used house property row and leaves column 0 untouched.
		short num2 = checked((short)(this.sprHouseProperty_Sheet1.NonEmptyRowCount - 1));
		for (short j = 0; j <= num2; j = checked((short)(j + 1)))
		{
			this.sprHouseProperty_Sheet1.Cells[j, 1].Text = "";
			this.sprHouseProperty_Sheet1.Cells[j, 2].Text = "";
		}
		// Walks the tab pages with an explicit enumerator and disposes it in finally when it is
		// disposable, the same as a foreach loop.
		global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
		try
		{
			enumerator = this.ITRTab.TabPages.GetEnumerator();
			while (enumerator.MoveNext())
			{
				// Each TabPage is held in a local object so it can be passed by reference. Any
				// reassignment ClearControlText makes lands on that local, not on the TabPages
				// collection.
				object value = (global::System.Windows.Forms.TabPage)enumerator.Current;
				global::ElveTra.TPITRMod1.ClearControlText(ref value);
			}
		}
		finally
		{
			if (enumerator is global::System.IDisposable)
			{
				(enumerator as global::System.IDisposable).Dispose();
			}
		}
	}

	/// <summary>
	/// Runs while the form is closing and never sets e.Cancel.
	/// </summary>
	private void frmITR1_FormClosing(object sender, global::System.Windows.Forms.FormClosingEventArgs e)
	{
		global::ElveTra.clsReturnFile clsReturnFile = new global::ElveTra.clsReturnFile();
		// Requires dtAssesseeInfo to hold at least one row; with none, Rows[0] throws before
		// ReadFile is called. Only the File_No of the first row is passed.
		clsReturnFile.ReadFile(this.dtAssesseeInfo.Rows[0]["File_No"].ToString());
	}
}
