/*
 * Compares the figures a user typed on this return form with the figures computed and stored for
 * the same return, side by side on the shared computation-details report form. ComputationDetails
 * opens that report and writes the on-screen amounts into column 2. When dtTaxDetails holds a row,
 * it also writes the computed amounts into column 1, splitting TDS from TCS with a database sum.
 * It then copies small payable or refund differences from column 1 into column 2, paints rows
 * whose two columns disagree red, and builds a note about the new tax regime, exempt income and
 * relief under 89A. The control properties only wrap backing fields, and their setters are
 * synchronized on the form instance.
 */
using System; using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
namespace ElveTra{
	public partial class frmITR4_25 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Each of these wrappers returns its backing field; the Synchronized attribute makes the
		/// setter take a lock on this form instance, so two assignments of the control cannot run
		/// at once.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
		{
			get
			{
				return _spr80CDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80CDetails_Sheet1 = value;
			}
		}

		internal virtual Label Label214
		{
			get
			{
				return _Label214;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label214 = value;
			}
		}

		internal virtual TextBox txtGrossTotIncomeIncLTCG112A
		{
			get
			{
				return _txtGrossTotIncomeIncLTCG112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtGrossTotIncomeIncLTCG112A = value;
			}
		}

		internal virtual Label Label215
		{
			get
			{
				return _Label215;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label215 = value;
			}
		}
		/// <summary>
		/// Reads this form's text boxes, dtTaxDetails, sprOS_Sheet1 and cboNewTaxRegime, and writes
		/// only to the report form's grid and labels; dtTaxDetails must be loaded before the call
		/// for column 1 to be filled.
		/// </summary>
		private void ComputationDetails()
		{
			// The report is reached through its default form instance, so repeated calls reuse the
			// same window and grid; it is shown and brought to the front before any cell is
			// filled.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
			ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();
			//Main Screen

			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value =  Conversion.Val(this.txtSalIncome.Text);
		    // Conversion.Val reads the leading number from the text and gives 0 for empty or
		    // non-numeric text, so a blank box counts as zero.
		    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value =  Conversion.Val(this.txtHouseIncome.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value =  Conversion.Val(this.txtBusinessIncome.Text);
			// Rows with no matching text box get an empty string in column 2; in the colouring
			// pass below that empty cell reads as 0 and so differs from any nonzero computed
			// amount.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = "";

			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = "" ;
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = "";

			// Row 8 pairs this single screen figure with the sum of two computed long-term gain
			// columns set further down.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(this.txtLTCG112A.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = "" ;
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(this.txtOtherIncom.Text); 
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = "" ;
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(this.txtTotalDeduction.Text) ;
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(this.txtTotalIncome.Text);

			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value =  Conversion.Val(this.txtTaxPlusSCEduCess.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(this.txtTDSPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(this.txtTCSPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(this.txtAdvTaxPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(this.txtSATaxPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(this.txtTotalTaxPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(this.txtTaxPayable.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(this.txtRefund.Text);
			//Computed IT Amount
			long ITRefund = 0L;
			// Only the first row of dtTaxDetails is read; with no rows, column 1 is not written
			// here and ITRefund stays 0.
			if (dtTaxDetails.Rows.Count >0 )
			{
				// IIf evaluates both branches, then a DBNull field becomes 0 before Val, so a
				// missing computed amount shows as zero.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"]))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"]))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"]))));

				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"]))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"]))));

				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"]))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"]))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"]))));
				// Row 8 adds LTCG10 and LTCG125, e.g. 40000 and 25000 give 65000, which is
				// compared against the single txtLTCG112A figure.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8,1].Value = (Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])))) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG125"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG125"])))));

				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"]))));

				// Other income and clubbed income are summed into one computed figure for row 10,
				// e.g. 30000 + 5000 = 35000.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10,1].Value = (Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])))) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])))));

				// Here the field is turned to text first; DBNull converts to an empty string,
				// which Val reads as 0, the same result as the IIf form used elsewhere.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11,1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));

				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
				// Row 17 total income is income after set-off plus long-term gains after set-off,
				// e.g. 500000 + 65000 = 565000.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17,1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());

				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"]))));
                // Builds a query summing AmountClaimed over TDSDetails rows of the current
                // assessee and assessment year marked TCS; single quotes in the year are doubled
                // so the text literal stays well formed.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' and TDSTCS='TCS'";
                 // A SUM over no matching rows returns NULL, which maps to 0 here; otherwise the
                 // value is read by Val and converted to long, so the query runs twice.
                 long TCSAmount = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql, null)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null))));
				// The stored TDSTCS field holds TDS and TCS together, so TCS is subtracted to
				// leave TDS in row 22 and TCS is shown on its own in row 23; e.g. 15000 combined
				// with 2000 TCS gives 13000 and 2000.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])))) - TCSAmount;
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23,1].Value = TCSAmount;
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24,1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"]))));
				// ITRefund here collects taxes already paid; Math.Round defaults to banker's
				// rounding (2.5 to 2), and checked makes an out-of-range value throw
				// OverflowException; e.g. SAPaid 5000.4 becomes 5000.
				ITRefund = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])),0,RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"]))))));
				// The ToString result is never DBNull, so a null TaxPaidBeforeSA reaches Val as an
				// empty string and adds 0; e.g. 5000 + 1200 gives 6200 for row 25.
				ITRefund = Conversions.ToLong(Operators.AddObject(ITRefund, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()),0,Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = ITRefund;
                double RefundAmt = 0;
				// TaxOrRefund is signed: a positive value goes to row 27 as tax payable, a
				// negative one goes to row 28 as refund and keeps its minus sign, and 0 puts 0 in
				// both; e.g. -3500 gives 0 and -3500.
				RefundAmt = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"]))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27,1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(RefundAmt >=0,RefundAmt, 0));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28,1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(RefundAmt <= 0, RefundAmt, 0));
			}
            //Screen Tax Payable amount Difference of less than Rs.10 shows Auto Calculated amount
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value))<10)
            {
				// The test is computed minus screen, not the absolute gap, so it also holds
				// whenever the screen figure is larger; e.g. computed 1000 and screen 1500 give
				// -500 and the screen cell becomes 1000, while computed 1020 and screen 1000 give
				// 20 and leave it.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }
			//Screen Refund amount Difference of less than Rs.10 shows Auto Calculated amount
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10)
			{
				// The refund row uses the same one-sided test; e.g. computed -3500 and screen
				// -3495 give -5, so column 2 becomes -3500.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
			}
			bool Chk = false;
			//Coloring Difference calculation
			short introw;
			unchecked 
			{
				 // The loop covers the grid's non-empty rows as counted by the spreadsheet; the
				 // count minus one is cast to short inside unchecked, so a count beyond the short
				 // range would wrap instead of throwing.
				 var loopTo = (short)(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
				for (introw = 0; introw <= loopTo; introw++)
				{
					// Total income gets a tolerance of 20 in either direction; e.g. screen 565030
					// against computed 565000 differs by 30 and is painted red, while a gap of 15
					// is not.
					if (introw == 17)
					{
						if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20)
						{
							ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[introw].BackColor = Color.Red;
							Chk = true;
						}
						else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20)
						{
							ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[introw].BackColor = Color.Red;
							Chk = true;
						}
					}
					else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[introw, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[introw, 2].Value)))
					{
						// Every other row must match exactly after Val; e.g. a computed
						// speculation profit of 500 against an empty screen cell (0) is marked
						// red.
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[introw].BackColor = Color.Red;
						Chk = true;
					}
				}
			}
			 
			 
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);


			// CompareString with textCompare false is a binary, case-sensitive match, so only the
			// exact text Yes adds the regime line.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Assessee Opted New Tax Regime Calculation.\r\n";
			}
			// The exempt income line is concatenated onto the label's current text, after the
			// regime line when that was set.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Total Exempt Income Rs. " + Conversion.Val(txtExemptOth.Text) + "\r\n";

			// The flag is cleared so that from here on it records only whether the other-sources
			// grid contains an 89A row.
			Chk = false;

			unchecked 
			{
				 var loopTo1 = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
				for (introw = 0; introw <= loopTo1; introw++)
				{
					// Column 0 of each non-empty row is compared with the text 89A, binary and
					// case-sensitive; one match is enough.
					if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[introw, 0].Value, "89A", false))
					{
						Chk = true;
					}
				}
			}
			// The non-short-circuit | evaluates every operand; any nonzero amount in the three
			// relief boxes, or an 89A row, appends the Form 10EE reminder, e.g. txtSalNotified89A
			// of 12000 alone is enough.
			if (!(Conversion.Val(txtSalNotified89A.Text) == 0.0) | !(Conversion.Val(txtIncreliefus89A.Text) == 0.0) | !(Conversion.Val(txtIncreliefus89AOS.Text) == 0.0) | Chk == true)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
			}



		}








    }
}
