/*
 * Builds a list of common-mistake hints for an ITR-7 return form, and keeps a validation grid that
 * grows as error rows are written. CheckMistakeinITR reads the form's text boxes, combo boxes and
 * Spread sheets and appends one note for each failed check to a single string. It then writes that
 * string to the other-message label of the computation details form. The checks branch first on
 * the section the return is furnished under and then, for 139-4C, on the exemption section chosen.
 * WriteErrorFile puts one message into the first column of a chosen row of the validation sheet.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Spread cell type that shows several columns in its drop-down; one instance is created
        /// for each form, before the constructor body runs.
        /// </summary>
        FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType mcbBusinessCode = new FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType();
		/// <summary>
		/// Form-level tables, created empty with the form and kept for its lifetime; the mistake
		/// check reads the screen controls, not these tables.
		/// </summary>
		DataTable dtTaxDetails = new DataTable();
		DataTable dtAssesseeInfo = new DataTable();
		short intM = 0;
		bool blnNonAck = false;
		DataTable dtER_Expenses = new DataTable();
		DataTable dtER_OthInc = new DataTable();
		DataTable dtEC_CapitalExp = new DataTable();
		DataTable dtEC_OthInc = new DataTable();
		DataTable dtAI_OthInc = new DataTable();
		DataTable dtBS_OthRes = new DataTable();
		
		DataTable dtSTCG_LandDed = new DataTable();
		DataTable dtSTCG_Land = new DataTable();
		DataTable dtSTCG_2a = new DataTable();
		DataTable dtLTCG_2a = new DataTable();
		DataTable dtLTCG_10dDed = new DataTable();
		DataTable dtLTCG_2dDed = new DataTable();
		DataTable dtLTCG_DeemedInc = new DataTable();
		DataTable dtLTCG_Improve = new DataTable();
		DataTable dtLTCG_Land = new DataTable();
        DataTable dtLTCG_LandDed = new DataTable();
        DataTable dtSTCG_6FDed = new DataTable();
        DataTable dtSTCG_DeemedCG = new DataTable();
        DataTable dtBP_IncCredited = new DataTable();
        DataTable dtBP_Exempt = new DataTable();
        DataTable dtBP_Expendebited = new DataTable();
        /// <summary>
        /// Untyped list, so items come back as object and must be cast when read.
        /// </summary>
        ArrayList ArrPartBT1AppItem = new ArrayList();

		public frmITR7_25()
		{
			// Handlers are attached before InitializeComponent builds the controls; Load and
			// FormClosing fire only later, when the form is shown and closed, so the controls
			// exist by then.
			FormClosing += new FormClosingEventHandler(frmITR7_FormClosing);
			this.KeyDown += new KeyEventHandler(frmITR7_KeyDown);
			Load += new EventHandler(frmITR7_Load);
			InitializeComponent();
		}

		#region METHODS

		//FUNCTION TO CHECK MISTAKE COMMONLY DONE BY THE USER
		private void CheckMistakeinITR()
		{
			// Loop index shared by every row scan below; each scan restarts it from 0.
			int i;

            // Notes are appended to this string in check order and nothing is removed, so a call
            // that finds no problems still yields the fixed header line.
            string StrMsg = "";
			
			// Conversion.Val turns blank or non-numeric text into 0, so an empty box counts as
			// missing here and in every Val test below. This check runs for every return type.
			if (Conversion.Val(txtTotalContriFund.Text) == 0)
			{
			StrMsg = StrMsg + "\r\nIt is mandatory to Fill Schedule VC (Voluntary Contributions ) " + "\r\n";
			}
			
			// Uses & rather than &&, so all three operands are evaluated; the note appears only
			// for an Original return whose code starts with "12-" and whose 234F fee is 0 or
			// blank.
			if (cboReturnType.Text == "Original" & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0)
			{
				StrMsg = StrMsg + " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
			}
			// The header is appended after the two general checks, so their notes sit above it and
			// the section-specific notes below it.
			StrMsg = StrMsg + " Avoid common mistakes mention below if available otherwise skip those.- " + "\r\n" + "\r\n";
			
			// ?? "" turns null text into an empty string; a value that matches no case adds no
			// further notes.
			switch (this.cboReturnFurnished.Text ?? "")
			{
				case "139-4A":
								if (cboSecExemptionClaimed.Text != "11:Section 11")
								{
								StrMsg = StrMsg + " #. If Return Furnished u/s 139-4A then exemption claimed u/s 11 Applicable.\r\n";
								}
								// Set when any filled row of the registration sheet has "12A/12AA"
								// in its first column; the scan keeps going after a match, which
								// only repeats the same assignment.
								bool blnCheckRetion = false;
								// Rows 0 to NonEmptyRowCount - 1; with no filled rows the upper
								// bound is -1, the body never runs and the flag stays false.
								for (i = 0; i <= Convert.ToInt16((sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text == "12A/12AA")
									{
									blnCheckRetion = true;
									}
								}
								if (blnCheckRetion == false)
								{
								StrMsg = StrMsg + "#. Registration or Approval is required u/s 12/12AA and fill the details in Details of registration under Income Tax Act in Part A General." + "\r\n";
								}
								// Non-short-circuit |: the note is added if either the AI total or
								// the VC total is 0 or blank.
								if (Conversion.Val(txtSchAITotal.Text) == 0 | Conversion.Val(txtTotalContriFund.Text) == 0)
								{
								StrMsg = StrMsg + "#. Offer the contribution and income in schedule VC and AI." + "\r\n";
								}
								// These two notes are added for every 139-4A return, whatever the
								// checks above found.
								StrMsg = StrMsg + "#. If Any other taxable income is required to offer in schedule HP, BP, CG and OS." + "\r\n";
								StrMsg = StrMsg + "#. If Audit report is required to furnish Form 10B Along with return of income within the due date.";
								break;
				case "139-4B":
								// Only the 13A and 13B choices produce notes; any other exemption
								// text leaves this case with no additions.
								if (cboSecExemptionClaimed.Text == "13A:Section 13A")
								{
								if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + "\r\n";
								}
								StrMsg = StrMsg + "#. Offer the contribution or income in schedule VC, HP, CG and OS.";
								if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0)
								{
								StrMsg = StrMsg + "#. If Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
								}
								StrMsg = StrMsg + "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
								}
								else if (cboSecExemptionClaimed.Text == "13B:Section 13B")
								{
								if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + "\r\n";
								}
								StrMsg = StrMsg + "#. Offer the contribution in schedule VC and claim exemption in point 12b of schedule part BTI.";
								if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0)
								{
								StrMsg = StrMsg + "#. Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
								}
								StrMsg = StrMsg + "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
								StrMsg = StrMsg + "#. Audit report is required to furnish Form 10BC to the Jurisdictional Commissioner within the due date.";
								}
								
								break;
				case "139-4C":
					
								// Shared by the four 10(23C)(iv) to (via) tests below; the
								// exemption text equals at most one of them, so only one test runs
								// per call, and the flag starts false for it.
								bool blnCheckExemption = false;
								switch (cboSecExemptionClaimed.Text ?? "")
								{
									// Four labels share one body; each if below matches only the
									// chosen label and looks for its own registration code in
									// column 0 of the registration sheet.
									case "23CIV:Section 10(23C)(iv)":
									case "23CV:Section 10(23C)(v)":
									case "23CVI:Section 10(23C)(vi)":
									case "23CVIA:Section 10(23C)(via)":
								
								if (cboSecExemptionClaimed.Text == "23CIV:Section 10(23C)(iv)")
								{
								
								for (i = 0; i <= Convert.ToInt16((sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text == "10(23C)(iv)")
									{
									blnCheckExemption = true;
									}
								}
								if (blnCheckExemption == false)
								{
								StrMsg = StrMsg + "#. Registration or Approval is required u/s 10(23C)(iv) and fill the details in Details of registration under Income Tax Act in Part A General." + "\r\n";
								}
								
								}
								
								if (cboSecExemptionClaimed.Text == "23CV:Section 10(23C)(v)")
								{
								
								for (i = 0; i <= Convert.ToInt16((sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text == "10(23C)(v)")
									{
									blnCheckExemption = true;
									}
								}
								if (blnCheckExemption == false)
								{
								StrMsg = StrMsg + "#. Registration or Approval is required u/s 10(23C)(v) and fill the details in Details of registration under Income Tax Act in Part A General." + "\r\n";
								}
								
								}
								
								if (cboSecExemptionClaimed.Text == "23CVI:Section 10(23C)(vi)")
								{
								
								for (i = 0; i <= Convert.ToInt16((sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text == "10(23C)(vi)")
									{
									blnCheckExemption = true;
									}
								}
								if (blnCheckExemption == false)
								{
								StrMsg = StrMsg + "#. Registration or Approval is required u/s 10(23C)(vi) and fill the details in Details of registration under Income Tax Act in Part A General." + "\r\n";
								}
								
								}
								
								if (cboSecExemptionClaimed.Text == "23CVIA:Section 10(23C)(via)")
								{
								
								for (i = 0; i <= Convert.ToInt16((sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text == "10(23C)(via)")
									{
									blnCheckExemption = true;
									}
								}
								if (blnCheckExemption == false)
								{
								StrMsg = StrMsg + "#. Registration or Approval is required u/s 10(23C)(via)) and fill the details in Details of registration under Income Tax Act in Part A General." + "\r\n";
								}
								
								}

								// After the registration test, all four choices get the same VC/AI
								// check and the three standing notes.
								if (Conversion.Val(txtSchAITotal.Text) == 0 | Conversion.Val(txtTotalContriFund.Text) == 0)
								{
								StrMsg = StrMsg + "#. Offer the contribution and income in schedule VC and AI." + "\r\n";
								}
								StrMsg = StrMsg + "#. Amount applied for charitable purpose is required to fill schedule ER, EC." + "\r\n";
								StrMsg = StrMsg + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + "\r\n";
								StrMsg = StrMsg + "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
								break;
					
					// Both labels check other-law registration, the IE-3 schedule and the 10(23C)
					// exemption sheet.
					case "23CIIIAB:Section 10(23C)(iiiab)":
					case "23CIIIAC:Section 10(23C)(iiiac)":
								if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + "\r\n";
								}
								// An empty IE-3 also triggers the gross-receipts note and, with
								// zero grants, the grants note below, so one empty sheet can
								// produce three notes.
								if (Conversion.Val(txtSchAITotal.Text) == 0 | sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Offer the contribution and income in schedule VC and IE-3." + "\r\n";
								}
								
								bool blnCheckExemptionClaim = false;
								// Looks for 10(23C)(iiiac) or 10(23C)(iiiab) in column 0 of the
								// 10(23C) exemption sheet; the missing-exemption note quotes the
								// chosen combo text as shown.
								for (i = 0; i <= sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1; i++)
								{
									if (sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Text == "10(23C)(iiiac)" | sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Text == "10(23C)(iiiab)")
									{
									blnCheckExemptionClaim = true;
									}
								}
								if (blnCheckExemptionClaim == false)
								{
								StrMsg = StrMsg + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI.." + "\r\n";
								}
								if (sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Gross receipts to be filled in Schedule IE-3." + "\r\n";
								}
								if (Conversion.Val(txtGrantsReceivedFormGovt.Text) == 0 & sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Grants received from Government to be filled in Schedule VC and in Schedule IE-3." + "\r\n";
								}
								StrMsg = StrMsg + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + "\r\n";
					
					break;
					case "23CIIIAD:Section 10(23C)(iiiad)":
					case "23CIIIAE:Section 10(23C)(iiiae)":
								if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + "\r\n";
								}
								if (Conversion.Val(txtSchAITotal.Text) == 0 | sprSchduleIE4_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Offer the contribution and income in schedule VC and IE-4." + "\r\n";
								}
								// Running sum of column 8 over the IE-4 rows whose value there is
								// non-zero.
								double dblTotalRecpErollDiff = 0;
								
								// A row whose column 8 is 0 or blank appends the gross-receipts
								// note itself, so two such rows give the note twice; other rows
								// add to the sum.
								for (i = 0; i <= Convert.ToInt16((sprSchduleIE4_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Value) == 0)
									{
									StrMsg = StrMsg + "#. Gross receipts to be filled in Schedule IE-4." + "\r\n";
									}
									else
									{
									dblTotalRecpErollDiff = dblTotalRecpErollDiff + Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Value);
									}
								}
								
								// Example: rows of 6000000 and 5000000 sum to 11000000, which is
								// over 10000001 and adds the note; a single row of 10000000 does
								// not.
								if (dblTotalRecpErollDiff > 10000001)
								{
								StrMsg = StrMsg + "#. Assessee having a gross receipts is more than 1 crore then institution is not eligible to claim exemption u/s 10(23C) (iiiad)/(iiiae)." + "\r\n";
								}
								
								// Same column-0 search of the 10(23C) exemption sheet as in the
								// previous group, with its own flag.
								bool blnCheckExemptionClaims = false;
								for (i = 0; i <= Convert.ToInt16((sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Text == "10(23C)(iiiac)" | sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Text == "10(23C)(iiiab)")
									{
									blnCheckExemptionClaims = true;
									}
								}
								if (blnCheckExemptionClaims == false)
								{
								StrMsg = StrMsg + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI.." + "\r\n";
								}
								
								StrMsg = StrMsg + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + "\r\n";
					
					break;
					// Eleven labels share this body.
					case "21:Section(10(21))":
					case "22B:Section 10(22B)":
					case "23B:Section 10(23B)":
					case "23D:Section 10(23D)":
					case "23DA:Section 10(23DA)":
					case "23EC:Section 10(23EC)":
					case "23ED:Section 10(23ED)":
					case "23EE:Section 10(23EE)":
					case "29A:Section 10(29A)":
					
					case "26:Section(10(46))":
					case "47:Section(10(47))":

								if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + "\r\n";
								}
								// Needs non-zero AI total, voluntary contributions, application
								// towards objects and accumulation; any one at 0 or blank adds the
								// IE-1 note.
								if (Conversion.Val(txtSchAITotal.Text) == 0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0 | Conversion.Val(txtAccmltnOfInc.Text) == 0)
								{
								StrMsg = StrMsg + "#. Offer the contribution and income in schedule VC and IE-1." + "\r\n";
								}
								// The exemption note is added only when both the 10(23C) and
								// 10(21) totals are 0 or blank; one non-zero total suppresses it.
								if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0)
								{
								StrMsg = StrMsg + "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI" + "\r\n";
								}
								StrMsg = StrMsg + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + "\r\n";
					
					break;
					case "23AAA:Section 10((23AAA)":

								// Any filled row in the registration sheet satisfies this check;
								// the row's content is not examined here.
								if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount == 0)
								{
								StrMsg = StrMsg + "#. Registration or Approval is required u/s 10(23AAA) and fill the details in Details of registration under Income Tax Act in Part A General." + "\r\n";
								}
								if (Conversion.Val(txtSchAITotal.Text) == 0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0 | Conversion.Val(txtAccmltnOfInc.Text) == 0)
								{
								StrMsg = StrMsg + "#. Offer the contribution and income in schedule VC and IE-1." + "\r\n";
								}
								// Appends the point-8 note once for each row whose first column is
								// "10(23AAA)"; rows with other codes add nothing.
								for (i = 0; i <= Convert.ToInt16((sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1)); i++)
								{
									if (sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Text == "10(23AAA)")
									{
									StrMsg = StrMsg + "#. Enter the amount of exemption in point 8 of schedule part BTI." + "\r\n";
									}
								}
								if (Conversion.Val(txtExmpIncomeUS1021.Text) == 0)
								{
								StrMsg = StrMsg + "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI." + "\r\n";
								}
								StrMsg = StrMsg + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + "\r\n";
					
					break;
								}

							// Runs after the inner switch for every 139-4C return; an empty
							// exemption choice matches no label above, so this is the only section
							// note such a return gets.
							if (cboSecExemptionClaimed.Text == "")
							{
								StrMsg = StrMsg + " #. If Return Furnished u/s 139-4C then exemption claimed u/s 10 Applicable.\r\n";
							}
							
							break;
				}

            // Replaces the label text on the frmComputationDetails instance reached through
            // My.MyProject.Forms; nothing is returned, so callers read the result from that label.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = StrMsg;
        }
		
        /// <summary>
        /// IntRowNum selects the row written; the caller chooses and tracks it.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            // Once the sheet has 50 or more rows, each call adds one row before writing; below 50
            // the count is left as it is. Example: at RowCount 50 a call makes it 51.
            if (sprValidation_Sheet1.RowCount >= 50)
                sprValidation_Sheet1.RowCount += 1;
            // Overwrites any text already in column 0 of that row.
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
		#endregion
	}
}
