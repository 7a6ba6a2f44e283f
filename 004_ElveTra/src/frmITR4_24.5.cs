/*
 * Fills the comparison sheet on frmComputationDetails. Column 2 takes this form's own figures, and
 * column 1 takes the figures stored in the first row of dtTaxDetails plus a TCS total read from
 * TDSDetails. It then evens out small gaps in the payable and refund rows and paints every row
 * whose two columns disagree red. Last, it appends notes about the new tax regime, exempt income
 * and relief under section 89A to lblOthMsg.
 */
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;




namespace ElveTra;

public partial class frmITR4_24 : Form
{
	/// <summary>
	/// Reads this form's controls, dtTaxDetails, TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and
	/// returns nothing; its effect is the filled sheet and label text on frmComputationDetails.
	/// Both columns use the same row index for the same item, which the red-marking loop depends
	/// on.
	/// </summary>
	private void ComputationDetails()
	{
	ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
	ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();
	// Column 2 is filled from the text boxes through Conversion.Val, which reads the leading
	// numeric part of the text and gives 0 for empty text; for example "12500" gives 12500 and ""
	// gives 0.
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHouseIncome.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtBusinessIncome.Text);
	// Rows 3 to 9, 11 to 13, 15 and 18 to 20 get an empty string in column 2, and row 14 is not
	// written. The marking loop reads an empty string through Val as 0, so any nonzero column-1
	// figure in these rows turns red.
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncom.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTotalDeduction.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtTotalIncome.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = "";
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxPaid.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
	ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
	// Column 1 is written only when the table has at least one row, and only row 0 is read; with
	// an empty table, column 1 keeps whatever the sheet already holds.
	if (dtTaxDetails.Rows.Count > 0)
	{
		// In this checked block, an overflow in the long conversions and arithmetic below throws
		// OverflowException instead of wrapping.
		checked
		{
			// Each field follows the same pattern: IIf turns a DBNull column into 0, and Val turns
			// the value into a double. IIf evaluates both branches, and reading a DBNull field
			// does not throw, so this is harmless here.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"]))));
			// Row 10 holds OthIncome plus ClubbingIncome: the cell written on the line above is
			// read back and the clubbing amount is added, so 4000 and 1500 give 5500.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"]))));
			// This field goes through ToString instead of the IIf test. A DBNull gives an empty
			// string, which Val turns into 0, so the result matches the other rows.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString());
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
			// The total-income row adds IncomeAfterSetOff and LTCGAfterSetOff, for example 480000
			// + 20000 = 500000.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"]))));
			// Sums AmountClaimed over the TCS entries for the current assessee and assessment
			// year. SQL SUM over no matching rows returns NULL, which the next line turns into 0.
			TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
			// Getsqlvalue runs once for the DBNull test and once for the value. The value passes
			// through Val as a double, and Conversions.ToLong rounds it to a whole number.
			long num = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql, null)), (object)0, (object)RuntimeHelpers.GetObjectValue(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null)))));
			// The TDSTCS column holds TDS and TCS together. Subtracting the TCS sum leaves TDS
			// alone in row 22, while row 23 gets the TCS sum; TDSTCS 15000 with TCS 2000 gives
			// 13000 and 2000.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])))) - num;
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = num;
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"]))));
			// Math.Round without a mode rounds halves to the even neighbour, so 1200.5 gives 1200
			// and 1201.5 gives 1202.
			long num2 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])))));
			// Adds TaxPaidBeforeSA to the rounded SAPaid. A DBNull field becomes an empty string
			// and then 0 through Val. For example, SAPaid 3000.4 and TaxPaidBeforeSA 500 give 3500
			// in row 25.
			num2 = Conversions.ToLong((decimal)num2 + Conversions.ToDecimal(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())), (object)0, (object)Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = num2;
			double num3 = 0.0;
			// The sign of TaxOrRefund picks the row: a positive value is tax payable and a
			// negative value is a refund.
			num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"])), (object)0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"]))));
			// This line and the next split the value by sign. For example, 2500 puts 2500 in row
			// 27 and 0 in row 28, while -3500 puts 0 in row 27 and -3500 in row 28. A zero puts 0
			// in both rows, and a refund keeps its minus sign in column 1.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(num3 >= 0.0, (object)num3, (object)0));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(num3 <= 0.0, (object)num3, (object)0));
		}
	}
	// Whenever column 1 minus column 2 of the payable row is below 10, column 2 is overwritten
	// with column 1, so such a gap is not marked red later. For example, 5006 against 5000 gives
	// 6, and column 2 becomes 5006. This runs whether or not column 1 was filled above.
	if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10.0)
	{
		ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
	}
	// The same rule applies to the refund row 28: when column 1 minus column 2 is below 10, column
	// 2 takes column 1's value.
	if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10.0)
	{
		ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
	}
	// Set when any compared row is painted red.
	bool flag = false;
	checked
	{
		// Only rows up to the sheet's count of non-empty rows minus one are compared; rows past
		// that keep their colour.
		short num4 = (short)(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
		short num5 = 0;
		while (num5 <= num4)
		{
			// The total-income row allows a gap of up to 20 either way; for example, 500015
			// against 500000 passes, while 500025 against 500000 is painted red.
			if (num5 == 17)
			{
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20.0)
				{
					ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[num5].BackColor = Color.Red;
					flag = true;
				}
				else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20.0)
				{
					ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[num5].BackColor = Color.Red;
					flag = true;
				}
			}
			else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[num5, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[num5, 2].Value)))
			{
				// Every other row must match exactly after Val. An empty column-2 cell matches a
				// column-1 value of 0, but against 100 the row turns red.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[num5].BackColor = Color.Red;
				flag = true;
			}
			num5 = (short)unchecked((ushort)(num5 + 1));
		}
		// Strings.Trim strips only the outer spaces, so first name "A", an empty middle name and
		// last name "B" give "A  B" with two spaces.
		ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
		// Binary comparison, so only the exact text "Yes" matches and "yes" does not.
		if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", TextCompare: false) == 0)
		{
			// This assignment replaces the label's text. When the regime is not "Yes", the label
			// is not cleared here, so the next line appends to whatever text it already holds.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Assessee Opted New Tax Regime Calculation.\r\n";
		}
		// Val returns a double, which is turned into text in the message, so "25000.50" shows as
		// 25000.5.
		ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Total Exempt Income Rs. " + Conversion.Val(txtExemptOth.Text) + "\r\n";
		// flag is reused here to record whether any row of the other-sources sheet carries the
		// code "89A".
		flag = false;
		short num6 = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
		num5 = 0;
		while (num5 <= num6)
		{
			// Case-sensitive comparison of the first column with "89A". The loop does not stop at
			// the first match, but a single match is enough.
			if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[num5, 0].Value, "89A", TextCompare: false))
			{
				flag = true;
			}
			num5 = (short)unchecked((ushort)(num5 + 1));
		}
		// The Form 10EE note is added when any of the three 89A amounts is nonzero or an "89A" row
		// was found. & and | evaluate every operand, and with all three amounts at 0 and no "89A"
		// row, no note is added.
		if (!(Conversion.Val(txtSalNotified89A.Text) == 0.0 & Conversion.Val(txtIncreliefus89A.Text) == 0.0 & Conversion.Val(txtIncreliefus89AOS.Text) == 0.0) | flag)
		{
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text += "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
		}
	}
}
}
