using FileSystem = Microsoft.VisualBasic.FileSystem;
using ElvaTec;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using System.Diagnostics;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Security.Cryptography;
using static ElvaTec.clsLogin;
using BriteRex.API21;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System;

// Members that the files of frmITR1_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR1_25
    {

		// Called to check Json file for validation
		private void CheckJsonFileForValidation(short intButton)
		{
			// intButton = 0 for validation, 1 for save
			string strErr;
			// Every check below runs in turn with no early return, so one pass gathers all
			// messages at once, and a single input row can add several messages. The result is
			// decided only at the end, from the message sheet. The method reads row 0 of
			// dtAssesseeInfo in several places, so that table must already hold a row when the
			// method is called.
			int j = 0;
			// Stays true through all the checks. The only place it becomes false is the test of
			// the message sheet after the last check.
			bool blnDataVali = true;
			// Setting the row count to 0 and then 50 wipes the messages from any earlier run. Each
			// message then takes one row, and j is the index of the next free row.
			sprValidation.Sheets[0].RowCount = 0;
			// Messages are addressed as Cells[j, ...], so these 50 rows are the room prepared for
			// the messages of each run.
			sprValidation.Sheets[0].RowCount = 50;
			// Two columns are enough because each message row uses only column 0 and column 1.
			sprValidation.Sheets[0].ColumnCount = 2;
			// dblTotal is shared scratch space. Each later section that sums a schedule sets it
			// back to 0 before its loop, and the interest section near the end reuses it for
			// savings interest only.
			double dblTotal = 0;

			// Empty combo text means no answer was chosen. Any non-empty text passes this test,
			// even text that is not in the list.
			if (cboSecAdd.Text == "")
			{
				strErr = "PERSONAL INFORMATION :Select Option Is the secondary address same as primary address?.";
				// For each message row, the column 0 tag holds the screen number and the column 1
				// tag names the control concerned.
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboSecAdd";
				// The tags for row j are set before WriteErrorFile receives the same row index
				// with the message, and j moves on only afterwards. Every block below keeps this
				// tag, write, increment order, so no two messages share a row.
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Only address lines 1, 3 and 4 are compared. Answering "No" while those three lines
			// match the secondary address is rejected.
			if (cboSecAdd.Text == "No" && txtAddress1.Text == txtSecAddress1.Text & txtAddress3.Text == txtSecAddress3.Text & txtAddress4.Text == txtSecAddress4.Text)
			{
				strErr = "PERSONAL INFORMATION :If Option 'No' selected then Primary address should not be same as Secondary address.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboSecAdd";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// When no PRAN row is filled, the whole check is skipped. Whether an 80CCD1B claim has
			// any PRAN at all is tested later, in the deduction loop.
			if (sprPRANNo.Sheets[0].NonEmptyRowCount > 0)
			{
				// Rows 0 to NonEmptyRowCount - 1 are visited, so a blank row between filled rows
				// is checked too, and it fails. Example: 123456789012 passes, an 11-digit number
				// fails on length, and 12 letters fail on IsNumeric.
				for (short k = 0; k <= sprPRANNo.Sheets[0].NonEmptyRowCount - 1; k++)
				{
					// Each PRAN must be numeric and exactly 12 characters long. The
					// non-short-circuit | evaluates both tests, and either one failing adds a
					// message.
					if (!Information.IsNumeric(sprPRANNo.Sheets[0].Cells[k, 0].Text) | !(sprPRANNo.Sheets[0].Cells[k, 0].Text.Length == 12))
					{
						// Messages show rows 1-based, so k + 1 turns sheet row 0 into row no 1.
						strErr = "Deduction Details-Please enter 12 digit PRAN No in Table for 80CCD(1) /80CCD1B at row no  " + Conversions.ToString(k + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}
			
			// This loop has no guard on a total. Every exempt income row is checked for a
			// category, a subcategory and, for three subcategories, a description.
			for (short l = 0; l <= sprExemptIncome.Sheets[0].NonEmptyRowCount - 1; l++)
			{
				// CompareString with false compares as binary text, so case matters. A cell with
				// no text compares equal to the empty string.
				if (Operators.CompareString(sprExemptIncome.Sheets[0].Cells[l, 0].Text, "", false) == 0)
				{
					strErr = "Other Exemption :Select Case the category at row no." + Conversions.ToString(l + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// The category test and the subcategory test are separate, so a row with neither
				// gives two messages.
				if (Operators.CompareString(sprExemptIncome.Sheets[0].Cells[l, 1].Text, "", false) == 0)
				{
					strErr = "Other Exemption :Select the SubCategory at row no." + Conversions.ToString(l + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Only these three subcategory values require a description in column 3. Other
				// subcategories may leave it blank.
				if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(sprExemptIncome.Sheets[0].Cells[l, 1].Value, "Incmexmptcircular", false), Operators.CompareObjectEqual(sprExemptIncome.Sheets[0].Cells[l, 1].Value, "Incmexmptnotification", false)), Operators.CompareObjectEqual(sprExemptIncome.Sheets[0].Cells[l, 1].Value, "Receiptnotincme", false))) && Operators.CompareString(sprExemptIncome.Sheets[0].Cells[l, 3].Text, "", false) == 0)
				{
					strErr = "Other Exemption :Select the Description at row no." + Conversions.ToString(l + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Only column 1, the identification number, is checked here. The message carries no
			// row number, so three blank rows give three identical messages.
			for (short m = 0; m <= spr80CDetails.Sheets[0].NonEmptyRowCount - 1; m++)
			{
				if (Operators.CompareString(spr80CDetails.Sheets[0].Cells[m, 1].Text, "", false) == 0)
				{
					strErr = "Deduction-Please Enter Policy/Document Identification no in 80C Details.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80CDetails";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// A positive interest payable amount with zero detailed house property interest means
			// the interest schedule was left empty.
			if (Conversion.Val(txtTotalInterestPayable.Text) > 0 && Conversion.Val(txttotHPInt.Text) == 0)
			{
				// txtTotalInterestPayable is rebuilt from row 16 of the house property sheet by
				// HPCalculation. Interest typed into the property sheet with no interest schedule
				// rows therefore trips this check.
				strErr = "Income Details(HP)-Please Fill Interest on Borrow Capital Detail.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHPInterest";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Set true by the first matching row and never reset inside the loop, so a later row
			// that does not match cannot clear it.
			bool flgSec1013A = false;
			if (sprSalAllowance.Sheets[0].NonEmptyRowCount > 0)
			{
				for (short n = 0; n <= sprSalAllowance.Sheets[0].NonEmptyRowCount - 1; n++)
				{
					// Any allowance row whose name starts with "Sec 10(13A)" and has a positive
					// amount marks HRA as claimed.
					if (sprSalAllowance.Sheets[0].Cells[n, 0].Text.StartsWith("Sec 10(13A)") && Conversion.Val(sprSalAllowance.Sheets[0].Cells[n, 2].Text) > 0)
					{
						flgSec1013A = true;
					}
				}
			}

			// Row 8, column 1 of the HRA calculation sheet must agree with the allowance table. A
			// claim with no calculated amount is an error, and so is a calculated amount with no
			// claim.
			if (flgSec1013A & Conversion.Val(sprHRACalculation.Sheets[0].Cells[8, 1].Text) == 0)
			{
				// The two HRA tests form an if / else-if pair, so at most one of these messages
				// appears per run.
				strErr = "Income Details(HRA Calculation)-Please check claim HRA u/s 10(13A) in u/s 10 table";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHPInterest";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			else if (!flgSec1013A & Conversion.Val(sprHRACalculation.Sheets[0].Cells[8, 1].Text) > 0)
			{
				strErr = "Income Details(HRA Calculation)-Please check HRA Calculation to claim HRA u/s 10(13A)";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHPInterest";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Column 0 of sprDeduction holds the section name. This pass uses the column 1 value
			// as the claimed amount, while the Chapter VIA pass further down reads column 2.
			for (i = 0; i <= sprDeduction.Sheets[0].NonEmptyRowCount - 1; i++)
			{
				// 80DDB needs a disease name in column 4 only when its amount is positive. An
				// 80DDB row with zero passes even when column 4 is blank.
				if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80DDB", false) == 0 && Conversion.Val(sprDeduction.Sheets[0].Cells[i, 1].Value) > 0 && Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 4].Text, "", false) == 0)
				{
					strErr = "Deduction Details-Please select Disease Name at row no." + Conversions.ToString(i + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// An 80CCD1B claim with a positive amount needs at least one PRAN row. The content
				// of the PRAN rows is validated separately above.
				if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80CCD1B", false) == 0 && Conversion.Val(sprDeduction.Sheets[0].Cells[i, 1].Value) > 0 && sprPRANNo.Sheets[0].NonEmptyRowCount == 0)
				{
					// This message is written once for each matching 80CCD1B row, so two positive
					// 80CCD1B rows with no PRAN give two messages.
					strErr = "Deduction Details-Please enter 12 digit PRAN No";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// For an 80GG claim, the other-info column must hold a 15-character numeric
				// acknowledgement number. A non-numeric value and a numeric value of the wrong
				// length give the same message.
				if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80GG", false) == 0 && Conversion.Val(sprDeduction.Sheets[0].Cells[i, 1].Value) > 0)
				{
					// IsNumeric decides the branch: numeric text then has its length checked, and
					// non-numeric text is reported at once. Example: a 15-digit number passes, a
					// 14-digit number fails on length, and 15 characters that include a letter
					// fail as non-numeric.
					if (Information.IsNumeric(sprDeduction.Sheets[0].Cells[i, 3].Text))
					{
						if (sprDeduction.Sheets[0].Cells[i, 3].Text.Length != 15)
						{
							strErr = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(i + 1);
							sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
							sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
							WriteErrorFile(j, strErr);
							j = j + 1;
						}
					}
					else
					{
						strErr = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}

			// Loan rows are checked only when their schedule total is positive. Each row needs a
			// source, a bank, an account number and a parseable loan date.
			if (Conversion.Val(txttotHPInt.Text) > 0)
			{
				// Columns 1 to 4 of each loan row are checked: source, bank, account and date.
				// Column 0 is not tested here.
				for (i = 0; i <= sprHPInterest.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					if (Operators.CompareString(sprHPInterest.Sheets[0].Cells[i, 1].Text, "", false) == 0)
					{
						strErr = "Income Details(HP)-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHPInterest";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprHPInterest.Sheets[0].Cells[i, 2].Text, "", false) == 0)
					{
						strErr = "Income Details(HP)-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHPInterest";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprHPInterest.Sheets[0].Cells[i, 3].Text, "", false) == 0)
					{
						strErr = "Income Details(HP)-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHPInterest";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// IsDate parses with the current culture, so whether a typed date passes
					// depends on the machine's date settings. A blank cell always fails.
					if (Information.IsDate(sprHPInterest.Sheets[0].Cells[i, 4].Text) == false)
					{
						strErr = "Income Details(HP)-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHPInterest";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}

			// The 80E, 80EE, 80EEA and 80EEB blocks share one shape. Each runs only when its total
			// text box is positive, then checks columns 0 to 3 of every row and tags screen 8 with
			// the sheet name.
			if (Conversion.Val(txtTot80E.Text) > 0)
			{
				for (i = 0; i <= sprInt80E.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					if (Operators.CompareString(sprInt80E.Sheets[0].Cells[i, 0].Text, "", false) == 0)
					{
						strErr = "Schedule-80E-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80E";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80E.Sheets[0].Cells[i, 1].Text, "", false) == 0)
					{
						strErr = "Schedule-80E-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80E";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80E.Sheets[0].Cells[i, 2].Text, "", false) == 0)
					{
						strErr = "Schedule-80E-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80E";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Information.IsDate(sprInt80E.Sheets[0].Cells[i, 3].Text) == false)
					{
						strErr = "Schedule-80E-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80E";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}
			// Example: a txtTot80EE of 0 skips every 80EE row, even rows with blank bank names.
			if (Conversion.Val(txtTot80EE.Text) > 0)
			{
				for (i = 0; i <= sprInt80EE.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					// Unlike the other loan schedules, 80EE values are trimmed first, so text made
					// only of spaces counts as blank.
					if (Operators.CompareString(sprInt80EE.Sheets[0].Cells[i, 0].Text.Trim(), "", false) == 0)
					{
						strErr = "Schedule-80EE-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EE";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80EE.Sheets[0].Cells[i, 1].Text.Trim(), "", false) == 0)
					{
						strErr = "Schedule-80EE-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EE";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80EE.Sheets[0].Cells[i, 2].Text.Trim(), "", false) == 0)
					{
						strErr = "Schedule-80EE-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EE";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Information.IsDate(sprInt80EE.Sheets[0].Cells[i, 3].Text.Trim()) == false)
					{
						strErr = "Schedule-80EE-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EE";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}
			if (Conversion.Val(txtTot80EEA.Text) > 0)
			{
				for (i = 0; i <= sprInt80EEA.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					if (Operators.CompareString(sprInt80EEA.Sheets[0].Cells[i, 0].Text, "", false) == 0)
					{
						strErr = "Schedule-80EEA-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80EEA.Sheets[0].Cells[i, 1].Text, "", false) == 0)
					{
						strErr = "Schedule-80EEA-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80EEA.Sheets[0].Cells[i, 2].Text, "", false) == 0)
					{
						strErr = "Schedule-80EEA-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Information.IsDate(sprInt80EEA.Sheets[0].Cells[i, 3].Text) == false)
					{
						strErr = "Schedule-80EEA-Please enter Date of Loan From at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}
			if (Conversion.Val(txtTot80EEB.Text) > 0)
			{
				for (i = 0; i <= sprInt80EEB.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					if (Operators.CompareString(sprInt80EEB.Sheets[0].Cells[i, 0].Text, "", false) == 0)
					{
						strErr = "Schedule-80EEB-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEB";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80EEB.Sheets[0].Cells[i, 1].Text, "", false) == 0)
					{
						strErr = "Schedule-80EEB-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEB";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprInt80EEB.Sheets[0].Cells[i, 2].Text, "", false) == 0)
					{
						strErr = "Schedule-80EEB-Please enter Loan A/c No at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEB";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Information.IsDate(sprInt80EEB.Sheets[0].Cells[i, 3].Text) == false)
					{
						strErr = "Schedule-80EEB-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprInt80EEB";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}
			// The NA employer category may not carry any salary, perquisites or profits in lieu.
			// The three amounts are summed, so any positive part fails.
			if (Operators.CompareString(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0 & Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0)
			{
				// Example: category NA with salary 0, perquisites 0 and profits in lieu 1 sums to
				// 1 and fails. All three at 0 pass.
				strErr = "Nature of Employement Not Applicable-NA not for Salary Income ";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboEmployerCategory";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Conversion.Val(txtTotalIncome.Text) > 5000000.0)
			{
				// ITR-1 is limited to total income of 5000000. Exactly 5000000 passes.
				strErr = "Assessee's total income should not be greater than Rs 5000000/- for filing ITR-1 ";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtTotalIncome";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Every 80GGC row is checked, with no guard on an amount. An empty IFSC in column 6
			// fails both halves of its test but adds only one message.
			for (i = 0; i <= spr80GGC.Sheets[0].NonEmptyRowCount - 1; i++)
			{
				// Only whether the donation date in column 0 is empty is checked here, not whether
				// it parses.
				if (Operators.CompareString(spr80GGC.Sheets[0].Cells[i, 0].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGC:Please enter the date of donation at row no." + Conversions.ToString(i + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GGC.Sheets[0].Cells[i, 5].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGC:Please enter the Transaction ref.no at row no." + Conversions.ToString(i + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Strings.Mid is 1-based, so this reads the fifth IFSC character, which must be
				// "0". Both tests always run, so an empty code fails either way.
				if (Operators.CompareString(spr80GGC.Sheets[0].Cells[i, 6].Text, "", false) == 0 | Operators.CompareString(Strings.Mid(spr80GGC.Sheets[0].Cells[i, 6].Text, 5, 1), "0", false) != 0)
				{
					strErr = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString(i + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			if (spr80DD.Sheets[0].NonEmptyRowCount > 0)
			{
				// Each 80DD row can add up to five messages: nature of disability, type of
				// dependent, PAN, Aadhaar and acknowledgement number. Example: a row with a
				// 9-character PAN and an 11-character Aadhaar gives both the PAN and the Aadhaar
				// message.
				for (i = 0; i <= spr80DD.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					if (Operators.CompareString(spr80DD.Sheets[0].Cells[i, 0].Text, "", false) == 0)
					{
						strErr = "Schedule 80DD:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80DD";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(spr80DD.Sheets[0].Cells[i, 2].Text, "", false) == 0)
					{
						strErr = "Schedule 80DD:Please select the Type of dependent at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80DD";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// The dependent's PAN is mandatory and must be exactly 10 characters long.
					if (Operators.CompareString(spr80DD.Sheets[0].Cells[i, 3].Text, "", false) == 0 | Strings.Len(spr80DD.Sheets[0].Cells[i, 3].Text) != 10)
					{
						strErr = "Schedule 80DD:Please enter the valid PAN No at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80DD";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// Aadhaar is optional, but when it is given it must be 12 characters long.
					if (Operators.CompareString(spr80DD.Sheets[0].Cells[i, 4].Text, "", false) != 0 & Strings.Len(spr80DD.Sheets[0].Cells[i, 4].Text) != 12)
					{
						strErr = "Schedule 80DD:Please enter the valid 12 digit Aadhar No at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80DD";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(spr80DD.Sheets[0].Cells[i, 5].Text, "", false) == 0)
					{
						strErr = "Schedule 80DD:Please enter the Type of disibility at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80DD";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// The acknowledgement number is optional, but when it is given it must be 15
					// characters long.
					if (Operators.CompareString(spr80DD.Sheets[0].Cells[i, 6].Text, "", false) != 0 & Strings.Len(spr80DD.Sheets[0].Cells[i, 6].Text) != 15)
					{
						strErr = "Schedule 80DD:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80DD";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}

			// 80U rows are checked for the nature of disability in column 0, the disability in
			// column 2 and an optional 15-character acknowledgement in column 3. Column 1 is not
			// tested.
			for (i = 0; i <= spr80U.Sheets[0].NonEmptyRowCount - 1; i++)
			{
				if (Operators.CompareString(spr80U.Sheets[0].Cells[i, 0].Text, "", false) == 0)
				{
					strErr = "Schedule 80U:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80U";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80U.Sheets[0].Cells[i, 2].Text, "", false) == 0)
				{
					strErr = "Schedule 80U:Please enter the disibility at row no." + Conversions.ToString(i + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80U";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// The optional acknowledgement number must be 15 characters long when it is
				// present.
				if (Operators.CompareString(spr80U.Sheets[0].Cells[i, 3].Text, "", false) != 0 & Strings.Len(spr80U.Sheets[0].Cells[i, 3].Text) != 15)
				{
					strErr = "Schedule 80U:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80U";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// This only shows a message and adds no validation row. It therefore does not block a
			// clean save.
			if (Operators.CompareString(dtAssesseeInfo.Rows[0]["AssDirector"].ToString(), "No", false) != 0)
			{
				// The message shows whenever AssDirector holds anything other than the exact text
				// No, including an empty value.
				TPITRMod1.ShowMessage("'This ITR is not Applicable for an Assessee either Director in a company or has invested in unlisted equity shares.'\r\n For Update, please Go to Assessee Index (Main Screen) and click on 'Update All Assessee' link after that select Yes/No in last column.");
			}

			// A blank regime answer is reported here. The two checks that follow compare only the
			// answers Yes and No with blnNewTaxRegime, so a blank answer raises neither of them.
			if (Operators.CompareString(cboNewTaxRegime.Text, "", false) == 0)
			{
				strErr = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboNewTaxRegime";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			// The regime chosen on the form must agree with blnNewTaxRegime from the computation.
			// Both directions of mismatch are reported.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & blnNewTaxRegime == false)
			{
				strErr = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboNewTaxRegime";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0 & blnNewTaxRegime == true)
			{
				strErr = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboNewTaxRegime";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// This pass repeats the regime test on each row, so under the new regime each
			// offending row adds its own copy of the same message. Example: rows for 80C at 150000
			// and 80D at 25000 give two messages, while 80CCDEmployer at 50000 gives none.
			for (i = 0; i <= sprDeduction.Sheets[0].NonEmptyRowCount - 1; i++)
			{
				// Under the new regime, any Chapter VIA row with a positive amount other than
				// 80CCDEmployer is an error. Zero-amount rows pass.
				if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 && Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80CCDEmployer", false) != 0 & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 1].Value) > 0)
				{
					strErr = "In case of New Tax Regime only section 80CCDEmployer applicable in Chapter VIA.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Under the new regime, any row at all in these donation and disability schedules is
			// an error, whatever the amounts.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & (spr80GA.Sheets[0].NonEmptyRowCount > 0 | spr80GB.Sheets[0].NonEmptyRowCount > 0 | spr80GC.Sheets[0].NonEmptyRowCount > 0 | spr80GD.Sheets[0].NonEmptyRowCount > 0 | spr80GGA.Sheets[0].NonEmptyRowCount > 0 | spr80U.Sheets[0].NonEmptyRowCount > 0 | spr80DD.Sheets[0].NonEmptyRowCount > 0 | spr80GGC.Sheets[0].NonEmptyRowCount > 0))
			{
				// The message is written once, however many of the eight schedules have rows.
				strErr = "In case of New Tax Regime Schedule 80G /80GGA/80DD/80U/80GGC Not applicable.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Validation of Mandatory Field 'Personal Information'
			if (Operators.CompareString(dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString(), "Resident", false) != 0)
			{
				// Only the exact text Resident passes. Any other text, or an empty value, is
				// reported.
				strErr = "PERSONAL INFORMATION : ITR applicable only for Resident.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtLastName";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Strings.Len counts characters, so exactly 25 passes and 26 fails. Null text counts
			// as length 0.
			if (Strings.Len(txtFirstName.Text) > 25)
			{
				strErr = "PERSONAL INFORMATION : First Name upto 25 Character only.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtFirstName";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Strings.Len(txtMiddleName.Text) > 25)
			{
				strErr = "PERSONAL INFORMATION : Middle Name upto 25 Character only.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtMiddleName";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// The last name is mandatory and at most 75 characters. First and middle names are
			// optional, with a 25-character limit.
			if (Operators.CompareString(txtLastName.Text, string.Empty, false) == 0 | Strings.Len(txtLastName.Text) > 75)
			{
				// Example: an empty last name fails the first test and a 76-character one fails
				// the second. Either way, one message is added.
				strErr = "PERSONAL INFORMATION : Last Name or Surname should not be blank or Upto 75 Character only.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtLastName";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Only whether the PAN is blank is tested here. Its length and format are not checked
			// in this method.
			if (Operators.CompareString(txtPAN.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  PAN should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtPAN";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Address text is checked for allowed characters only when it is non-empty. Blank
			// lines 1 and 4 are caught separately below.
			if (Operators.CompareString(txtAddress1.Text, "", false) != 0 && !Shared.IsValidText(txtAddress1.Text))
			{
				strErr = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtAddress1";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Operators.CompareString(txtAddress2.Text, "", false) != 0 && !Shared.IsValidText(txtAddress2.Text))
			{
				strErr = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtAddress2";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Operators.CompareString(txtAddress3.Text, "", false) != 0 && !Shared.IsValidText(txtAddress3.Text))
			{
				strErr = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtAddress3";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Operators.CompareString(txtAddress4.Text, "", false) != 0 && !Shared.IsValidText(txtAddress4.Text))
			{
				strErr = "Part A Personal Information  --  Please enter valid Area or Locality.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtAddress4";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// string.Compare with false is case-sensitive and treats only the exact empty string
			// as blank. A line made of spaces passes this test and is then left to the IsValidText
			// test above.
			if (string.Compare(txtAddress1.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  Flat/Door/Block No. should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtAddress1";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (string.Compare(txtAddress4.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  Area or Locality should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtAddress4";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// City, state, PIN, mobile and email are only checked for being empty here. The PIN's
			// length and the mobile number's digits are not tested in this method.
			if (string.Compare(txtCity.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  Town/City/District should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtCity";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (string.Compare(cboState.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  State should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboState";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (string.Compare(txtPIN.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  PIN should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtPIN";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (string.Compare(txtMobileNo1.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  Mobile No. should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtMobileNo1";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// A blank email gets only this message. The format test below is skipped for blank
			// text, so one blank email never gives two messages.
			if (string.Compare(txtEmail.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  Email-id should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtEmail";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// A valid email also resets the field's background to white. This clears any highlight
			// left from an earlier failed run.
			if (string.Compare(txtEmail.Text, "", false) != 0)
			{
				// TPITRMod1.IsValidEmail decides the format. On success the background is reset.
				// On failure it is left as it was.
				if (TPITRMod1.IsValidEmail(txtEmail.Text) == false)
				{
					strErr = "Part A Personal Information  --  Please Enter a valid Email Address";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "txtEmail";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				else
				{
					txtEmail.BackColor = ColorTranslator.FromOle(0xffffff);
				}
			}

			// IsDate tests the masked box's Text, so a mask left unfilled fails and adds this
			// message.
			if (Information.IsDate(mskDOB.Text) == false)
			{
				strErr = "Part A Personal Information  --  Date of Birth should be valid date";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "mskDOB";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// A blank employer category is reported here. The NA checks compare exact text, so
			// they do not catch a blank category.
			if (string.Compare(cboEmployerCategory.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Personal Information  --  Employer Category should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboEmployerCategory";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Example: category NA with professional tax of 200 gives this message. The earlier NA
			// check covers salary, perquisites and profits, and this one covers professional tax.
			if (string.Compare(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0 & Conversion.Val(txtSal16iiiDed.Text) > 0)
			{
				strErr = "Professional Tax not Applicable for Employer Category 'NA'.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboEmployerCategory";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			// The return code and return type combos must each be non-blank. Their values are
			// compared with exact texts in the checks that follow.
			if (string.Compare(cboReturnCode.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Filling Status  --  Return File Section should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboReturnCode";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (string.Compare(cboReturnType.Text, string.Empty, false) == 0)
			{
				strErr = "Part A Filling Status  --  Return Type should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboReturnType";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// A revised return under 139(5) needs the original acknowledgement number, trimmed,
			// and a parseable original filing date.
			if (string.Compare(cboReturnCode.Text, "17-Revised u/s 139(5)", false) == 0)
			{
				// Strings.Trim makes an acknowledgement number made only of spaces count as blank,
				// unlike the plain blank tests used for most fields.
				if (string.Compare(Strings.Trim(txtAcknowNo.Text), "", false) == 0)
				{
					strErr = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "txtAcknowNo";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// The original filing date must parse as a date, and blank text fails.
				if (Information.IsDate(txtRetDate.Text) == false)
				{
					strErr = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "txtRetDate";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// A return type of "Original" together with the 139(5) code is rejected.
			if (string.Compare(cboReturnType.Text, "Original", false) == 0 & string.Compare(cboReturnCode.Text, "17-Revised u/s 139(5)", false) == 0)
			{
				// This check does not depend on the 139(5) block above. A return with the revised
				// code, the type Original and no acknowledgement number can therefore get three
				// messages.
				strErr = "Part A Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboReturnType";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			// The seventh proviso question must be answered, and any non-empty text passes.
			if (string.Compare(cboSevenProvo.Text, "", false) == 0)
			{
				strErr = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboSevenProvo";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			// The inner checks run only when electricity is answered "Yes". Travel counts only
			// when it is also "Yes" and the amount is under 200000.
			if (string.Compare(cboElectric.Text, "Yes", false) == 0)
			{
				// Inside this branch cboElectric already equals Yes, so only a blank travel answer
				// can raise this message.
				if (string.Compare(cboTravelExpenses.Text, "", false) == 0 | string.Compare(cboElectric.Text, "", false) == 0)
				{
					strErr = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "cboElectric";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Example: travel Yes with 150000 fails because it is under 200000, and 200000 or
				// more passes. Travel answered No skips the amount test.
				if (string.Compare(cboTravelExpenses.Text, "Yes", false) == 0 & Conversion.Val(txtTravelExpenses.Text) < 200000.0)
				{
					strErr = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "cboTravelExpenses";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Example: electricity Yes with 99999 fails and 100000 passes. The amount is
				// tested only because the enclosing branch requires Yes.
				if (string.Compare(cboElectric.Text, "Yes", false) == 0 & Conversion.Val(txtElectric.Text) < 100000.0)
				{
					strErr = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "txtElectric";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}
			// The standard deduction cap depends on the computation regime flag, not the combo
			// box: 50000 in the old regime and 75000 in the new.
			if (blnNewTaxRegime == false)
			{
				// Example: in the old regime 50000 passes and 50001 fails. Under the new regime
				// the same 50001 passes, and only amounts above 75000 fail.
				if (Conversion.Val(txtSal16iaDed.Text) > 50000)
				{
					strErr = "Salary Detail: old regime Standard deduction upto 50 thousand only.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "txtSal16iaDed";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}
			else if (Conversion.Val(txtSal16iaDed.Text) > 75000)
			{
				strErr = "Salary Detail: New regime Standard deduction upto 75 thousand only.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtSal16iaDed";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			// Both 5000 caps are strict, so exactly 5000 passes.
			if (Conversion.Val(txtSal16iiDed.Text) > 5000)
			{
				strErr = "Salary Detail: Entretainment allowance upto 5 thousand only.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtSal16iiDed";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			if (Conversion.Val(txtSal16iiiDed.Text) > 5000)
			{
				strErr = "Salary Detail: Professional Tax upto 5 thousand only.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtSal16iaDed";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Reset so the allowance sum starts from zero and not from any earlier total.
			dblTotal = 0;
			for (short o = 0; o <= sprSalAllowance.Sheets[0].NonEmptyRowCount - 1; o++)
			{
				// Allowance amounts are summed from column 2 while the rows are checked. The total
				// is compared with the allowance text box after the loop.
				dblTotal = dblTotal + Conversion.Val(sprSalAllowance.Sheets[0].Cells[o, 2].Value);
				// A row with a blank item is reported, but its amount has already been added to
				// the total above.
				if (Operators.CompareString(sprSalAllowance.Sheets[0].Cells[o, 0].Text, "", false) == 0)
				{
					strErr = "Salary Detail: Select item from list in salary allowances in row no. " + (o + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSalAllowance";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// An exact equality test is used on doubles, so the text box must hold exactly the
			// same sum as the rows.
			if (Conversion.Val(txtSalAllow.Text) != dblTotal)
			{
				// Example: rows of 10000 and 5500 sum to 15500. A text box showing 15500 passes,
				// and one showing 15000 fails.
				strErr = "Salary Detail: Salary allowances total Should be same as Total column.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSalAllowance";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// The "Others : OTH" category may not claim any entertainment allowance. A positive
			// amount is enough to fail.
			if (Conversion.Val(txtSal16iiDed.Text) > 0 & Operators.CompareString(cboEmployerCategory.Text, "Others : OTH", false) == 0)
			{
				// Only the exact text Others : OTH is tested, so no other category is checked
				// here.
				strErr = "Salary Detail: Deduction claimed under section 16 cannot be more than Rs.5000 in case of assessee is not a government or a PSU employee.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtSal16iiDed";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Contains is case-sensitive and matches any category text that holds Pensioners
			// anywhere in it.
			if (cboEmployerCategory.Text.Contains("Pensioners") & Conversion.Val(txtSal16iiiDed.Text) > 0)
			{
				strErr = "Salary Detail: Professional tax u/s 16(iii) will not be allowed for Pensioners";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtSalDed";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Reset before the other sources loop so the allowance total does not carry over.
			dblTotal = 0;
			// Rows are summed from column 2 into dblTotal while each row's item in column 0 is
			// checked. The total feeds the other income comparison after the loop.
			for (short p = 0; p <= sprOS.Sheets[0].NonEmptyRowCount - 1; p++)
			{
				dblTotal = dblTotal + Conversion.Val(sprOS.Sheets[0].Cells[p, 2].Value);
				if (Operators.CompareString(sprOS.Sheets[0].Cells[p, 0].Text, "", false) == 0)
				{
					strErr = "Other Sources : Select Item from list in row no. " + (p + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprOS";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// When a row is dividend income ("DIV"), its amount must equal the sum of the five
				// quarterly columns 1 to 5 in row 0 of the accrual sheet. For example, 1000 + 2000
				// + 0 + 0 + 500 must match a dividend row of 3500.
				if (Operators.ConditionalCompareObjectEqual(sprOS.Sheets[0].Cells[p, 0].Value, "DIV", false) && Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 1].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 2].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 3].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 4].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 5].Value) != Conversion.Val(sprOS.Sheets[0].Cells[p, 2].Value))
				{
					// Every DIV row is compared with the same row-0 breakup. With two DIV rows,
					// each one alone must equal the full breakup sum.
					strErr = "Other Sources : Dividend income in Other Sources should be equal to sum of 'Quarterly breakup of Dividend Income'";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprOS";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}
			// The reported other income is the sheet total less the 57(iia) deduction. For
			// example, rows totalling 120000 with a 15000 deduction must show 105000.
			if (Conversion.Val(txtOtherIncome.Text) != dblTotal - Conversion.Val(txtDed57iia.Text))
			{
				strErr = "Other Sources : Total should be same as sheet total.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprOS";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}


			// Validation For House Property Schedule
			if (sprHouseProperty.Sheets[0].NonEmptyColumnCount > 3)
			{
				// Column 0 holds labels, so three non-empty columns mean two properties. A third
				// property column makes the count 4 and adds this message.
				strErr = "More than 2 House Property Not allowed in ITR-1.Please seclect Other ITR";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			// The loop starts at column 1 to skip the label column. The column number k2 is also
			// the property number that co-owner and tenant rows refer to.
			for (int k2 = 1; k2 <= sprHouseProperty.Sheets[0].NonEmptyColumnCount - 1; k2++)
			{
				// A property column is checked only if row 19 holds a non-zero amount or row 3
				// holds a 6-character pincode. Columns with neither are skipped, so a blank spare
				// column raises no errors. Both tests are always evaluated.
				if (!(Conversion.Val(sprHouseProperty.Sheets[0].Cells[19, k2].Value) == 0) | Strings.Len(sprHouseProperty.Sheets[0].Cells[3, k2].Text) == 6)
				{
					// Rows 0, 1 and 2 hold the address, town and state, and only emptiness is
					// tested.
					if (Operators.CompareString(sprHouseProperty.Sheets[0].Cells[0, k2].Text, "", false) == 0)
					{
						strErr = "Details of Income from House Property : Please give the Address of owner in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprHouseProperty.Sheets[0].Cells[1, k2].Text, "", false) == 0)
					{
						strErr = "Details of Income from House Property : Please give the Town / City of owner in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprHouseProperty.Sheets[0].Cells[2, k2].Text, "", false) == 0)
					{
						strErr = "Details of Income from House Property : Please select the State from the given list in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}

					// A FOREIGN state needs a country code in row 20.
					if (Operators.CompareString(sprHouseProperty.Sheets[0].Cells[2, k2].Text, "FOREIGN", false) == 0 & Operators.CompareString(sprHouseProperty.Sheets[0].Cells[20, k2].Text, "", false) == 0)
					{
						// Example: state FOREIGN with row 20 blank fails. Any other state ignores
						// row 20.
						strErr = "Details of Income from House Property : Please select the country code from the given list in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// A pincode shorter than 6 characters fails. Longer text passes this check.
					if (Strings.Len(sprHouseProperty.Sheets[0].Cells[3, k2].Text) < 6)
					{
						// Example: a 5-character pincode fails here. Because the pincode length is
						// one of the entry tests, such a column is checked at all only when row 19
						// is non-zero.
						strErr = "Details of Income from House Property : Please give the Pincode in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}

					// Claiming municipal tax in row 11 needs gross rent or letable value in row 9.
					if (Conversion.Val(sprHouseProperty.Sheets[0].Cells[9, k2].Value) == 0 & Conversion.Val(sprHouseProperty.Sheets[0].Cells[11, k2].Value) > 0)
					{
						// Example: a letable value of 0 with municipal tax of 5000 fails. A
						// letable value of 0 with no tax passes.
						strErr = "Details of Income from House Property : Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// Row 4 holds the co-owned flag, compared with the text True. Only co-owned
					// columns run the co-owner and share checks below.
					if (Operators.ConditionalCompareObjectEqual(sprHouseProperty.Sheets[0].Cells[4, k2].Value, "True", false))
					{
						// flg records whether any co-owner row refers to this property column.
						bool flg = false;
						for (short q = 0; q <= sprITR2CoOwnerProp.Sheets[0].NonEmptyRowCount - 1; q++)
						{
							// Column 0 of each co-owner row holds the property column number it
							// belongs to. A row for property 2 is matched only when k2 is 2.
							if (Conversion.Val(sprITR2CoOwnerProp.Sheets[0].Cells[q, 0].Value) == Conversions.ToDouble(k2.ToString()))
							{
								// The first match is enough, so the search stops here.
								flg = true;
								break;
							}
						}
						// A co-owned column with no matching co-owner row gets this message once.
						if (!flg)
						{
							strErr = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
							sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
							sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
							WriteErrorFile(j, strErr);
							j = j + 1;
						}
						// The share sum runs only when at least one co-owner row exists, so a
						// co-owned property with none gets just the missing co-owner message.
						if (flg)
						{
							double dblCoOwnerShare = 0;
							// Unlike the search above, this loop visits every row and adds the
							// shares of all rows tagged with this column.
							for (short r = 0; r <= sprITR2CoOwnerProp.Sheets[0].NonEmptyRowCount - 1; r++)
							{
								if (Conversion.Val(sprITR2CoOwnerProp.Sheets[0].Cells[r, 0].Value) == Conversions.ToDouble(k2.ToString()))
								{
									// Co-owner percentages in column 4 are added as entered. For
									// example, 30 and 20 give 50.
									dblCoOwnerShare = dblCoOwnerShare + Conversion.Val(sprITR2CoOwnerProp.Sheets[0].Cells[r, 4].Value);
								}
							}
							// The assessee's share in row 5 is a fraction and is scaled by 100
							// here, while co-owner percentages in column 4 are used as they stand.
							// The rounded figure is also shown in the message so the user can see
							// the current total.
							if (Math.Round(dblCoOwnerShare + Conversion.Val(sprHouseProperty.Sheets[0].Cells[5, k2].Value) * 100.0) != 100.0)
							{
								// Example: co-owner rows of 30 and 20 with an assessee share of
								// 0.5 give 50 + 50 = 100 and pass. A share of 0.4 gives 90, and
								// the message ends with it is 90.
								strErr = "Details of Income from House Property : In case of co-owned house property assessee's share plus co-owner(s) share should be equal to 100 %. in Propety No. " + k2.ToString() + " it is " + Math.Round(dblCoOwnerShare + Conversion.Val(sprHouseProperty.Sheets[0].Cells[5, k2].Value) * 100.0).ToString();
								sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
								sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
								WriteErrorFile(j, strErr);
								j = j + 1;
							}
						}

						// A co-owner with a zero share in row 5 may not claim interest in row 16.
						if (Conversion.Val(sprHouseProperty.Sheets[0].Cells[5, k2].Value) == 0 & Conversion.Val(sprHouseProperty.Sheets[0].Cells[16, k2].Value) > 0)
						{
							// This check runs for every co-owned column, whether or not co-owner
							// rows exist.
							strErr = "Details of Income from House Property : Assessee cannot claim interest on borrowed capital if assessee's share of co-owned property is zero";
							sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
							sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
							WriteErrorFile(j, strErr);
							j = j + 1;
						}
					}

					// Row 6 holds the property type. A blank type adds this message, and the
					// remaining checks still run.
					if (Operators.CompareString(sprHouseProperty.Sheets[0].Cells[6, k2].Text, "", false) == 0)
					{
						strErr = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// Only the exact text Let Out needs tenant rows. Other property types skip the
					// tenant search.
					if (Operators.CompareString(sprHouseProperty.Sheets[0].Cells[6, k2].Text, "Let Out", false) == 0)
					{
						// flt plays the same role for tenants that flg plays for co-owners.
						bool flt = false;
						for (short s = 0; s <= sprTenantDetails.Sheets[0].NonEmptyRowCount - 1; s++)
						{
							// Tenant rows are linked to a property the same way, through the
							// column number in column 0. One matching row is enough for the check
							// to pass.
							if (Conversion.Val(sprTenantDetails.Sheets[0].Cells[s, 0].Value) == Conversions.ToDouble(k2.ToString()))
							{
								flt = true;
								break;
							}
						}
						// A let-out column with no tenant row tagged with its number gets this
						// message.
						if (!flt)
						{
							strErr = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " + Conversions.ToString(k2) + " of Schedule HP.";
							sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
							sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
							WriteErrorFile(j, strErr);
							j = j + 1;
						}

					}
				}
			}

			// Front End Validations Of Part B-CoOwner(House Property)
			for (short t = 0; t <= sprITR2CoOwnerProp.Sheets[0].NonEmptyRowCount - 1; t++)
			{
				// Every co-owner row must have a non-zero percentage.
				if (Conversion.Val(sprITR2CoOwnerProp.Sheets[0].Cells[t, 4].Value) == 0)
				{
					strErr = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " + Conversions.ToString(t) + " of Schedule HP.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprHouseProperty";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Validation of Bank account
			if (sprSchBA.Sheets[0].NonEmptyRowCount == 0)
			{
				// No bank rows gives one message. Otherwise each row is checked separately below.
				strErr = "Please Provide Bank Details.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSchBA";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}
			else
			{
				// Each bank row can add up to four messages: one for the IFSC, and one each for
				// the bank name, account number and account type.
				for (short v = 0; v <= sprSchBA.Sheets[0].NonEmptyRowCount - 1; v++)
				{
					// The three IFSC tests form an if / else-if chain, so each row gets at most
					// one IFSC message, from the first test that fails. Example: ABCD0123456
					// passes all three, ABCD1123456 fails on the fifth character, and ABCD012345
					// fails only on length.
					if (Operators.CompareString(sprSchBA.Sheets[0].Cells[v, 0].Text, "", false) == 0)
					{
						strErr = "Please Provide IFSC in Bank Detail Row No. " + (v + 1).ToString();
						sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSchBA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					else if (Operators.CompareString(Strings.Mid(sprSchBA.Sheets[0].Cells[v, 0].Text, 5, 1), "0", false) != 0)
					{
						// Strings.Mid is 1-based. Text shorter than five characters gives an empty
						// string, which is not 0, so such text fails here.
						strErr = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + (v + 1).ToString();
						sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSchBA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					else if (Strings.Len(sprSchBA.Sheets[0].Cells[v, 0].Text) != 11)
					{
						// Reached only when the fifth character is 0, so only codes of the right
						// shape get the length test.
						strErr = "Please Provide IFSC 11 Character in Bank Detail Row No. " + (v + 1).ToString();
						sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSchBA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprSchBA.Sheets[0].Cells[v, 1].Text, "", false) == 0)
					{
						strErr = "Please Provide Bank Name in Bank Detail Row No. " + (v + 1).ToString();
						sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSchBA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// The account number must be non-empty and numeric. Both tests always run.
					if (Operators.CompareString(sprSchBA.Sheets[0].Cells[v, 2].Text, "", false) == 0 | !Information.IsNumeric(sprSchBA.Sheets[0].Cells[v, 2].Text))
					{
						// Example: account text 12AB34 fails IsNumeric and gets the same message
						// as a blank account.
						strErr = "Please Provide A/c No in Bank Detail Row No. " + (v + 1).ToString();
						sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSchBA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// The account type in column 3 only has to be non-blank.
					if (Operators.CompareString(sprSchBA.Sheets[0].Cells[v, 3].Text, "", false) == 0)
					{
						strErr = "Please Select Type of Account in Bank Detail Row No. " + (v + 1).ToString();
						sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprSchBA";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}

			// The head-wise total check runs only in the old regime.
			if (!blnNewTaxRegime && Conversion.Val(txtGrossTotalIncome.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHousePropIncome.Text) + Conversion.Val(txtOtherIncome.Text))
			{
				// Example: salary 500000, house property -20000 and other sources 30000 require a
				// gross total of exactly 510000. Under the new regime this check is skipped.
				strErr = "Gross Total Income is not equal to the Total of Incomes from Salary, House Property & Other Sources.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtGrossTotalIncome";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Validation of Taxes Paid
			if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
			{
				// Example: salary TDS 40000, non-salary TDS 5000 and 26QC TDS 1000 require a
				// txtTDSPaid of exactly 46000.
				strErr = "Total TDS Paid should be equal to Schedule TDS.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtTDSPaid";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Advance tax plus self-assessment tax must equal the total tax payment amount.
			if (Conversion.Val(txtTotAdvTxAmt.Text) != Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtSATaxPaid.Text))
			{
				// Example: advance tax 20000 and SA tax 5000 require a total of 25000. The same
				// total is later compared with the sum of the tax payment sheet.
				strErr = "Taxes Paid  --  Total of Adv.Tax and SATax in  should be equal to Total of Amount of Taxpayment";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtTotAdvTxAmt";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
			{
				strErr = "Taxes Paid  --  Total of TDS   should be equal to Total of Amount of TDS16A, TDS16AB and TDS26QC";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtTDSPaid";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Schedule TDS1 (salary)
			dblTotal = 0;
			// Each salary TDS row needs a TAN in column 0 and a name in column 1. Rows with
			// missing fields still add their column 3 amount to the total.
			for (int row = 0; row <= sprTDS16AB.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				if (Operators.CompareString(sprTDS16AB.Sheets[0].Cells[row, 0].Text, string.Empty, false) == 0)
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  TAN of Employer should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16AB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(sprTDS16AB.Sheets[0].Cells[row, 1].Text, string.Empty, false) == 0)
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  Name of Employer should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16AB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Salary TDS from column 3 of every row is totalled. The total must equal the
				// salary TDS text box.
				dblTotal = dblTotal + Conversion.Val(sprTDS16AB.Sheets[0].Cells[row, 3].Value);
			}
			// Equality is exact on doubles. An empty sheet sums to 0 and then needs
			// txtTotTaxDeductedFrmSal to be 0 or blank.
			if (dblTotal != Conversion.Val(txtTotTaxDeductedFrmSal.Text))
			{
				strErr = "Schedule TDS1: Salary TDS should be same as Sheet total.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16AB";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Schedule TDS2 (other than salary)
			dblTotal = 0;
			// TDS2 rows hold the TAN in column 0, the deductor name in 1, the amount subject to
			// deduction in 2, the year in 3, the tax deducted in 4, the amount claimed in 5 and
			// the section code in 6.
			for (int row = 0; row <= sprTDS16A.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				// A TAN is taken as exactly 10 characters, so a blank or short value fails this
				// check.
				if (Strings.Len(sprTDS16A.Sheets[0].Cells[row, 0].Text) != 10)
				{
					// This message is raised for any TAN length other than 10, so a 9-character
					// TAN gets it as well as a blank one.
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  TAN of Deductor should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(sprTDS16A.Sheets[0].Cells[row, 1].Text, string.Empty, false) == 0)
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  Name of Deductor should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Zero passes. Only a value below 0 in column 2 is reported.
				if (Conversion.Val(sprTDS16A.Sheets[0].Cells[row, 2].Value) < 0)
				{
					strErr = "Non-salary TDS-Row(" + (row + 1).ToString() + ")  --  Negative Amount no allowed";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// The financial year in column 3 only has to be non-blank. Its value is not
				// compared with the suggested default.
				if (Operators.CompareString(sprTDS16A.Sheets[0].Cells[row, 3].Text, "", false) == 0)
				{
					// The suggested default year is the first four characters of the assessment
					// year minus one. For example, an assessment year starting "2026" suggests
					// 2025.
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  Enter Financial Year in which TDS deducted.Default is." + (Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Example: an amount subject to deduction of 100000 with a deduction of 10000
				// passes, and 5000 with a deduction of 10000 fails.
				if (Conversion.Val(sprTDS16A.Sheets[0].Cells[row, 2].Value) < Conversion.Val(sprTDS16A.Sheets[0].Cells[row, 4].Value))
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  Amount which is subject to tax deduction should not be less than the amount of the deduction";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Example: deducted 10000 and claimed 8000 fail. Each row must claim exactly what
				// was deducted.
				if (Conversion.Val(sprTDS16A.Sheets[0].Cells[row, 4].Value) != Conversion.Val(sprTDS16A.Sheets[0].Cells[row, 5].Value))
				{
					strErr = "Schedule TDS2: Total Tax Deducted and Claimed for this year should be same in Row No." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Only column 5, the amount claimed this year, goes into the total. Column 4, tax
				// deducted, must equal it row by row, as checked above.
				dblTotal = dblTotal + Conversion.Val(sprTDS16A.Sheets[0].Cells[row, 5].Value);
				if (Operators.CompareString(sprTDS16A.Sheets[0].Cells[row, 6].Text, "", false) == 0)
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  Section code should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}
			// The sum of claimed amounts must equal txtTotAmtClaimed, which also takes part in the
			// earlier TDS total checks.
			if (dblTotal != Conversion.Val(txtTotAmtClaimed.Text))
			{
				strErr = "Schedule TDS2: TDS should be same as Sheet total.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Schedule TDS3 (26QC)
			dblTotal = 0;
			// The 26QC sheet uses different columns from TDS2: tenant PAN in 0, name in 2, amount
			// in 3, year in 4, deducted and claimed in 5 and 6, and section in 7.
			for (int row = 0; row <= sprTDS26QC.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				// As with TANs, any length other than 10 raises this message, not only a blank
				// value.
				if (Strings.Len(sprTDS26QC.Sheets[0].Cells[row, 0].Text) != 10)
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  PAN of Tenant should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS26QC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(sprTDS26QC.Sheets[0].Cells[row, 2].Text, string.Empty, false) == 0)
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  Name of Tenant should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS26QC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(sprTDS26QC.Sheets[0].Cells[row, 7].Text, "", false) == 0)
				{
					strErr = "TDS-Row(" + (row + 1).ToString() + ")  --  Section code should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS26QC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Example: an amount of -500 in column 3 is reported, and 0 passes.
				if (Conversion.Val(sprTDS26QC.Sheets[0].Cells[row, 3].Value) < 0)
				{
					strErr = "TDs from 26QC -Row(" + (row + 1).ToString() + ")  --  Negative Amount no allowed";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS26QC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(sprTDS26QC.Sheets[0].Cells[row, 4].Text, "", false) == 0)
				{
					strErr = "TDS26QC - Row(" + (row + 1).ToString() + ")  --  Enter Financial Year in which TDS deducted.Default is." + (Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS26QC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Column 5, deducted, must equal column 6, claimed, in every 26QC row, the same
				// rule as in TDS2.
				if (Conversion.Val(sprTDS26QC.Sheets[0].Cells[row, 5].Value) != Conversion.Val(sprTDS26QC.Sheets[0].Cells[row, 6].Value))
				{
					strErr = "Schedule TDS3: Total Tax Deducted and Claimed for this year should be same in Row No." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS26QC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// The claimed amount in column 6 is totalled and compared with the 26QC text box.
				dblTotal = dblTotal + Conversion.Val(sprTDS26QC.Sheets[0].Cells[row, 6].Value);
			}
			if (dblTotal != Conversion.Val(txtTDS26QC.Text))
			{
				strErr = "Schedule TDS3: TDS should be same as Sheet total.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTDS16A";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Schedule TCS
			for (int row = 0; row <= sprTCS.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				// TCS rows are checked for TAN length, deductor name and collection year. No TCS
				// total is compared in this method.
				if (Strings.Len(sprTCS.Sheets[0].Cells[row, 0].Text) != 10)
				{
					strErr = "TCS-Row(" + (row + 1).ToString() + ")  --  TAN of Deductor should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTCS";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(sprTCS.Sheets[0].Cells[row, 1].Text, string.Empty, false) == 0)
				{
					strErr = "TCS-Row(" + (row + 1).ToString() + ")  --  Name of Deductor should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTCS";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Only whether the year in column 3 is empty is tested, not the four-character
				// format the message asks for.
				if (Operators.CompareString(sprTCS.Sheets[0].Cells[row, 3].Text, string.Empty, false) == 0)
				{
					strErr = "TCS-Row(" + (row + 1).ToString() + ")  --  Tax Collected Year in YYYY format (4 character og Financial Year)";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTCS";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Tax Payments (Advance Tax / SA Tax)
			dblTotal = 0;
			// Each payment row holds the type in column 0, the BSR code in 1, the credit date in
			// 2, the challan number in 3 and the amount in 4.
			for (int row = 0; row <= sprTxPayment.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				// The BSR code must be exactly 7 characters. A blank code fails too, since its
				// length is 0.
				if (Strings.Len(sprTxPayment.Sheets[0].Cells[row, 1].Text) != 7)
				{
					strErr = "Tax Payments-Row(" + (row + 1).ToString() + ")  --  BSR Code should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTxPayment";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// A blank date gets this message, and the date tests below are then skipped for
				// that row because IsDate fails on blank text.
				if (Operators.CompareString(sprTxPayment.Sheets[0].Cells[row, 2].Text, "", false) == 0)
				{
					strErr = "Tax Payments-Row(" + (row + 1).ToString() + ")  --  Date of Credit should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTxPayment";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// The year-end comparison runs only when the credit date parses, so
				// Conversions.ToDate cannot be handed unparseable text. A blank date has already
				// been reported above.
				if (Information.IsDate(sprTxPayment.Sheets[0].Cells[row, 2].Text))
				{
					// Advance tax dated after 31 March 2026 is flagged, and SA tax dated before it
					// is flagged. A payment dated exactly 31 March 2026 passes both checks.
					if (Operators.CompareString(sprTxPayment.Sheets[0].Cells[row, 0].Text, "Advance Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTxPayment.Sheets[0].Cells[row, 2].Text), new DateTime(2026, 3, 31)) > 0)
					{
						strErr = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(row + 1) + " of Tax Paid.Adv Tax date of deposit should be between 01/04/2025 and 31/03/2026.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTxPayment";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					if (Operators.CompareString(sprTxPayment.Sheets[0].Cells[row, 0].Text, "SA Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTxPayment.Sheets[0].Cells[row, 2].Text), new DateTime(2026, 3, 31)) < 0)
					{
						strErr = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(row + 1) + " of Tax Paid. SA Tax date of deposit should be after 31/03/2026 for A.Y 2026-27";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTxPayment";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
				// The challan serial number must be non-empty and at most 5 characters long.
				if (Operators.CompareString(sprTxPayment.Sheets[0].Cells[row, 3].Text, "", false) == 0 | sprTxPayment.Sheets[0].Cells[row, 3].Text.Length > 5)
				{
					// Example: challan 00123 passes, 001234 fails on length, and a blank one fails
					// on emptiness. All three cases give the same message.
					strErr = "Tax Payments-Row(" + (row + 1).ToString() + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTxPayment";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Column 4 amounts are summed and must match the advance/SA tax total after the
				// loop.
				dblTotal = dblTotal + Conversion.Val(sprTxPayment.Sheets[0].Cells[row, 4].Value);
			}
			// Example: payment rows of 15000 and 10000 sum to 25000, which must equal
			// txtTotAdvTxAmt exactly.
			if (Conversion.Val(txtTotAdvTxAmt.Text) != dblTotal)
			{
				strErr = "Tax Payments- Sheet total should be same as total.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 5;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprTxPayment";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Schedule 80GGA
			for (short row = 0; row <= spr80GGA.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				// Every 80GGA row needs all of columns 0 to 6 filled, so a row with seven blanks
				// gives seven messages.
				if (Operators.CompareString(spr80GGA.Sheets[0].Cells[row, 0].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGA: Select clause in row no." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GGA.Sheets[0].Cells[row, 1].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGA: enter Donee name in row no." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GGA.Sheets[0].Cells[row, 2].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGA: enter Address in row no." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GGA.Sheets[0].Cells[row, 3].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGA: enter city/Town/District in row no." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GGA.Sheets[0].Cells[row, 4].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGA: select state in row no." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GGA.Sheets[0].Cells[row, 5].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGA: Pin in row no." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GGA.Sheets[0].Cells[row, 6].Text, "", false) == 0)
				{
					strErr = "Schedule 80GGA: enter PAN in row no." + (row + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 8;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Schedule 80G - 100% deduction without qualifying limit
			for (int row = 0; row <= spr80GA.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				// The four 80G schedules share the same columns: name, address, city, state, PIN
				// and PAN in 0 to 5, and cash in 7. Only the message texts, the sheet tag and the
				// position of the cash check differ.
				if (Operators.CompareString(spr80GA.Sheets[0].Cells[row, 0].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Name should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GA.Sheets[0].Cells[row, 1].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Address should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GA.Sheets[0].Cells[row, 2].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- City should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GA.Sheets[0].Cells[row, 3].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- State should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GA.Sheets[0].Cells[row, 4].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- PIN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GA.Sheets[0].Cells[row, 5].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- PAN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Column 7 holds the cash part of the donation. Cash above 2000 disallows the row,
				// and exactly 2000 passes.
				if (Operators.ConditionalCompareObjectGreater(spr80GA.Sheets[0].Cells[row, 7].Value, 2000, false))
				{
					// The cell value is compared with 2000 as an object. A blank cell counts as 0
					// and gives no message.
					strErr = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// The donee PAN may not equal the verification PAN. The comparison is exact and
				// case-sensitive.
				if (Operators.CompareString(txtVerificationPAN.Text, spr80GA.Sheets[0].Cells[row, 5].Text, false) == 0)
				{
					// When the verification PAN and the donee PAN are both blank they compare
					// equal, so such a row gets this message as well as the blank PAN message.
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GA";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Schedule 80G - 50% deduction without qualifying limit
			for (int row = 0; row <= spr80GB.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				// In this schedule the cash check comes second, so its message follows the name
				// message of the same row.
				if (Operators.CompareString(spr80GB.Sheets[0].Cells[row, 0].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Name should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.ConditionalCompareObjectGreater(spr80GB.Sheets[0].Cells[row, 7].Value, 2000, false))
				{
					strErr = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GB.Sheets[0].Cells[row, 1].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Address should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GB.Sheets[0].Cells[row, 2].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- City should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GB.Sheets[0].Cells[row, 3].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- State should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GB.Sheets[0].Cells[row, 4].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- PIN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GB.Sheets[0].Cells[row, 5].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- PAN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(txtVerificationPAN.Text, spr80GB.Sheets[0].Cells[row, 5].Text, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GB";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Schedule 80G - 100% deduction subject to qualifying limit
			for (int row = 0; row <= spr80GC.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				if (Operators.CompareString(spr80GC.Sheets[0].Cells[row, 0].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- Name should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.ConditionalCompareObjectGreater(spr80GC.Sheets[0].Cells[row, 7].Value, 2000, false))
				{
					strErr = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GC.Sheets[0].Cells[row, 1].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- Address should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GC.Sheets[0].Cells[row, 2].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- City should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GC.Sheets[0].Cells[row, 3].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- State should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GC.Sheets[0].Cells[row, 4].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- PIN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GC.Sheets[0].Cells[row, 5].Text, string.Empty, false) == 0)
				{
					strErr = "80G-100% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- PAN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(txtVerificationPAN.Text, spr80GC.Sheets[0].Cells[row, 5].Text, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GC";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Schedule 80G - 50% deduction subject to qualifying limit
			for (int row = 0; row <= spr80GD.Sheets[0].NonEmptyRowCount - 1; row++)
			{
				if (Operators.CompareString(spr80GD.Sheets[0].Cells[row, 0].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- Name should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.ConditionalCompareObjectGreater(spr80GD.Sheets[0].Cells[row, 7].Value, 2000, false))
				{
					strErr = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GD.Sheets[0].Cells[row, 1].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- Address should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GD.Sheets[0].Cells[row, 2].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- City should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GD.Sheets[0].Cells[row, 3].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- State should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GD.Sheets[0].Cells[row, 4].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- PIN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(spr80GD.Sheets[0].Cells[row, 5].Text, string.Empty, false) == 0)
				{
					strErr = "80G-50% deductionsubject to qualifying limit Row(" + (row + 1).ToString() + ") -- PAN should not be Blank";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(txtVerificationPAN.Text, spr80GD.Sheets[0].Cells[row, 5].Text, false) == 0)
				{
					strErr = "80G-100% deduction without qualifying limit Row(" + (row + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// The combined cash total across the 80G schedules is capped at 2000, in addition to
			// the per-row checks above.
			if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000)
			{
				// Example: cash donations of 1500 in one schedule and 1000 in another each pass
				// the row check, but together they make 2500 and fail here.
				strErr = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GD";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// The 80GGA cash total has the same cap, and 2000 itself passes.
			if (Conversion.Val(txt80GGACash.Text) > 2000)
			{
				strErr = "Deduction u/s 80GGA is not allowed for donation made in cash above Rs. 2,000/-.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "spr80GGA";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Interest income from savings account and deposits for 80TTA / 80TTB
			short intdeductChekTemp = 0;
			// dblInterestIncome sums savings and deposit interest for the 80TTB comparison below.
			double dblInterestIncome = 0;
			dblTotal = 0;
			// dblTotal is reused here and holds only savings-account interest, which the 80TTA
			// check needs. dblInterestIncome adds deposit interest as well, which the 80TTB check
			// needs. For example, savings 8000 and deposit 20000 give dblTotal 8000 and
			// dblInterestIncome 28000.
			for (short w = 0; w <= sprOS.Sheets[0].NonEmptyRowCount - 1; w++)
			{
				// The item names must match exactly, so a differently worded interest row is
				// counted in neither total.
				if (Operators.CompareString(sprOS.Sheets[0].Cells[w, 0].Text, "Interest from Saving Account", false) == 0)
				{
					dblTotal = dblTotal + Conversion.Val(sprOS.Sheets[0].Cells[w, 2].Value);
					dblInterestIncome = dblInterestIncome + Conversion.Val(sprOS.Sheets[0].Cells[w, 2].Value);
				}
				else if (Operators.CompareString(sprOS.Sheets[0].Cells[w, 0].Text, "Interest from Deposit(Bank/Post Office/Cooperative Society)", false) == 0)
				{
					// Deposit interest goes only into dblInterestIncome.
					dblInterestIncome = dblInterestIncome + Conversion.Val(sprOS.Sheets[0].Cells[w, 2].Value);
				}
			}

			// Validation of Deductions
			for (i = 0; i <= sprDeduction.Sheets[0].NonEmptyRowCount - 1; i++)
			{
				// Each deduction row is first checked for a section. A blank section then matches
				// none of the tests below.
				if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "", false) == 0)
				{
					strErr = "Deduction Chapter VIA : Please select section in row no. " + (i + 1).ToString();
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80D", false) == 0)
				{
					// The 80D amount in Chapter VIA column 2 may not exceed the eligible amount
					// worked out in the 80D schedule.
					if (Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > Conversion.Val(txtEligibleAmountOfDedn.Text))
					{
						strErr = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}

					if (Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0 && Operators.CompareString(cboSeniorCitizenFlag.Text, "", false) == 0 | Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "", false) == 0)
					{
						strErr = "Schedule 80D : Please select Yes/No.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}

				}
				// From here each row matches at most one branch, tested in order. The 80TTA and
				// 80TTB counting branches are reached only when the error branches above them did
				// not match. Example: an 80TTA claim of 10000 with savings interest of 8000 skips
				// its error branch and is counted, while an 80TTB claim of 50000 with interest of
				// 28000 hits its error branch and is not counted.
				if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80G", false) == 0)
				{
					// The 80G claim may be lower than the eligible donation, but not higher.
					if (Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > Conversion.Val(txtTotEligibleDonat80G.Text) & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0)
					{
						strErr = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80GGA", false) == 0)
				{
					// The 80GGA claim must equal the eligible amount exactly, so a lower claim
					// fails too.
					if (Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) != Conversion.Val(txt80GGAEligibleDon.Text))
					{
						strErr = "Schedule 80GGA : Deduction 80GGA Amount in Chalp-VIA and Schedule 80GGA is not matching. Please check whether you have given 80GGA Details or not";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80CCDEmployeeOrSE", false) == 0 & Conversion.Val(txtSalNet.Text) * 0.1 + 10.0 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
				{
					// Example: a net salary of 600000 gives a ceiling of 60000 + 10 = 60010, so a
					// claim of 60010 passes and 60011 fails.
					if (Conversion.Val(txtSalNet.Text) * 0.1 + 10.0 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
					{
						strErr = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80CCDEmployer", false) == 0)
				{
					// In the old regime, only a Central or State Government employer category gets
					// the 14% ceiling, and every other category gets 10%. In the new regime, 14%
					// applies to all. Each ceiling carries the same margin of 10, so for example
					// salary 500000 at 14% allows 70010.
					if (blnNewTaxRegime == false)
					{
						// The government test matches two exact category texts. Any other text,
						// including a blank one, takes the 10% branch.
						if (Operators.CompareString(cboEmployerCategory.Text, "State Government : SGOV", false) == 0 | Operators.CompareString(cboEmployerCategory.Text, "Central Government : CGOV", false) == 0)
						{
							if (Conversion.Val(txtSalNet.Text) * 0.14 + 10.0 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
							{
								strErr = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
								sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
								sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
								WriteErrorFile(j, strErr);
								j = j + 1;
							}
						}
						else if (Conversion.Val(txtSalNet.Text) * 0.1 + 10.0 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
						{
							strErr = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
							sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
							sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
							WriteErrorFile(j, strErr);
							j = j + 1;
						}
					}
					else if (Conversion.Val(txtSalNet.Text) * 0.14 + 10.0 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
					{
						strErr = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 14% for Others.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80CCG", false) == 0 & Conversion.Val(txtGrossTotalIncome.Text) > 1200000.0)
				{
					// Example: a gross total of 1200000 passes and 1200001 fails for any 80CCG
					// row, whatever its amount.
					strErr = "Assessee cannot claim deduction u/s 80CCG, If assessee's Gross total income is more than Rs. 1200000/- ";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80TTA", false) == 0 & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0 & dblTotal == 0)
				{
					// Example: an 80TTA claim of 5000 with deposit interest of 20000 and no
					// savings interest fails, because dblTotal is 0.
					strErr = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80TTB", false) == 0 & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > dblInterestIncome)
				{
					// Example: an 80TTB claim of 50000 with savings interest of 8000 and deposit
					// interest of 20000 fails because 50000 exceeds 28000. A claim of 28000
					// passes.
					strErr = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80TTA", false) == 0 & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0)
				{
					// Counts positive 80TTA and 80TTB rows that passed their error tests, so two
					// 80TTA rows alone also reach 2.
					intdeductChekTemp = (short)(intdeductChekTemp + 1);
				}
				else if (Operators.CompareString(sprDeduction.Sheets[0].Cells[i, 0].Text, "80TTB", false) == 0 & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0)
				{
					intdeductChekTemp = (short)(intdeductChekTemp + 1);
				}
			}

			// For example, one 80TTA row of 10000 and one 80TTB row of 50000, with enough interest
			// income, bring the count to 2 and trigger this message.
			if (intdeductChekTemp >= 2)
			{
				// The message is written once after the loop, however many qualifying rows were
				// counted.
				strErr = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Ressident).";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// The verification fields are tested only for being blank, except the capacity, which
			// must also contain a hyphen.
			if (Operators.CompareString(txtFullName.Text, string.Empty, false) == 0)
			{
				strErr = "Verification  --  Name of Verified Person should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtFullName";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// The capacity must contain a hyphen, which every listed capacity includes. A blank
			// value fails both tests.
			if (Operators.CompareString(cboCapacity.Text, string.Empty, false) == 0 | cboCapacity.Text.Contains("-") == false)
			{
				strErr = "Verification  --  Capacity of Authorised Person";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "cboCapacity";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Operators.CompareString(txtFatherName.Text, string.Empty, false) == 0)
			{
				strErr = "Verification  --  Name of Father should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtFatherName";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			if (Operators.CompareString(txtFormPlace.Text, string.Empty, false) == 0)
			{
				strErr = "Verification  --  Place should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtFormPlace";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// A blank verification PAN also matches every blank donee PAN in the 80G checks above.
			if (Operators.CompareString(txtVerificationPAN.Text, string.Empty, false) == 0)
			{
				strErr = "Verification  --  PAN should not be Blank";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 7;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtVerificationPAN";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// Income of zero with a positive tax payable on income is reported as inconsistent.
			if (Conversion.Val(txtTotalIncome.Text) == 0 & Conversion.Val(txtTaxPayableIncome.Text) > 0)
			{
				// Example: a total income of 0 with tax payable of 100 fails. The test reads
				// txtTotalIncome, although the message speaks of gross total income.
				strErr = "Tax computation has been disclosed but Gross Total Income is nil.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 1;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtTotalIncome";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			// The penalty may be at most 5000. An amount of exactly 5000 passes.
			if (Conversion.Val(txtInterest234F.Text) > 5000)
			{
				strErr = "Tax Computation: Penalty u/s 234F should be less than 5000(Five Thousand).";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtHPRent";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}



			// Any positive unpaid tax is an error, so a return can pass only when nothing remains
			// payable.
			if (Conversion.Val(txtTaxPayable.Text) > 0)
			{
				strErr = "Tax determined as payable in the return has not been paid.";
				sprValidation.Sheets[0].Cells[j, 0].Tag = 4;
				sprValidation.Sheets[0].Cells[j, 1].Tag = "txtTaxPayable";
				WriteErrorFile(j, strErr);
				j = j + 1;
			}

			//Validation for Exempt Income

			dblTotal = 0;
			// The exempt income rows are walked a second time here, for caps on particular kinds
			// of income. This is separate from the category checks at the start.
			for (short u = 0; u <= sprExemptIncome.Sheets[0].NonEmptyRowCount - 1; u++)
			{
				if (Operators.CompareString(sprExemptIncome.Sheets[0].Cells[u, 0].Text, "", false) == 0)
				{
					strErr = "Exempt Income: Select Nature of Income in Exempt income";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 2;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}

				// Check agricultural income more than 5000
				if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome.Sheets[0].Cells[u, 0].Value, "AGRI", false), Conversion.Val(sprExemptIncome.Sheets[0].Cells[u, 2].Value) > 5001.0)))
				{
					strErr = "Exempt Income: If Agricultural income is more than Rs. 5000/-, use ITR-2";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}

				// Check any dividend income more than 1000000
				if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome.Sheets[0].Cells[u, 0].Value, "10(34)", false), Conversion.Val(sprExemptIncome.Sheets[0].Cells[u, 2].Value) > 1000001.0)))
				{
					strErr = "Exempt Income: Dividend Income u/s 10(34) shown as exempt cannot be more than Rs.1000000/- and cannot be selected more than one time.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// Both 10(10B) caps are strict, so exactly 500000 passes and 500001 fails.
				if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome.Sheets[0].Cells[u, 0].Value, "10(10B)(i)", false), Conversion.Val(sprExemptIncome.Sheets[0].Cells[u, 2].Value) > 500000.0)))
				{
					strErr = "Exempt Income: Claim of Sec 10(10B) First proviso - Compensation limit notified by CG in the Official Gazette cannot exceed Rs. 5 Lakhs.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome.Sheets[0].Cells[u, 0].Value, "10(10B)(ii)", false), Conversion.Val(sprExemptIncome.Sheets[0].Cells[u, 2].Value) > 500000.0)))
				{
					strErr = "Exempt Income: Second proviso - Compensation under scheme approved by the Central Government scheme cannot exceed Rs. 5 lakhs.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 3;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "sprExemptIncome";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
			}

			// Validation If old / new tax regime

			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				// Example: under the new regime, entertainment allowance 0 with professional tax
				// 2500 fails, and both at 0 pass.
				if (Conversion.Val(txtSal16iiDed.Text) > 0 | Conversion.Val(txtSal16iiiDed.Text) > 0)
				{
					strErr = "If opted New Tax Regime then Professional Tax and Entertainment allowance not allowable.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "cboReturnCode";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}
				// These allowance rows are matched on the cell Value in column 0, while the HRA
				// flag near the start read the cell Text.
				for (i = 0; i <= sprSalAllowance.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					// Under the new regime, the 115BAC transport allowance is capped at 38400. An
					// amount of exactly 38400 passes.
					if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprSalAllowance.Sheets[0].Cells[i, 0].Value, "10(14)(ii)(115BAC)", false), Conversion.Val(sprSalAllowance.Sheets[0].Cells[i, 2].Value) > 38400.0)))
					{
						strErr = "If opted New Tax Regime then Exempt allowance under Section 10(14)(ii) - Transport allowance granted to certain physically handicapped assessee should not exceed Rs 38,400.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "cboReturnCode";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
					// Under the new regime, these exemption codes are rejected whatever their
					// amount.
					if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(sprSalAllowance.Sheets[0].Cells[i, 0].Value, "10(5)", false), Operators.CompareObjectEqual(sprSalAllowance.Sheets[0].Cells[i, 0].Value, "10(13A)", false)), Operators.CompareObjectEqual(sprSalAllowance.Sheets[0].Cells[i, 0].Value, "10(14)(i)", false)), Operators.CompareObjectEqual(sprSalAllowance.Sheets[0].Cells[i, 0].Value, "10(14)(ii)", false))))
					{
						strErr = "If opted New Tax Regime then exemption u/s 10(5) / 10(13A) / 10(14)(i) / 10(14)(ii) not allowable.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "cboReturnCode";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
				if (cboReturnCode.Text.StartsWith("12") & (string.Compare(cboNewTaxRegime.Text, "No", false) == 0))
				{
					strErr = "Old Tax Regime not applicable if Return filing after due date.";
					sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
					sprValidation.Sheets[0].Cells[j, 1].Tag = "cboReturnCode";
					WriteErrorFile(j, strErr);
					j = j + 1;
				}

				// Under the new regime, every exempt income row coded 10(17) adds a message,
				// whatever its amount.
				for (i = 0; i <= sprExemptIncome.Sheets[0].NonEmptyRowCount - 1; i++)
				{
					if (Operators.CompareString(sprExemptIncome.Sheets[0].Cells[i, 0].Text, "10(17)", false) == 0)
					{
						strErr = "Exempt Income- In case of New Tax Regime exemption u/s 10(17) not allowable.";
						sprValidation.Sheets[0].Cells[j, 0].Tag = 0;
						sprValidation.Sheets[0].Cells[j, 1].Tag = "sprDeduction";
						WriteErrorFile(j, strErr);
						j = j + 1;
					}
				}
			}

			//Display Validation Error
			if (sprValidation.Sheets[0].NonEmptyRowCount > 0)
			{
				// The outcome depends on whether the message sheet holds any non-empty row after
				// the checks, not on the value of j.
				blnDataVali = false;
			}

			// With intButton 0, only a clean result is reported and computed. A validation run
			// with errors falls through to the last branch and jumps to the validation tab.
			if (blnDataVali & intButton == 0)
			{
				// MsgBox blocks until it is closed, so ComputationDetails runs only after the user
				// dismisses the success message.
				Interaction.MsgBox("Data Validation Successfully.");
				ComputationDetails();
			}
			else if (!blnDataVali & intButton == 1)
			{
				// The file has already been written before this method runs on a save, so the
				// message reports it was generated even though errors exist.
				Interaction.MsgBox("Json file Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical);
				ITRTab.SelectTab(TabPage7);
			}
			else if (blnDataVali & intButton == 1)
			{
				// The caption adds TPITRMod1.strAY to the title.
				MessageBox.Show("Json file Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);
				// External JSON validation and computation run only on a clean save.
				JsonValidationSW jsonValidation = new JsonValidationSW();
				jsonValidation.ITRSelection("1", filePath);
				ComputationDetails();
				// txtTaxPayable is read after ComputationDetails has run. A positive payable gives
				// the warning instead of the plain success text.
				if (Conversion.Val(txtTaxPayable.Text) > 0)
				{
					Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not.\r\nPlease confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical);
				}
				else
				{
					Interaction.MsgBox("Valid Json File Genarated.\r\n It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information);
				}
				// The acknowledgement step runs only when blnNonAck is false. RunWorkerAsync
				// throws InvalidOperationException if the worker is already busy.
				if (blnNonAck == false)
				{
					// The acknowledgement handler is called directly, with a null sender and null
					// arguments, before the background worker is started.
					PicNonEReturnAckno_Click(null, null);
					bw.RunWorkerAsync();
				}
			}
			else
			{
				// Reached by any run with errors where intButton is not 1, and by any clean run
				// where intButton is neither 0 nor 1. Either way it only switches tab.
				ITRTab.SelectTab(TabPage7);
			}

		}

        /// <summary>
        /// Each control property here wraps a private backing field. The setters carry
        /// MethodImplOptions.Synchronized, which locks the form instance for the whole assignment,
        /// so two threads cannot interleave a set on the same form.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboReturnCode
        {
            get
            {
                return _cboReturnCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnCode = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboState
        {
            get
            {
                return _cboState;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboState = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkERI
        {
            get
            {
                return _chkERI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDOB
        {
            get
            {
                return _mskDOB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDOB = value;
            }
        }

        /// <summary>
        /// The setter moves the four handlers from the old spread to the new one: it detaches them
        /// from the stored control, stores the new one, then attaches them to it. Assigning null
        /// leaves no handlers attached, and assigning the same control again leaves exactly one
        /// subscription per handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // These delegates are new instances on each set, but removal still works, because
                // delegates to the same method on the same target compare equal.
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprDeduction_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprDeduction_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprDeduction_ComboCloseUp;
                System.Windows.Forms.MouseEventHandler obj3 = sprDeduction_MouseDown;
                // The null check lets the first assignment, when no control is stored yet, skip
                // the detach step.
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance -= obj;
                    _sprDeduction.Change -= obj1;
                    _sprDeduction.ComboCloseUp -= obj2;
                    ((System.Windows.Forms.Control)_sprDeduction).MouseDown -= obj3;
                }

                _sprDeduction = value;
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance += obj;
                    _sprDeduction.Change += obj1;
                    _sprDeduction.ComboCloseUp += obj2;
                    ((System.Windows.Forms.Control)_sprDeduction).MouseDown += obj3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
        {
            get
            {
                return _sprDeduction_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAcknowNo
        {
            get
            {
                return _txtAcknowNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcknowNo = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress1
        {
            get
            {
                return _txtAddress1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress3
        {
            get
            {
                return _txtAddress3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAddress3_TextChanged;
                if (_txtAddress3 != null)
                {
                    _txtAddress3.TextChanged -= obj;
                }

                _txtAddress3 = value;
                if (_txtAddress3 != null)
                {
                    _txtAddress3.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress4
        {
            get
            {
                return _txtAddress4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress4 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCity = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEmail
        {
            get
            {
                return _txtEmail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFirstName
        {
            get
            {
                return _txtFirstName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = TextBox2_MouseEnter;
                if (_txtFirstName != null)
                {
                    _txtFirstName.MouseEnter -= obj;
                }

                _txtFirstName = value;
                if (_txtFirstName != null)
                {
                    _txtFirstName.MouseEnter += obj;
                }
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtGrossTotalIncome { get { return this._txtGrossTotalIncome; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtLTCG112A_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtGrossTotalIncome = value;
                textBox = this._txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

		/// <summary>
		/// Unlike the other control properties here, this setter has no Synchronized attribute, so
		/// it takes no lock.
		/// </summary>
		internal virtual TextBox txtHouseIncome
		{
			get
			{
				return _txtHouseIncome;
			}

			set
			{
				// House property income is wired to the salary handler on purpose of sharing one
				// recalculation path with the other two income boxes.
				EventHandler value_TextChanged = new EventHandler(txtSalIncome_TextChanged);
				if (_txtHouseIncome != null)
				{
					_txtHouseIncome.TextChanged -= value_TextChanged;
				}

				_txtHouseIncome = value;
				if (_txtHouseIncome != null)
				{
					_txtHouseIncome.TextChanged += value_TextChanged;
				}
			}
		}

        internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
        {
            get
            {
                return _txtIntermediaryCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLastName
        {
            get
            {
                return _txtLastName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = TextBox4_MouseEnter;
                if (_txtLastName != null)
                {
                    _txtLastName.MouseEnter -= obj;
                }

                _txtLastName = value;
                if (_txtLastName != null)
                {
                    _txtLastName.MouseEnter += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMiddleName
        {
            get
            {
                return _txtMiddleName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = TextBox3_MouseEnter;
                if (_txtMiddleName != null)
                {
                    _txtMiddleName.MouseEnter -= obj;
                }

                _txtMiddleName = value;
                if (_txtMiddleName != null)
                {
                    _txtMiddleName.MouseEnter += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMobileNo1
        {
            get
            {
                return _txtMobileNo1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Leaving the mobile number box runs txtMobileNo1_Leave.
                EventHandler obj = txtMobileNo1_Leave;
                if (_txtMobileNo1 != null)
                {
                    _txtMobileNo1.Leave -= obj;
                }

                _txtMobileNo1 = value;
                if (_txtMobileNo1 != null)
                {
                    _txtMobileNo1.Leave += obj;
                }
            }
        }

		/// <summary>
		/// Changing the other income box raises the same txtSalIncome_TextChanged handler that the
		/// salary, house property and house income boxes use.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtOtherIncome { get { return this._txtOtherIncome; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtSalIncome_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtOtherIncome = value;
                textBox = this._txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPIN
        {
            get
            {
                return _txtPIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox txtRetDate
        {
            get
            {
                return _txtRetDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRetDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalIncome
        {
            get
            {
                return _txtSalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSalIncome_TextChanged;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged -= obj;
                }

                _txtSalIncome = value;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged += obj;
                }
            }
        }


		/// <summary>
		/// Choosing an answer in cboSecAdd runs cboSecAdd_SelectedIndexChanged, which copies an
		/// address from dtAssesseeInfo into the address boxes.
		/// </summary>
		internal virtual global::System.Windows.Forms.ComboBox cboSecAdd { get { return this._cboSecAdd; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.cboSecAdd_SelectedIndexChanged);
                global::System.Windows.Forms.ComboBox comboBox = this._cboSecAdd;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= eventHandler;
                }
                this._cboSecAdd = value;
                comboBox = this._cboSecAdd;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Change runs sprHouseProperty_Change, which recomputes every property column. A forward
        /// Advance adds a column, and MouseDown records this spread as the active one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler EventHandler1 = sprHouseProperty_Change;
                FarPoint.Win.Spread.AdvanceEventHandler EventHandler2 = sprHouseProperty_Advance;
                MouseEventHandler EventHandler3 = sprHouseProperty_MouseDown;
                var argevent_instance = _sprHouseProperty;
                if (argevent_instance != null)
                {
                    argevent_instance.Change -= EventHandler1;
                    argevent_instance.Advance -= EventHandler2;
                    ((Control)argevent_instance).MouseDown -= EventHandler3;
                }

                _sprHouseProperty = value;
                argevent_instance = _sprHouseProperty;
                if (argevent_instance != null)
                {
                    argevent_instance.Change += EventHandler1;
                    argevent_instance.Advance += EventHandler2;
                    ((Control)argevent_instance).MouseDown += EventHandler3;
                }
            }
        }

        /// <summary>
        /// Advance adds a co-owner row and MouseDown records the spread as active, with the same
        /// detach-then-attach order as the other setters.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler EventHandler1 = sprITR2CoOwnerProp_Advance;
                MouseEventHandler EventHandler2 = sprITR2CoOwnerProp_MouseDown;
                var argevent_instance = _sprITR2CoOwnerProp;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance -= EventHandler1;
                    ((Control)argevent_instance).MouseDown -= EventHandler2;
                }

                _sprITR2CoOwnerProp = value;
                argevent_instance = _sprITR2CoOwnerProp;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance += EventHandler1;
                    ((Control)argevent_instance).MouseDown += EventHandler2;
                }
            }
        }

		/// <summary>
		/// Same wiring for the PRAN sheet: MouseDown marks it active and a forward Advance grows it
		/// by one row.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprPRANNo { get { return this._sprPRANNo; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprPRANNo_MouseDown);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprPRANNo_Advance);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprPRANNo;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown -= mouseDownHandler;
                    fpSpread.Advance -= advanceHandler;
                }
                this._sprPRANNo = value;
                fpSpread = this._sprPRANNo;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown += mouseDownHandler;
                    fpSpread.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// On the tenant sheet, a forward Advance inserts a row after the last non-empty one, and
        /// MouseDown marks the sheet active.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler EventHandler1 = sprTenantDetails_Advance;
                MouseEventHandler EventHandler2 = sprTenantDetails_MouseDown;
                var argevent_instance = _sprTenantDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance -= EventHandler1;
                    ((Control)argevent_instance).MouseDown -= EventHandler2;
                }

                _sprTenantDetails = value;
                argevent_instance = _sprTenantDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance += EventHandler1;
                    ((Control)argevent_instance).MouseDown += EventHandler2;
                }
            }
        }
		
		private void txtAddress3_TextChanged(object sender, EventArgs e)
		{
			
		}

        internal virtual TextBox txtHousePropIncome
        {
            get
            {
                return _txtHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = txtSalIncome_TextChanged;
                var argevent_instance = _txtHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged -= EventHandler;
                }

                _txtHousePropIncome = value;
                argevent_instance = _txtHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtSecAddress1
        {
            get
            {
                return _txtSecAddress1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress1 = value;
            }
        }

        internal virtual TextBox txtSecAddress3
        {
            get
            {
                return _txtSecAddress3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress3 = value;
            }
        }

        internal virtual TextBox txtSecAddress4
        {
            get
            {
                return _txtSecAddress4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = txtSecAddress4_TextChanged;
                var argevent_instance = _txtSecAddress4;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged -= EventHandler;
                }

                _txtSecAddress4 = value;
                argevent_instance = _txtSecAddress4;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalInterestPayable
        {
            get
            {
                return _txtTotalInterestPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        /// <summary>
        /// These private fields back the control properties above. Assigning a field directly skips
        /// the handler wiring done in the property setters, so assignments go through the
        /// properties.
        /// </summary>
        private global::System.Windows.Forms.ComboBox _cboSecAdd;

        private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

        private global::FarPoint.Win.Spread.FpSpread _sprPRANNo;

        private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        private TextBox _txtHousePropIncome;

        private TextBox _txtSecAddress1;

        private TextBox _txtSecAddress3;

        private TextBox _txtSecAddress4;

        private TextBox _txtTotalInterestPayable;


		
		/// <summary>
		/// Fills address boxes from row 0 of dtAssesseeInfo. The answer Yes copies the PA columns
		/// into the secondary lines and also into the primary city, PIN and state boxes. Any other
		/// text, including No or a blank, copies the RA columns into the secondary lines and into
		/// the second city, PIN, state and both country boxes.
		/// </summary>
		private void cboSecAdd_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSecAdd.Text, "Yes", false) == 0)
			{
				txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
				txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
				txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"].ToString();
				txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"].ToString();
				txtCity.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
				txtPIN.Text = dtAssesseeInfo.Rows[0]["PAPin"].ToString();
				cboState.Text = dtAssesseeInfo.Rows[0]["PAState"].ToString();
			}
			else
			{
				txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
				txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
				txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"].ToString();
				txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"].ToString();
				txtCity1.Text = dtAssesseeInfo.Rows[0]["RATown"].ToString();
				txtPIN1.Text = dtAssesseeInfo.Rows[0]["RAPin"].ToString();
				cboState1.Text = dtAssesseeInfo.Rows[0]["RAState"].ToString();
				// CountryName counts as missing when it is empty or made only of spaces. Both
				// country combos then default to India.
				if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
				{
					cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
					cboCountry1.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
				}
				else
				{
					cboCountry.Text = "India";
					cboCountry1.Text = "India";
				}
			}
			
		}
		
		/// <summary>
		/// Only a forward Advance, with AdvanceNext true, adds a new property column. A backward
		/// Advance does nothing.
		/// </summary>
		private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				HPAdvanceNext();
			}
		}
		//House Property Code
		
		private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
		{
			
			// Any change recomputes every property column from 1 to NonEmptyColumnCount - 1, not
			// just the edited one. HPCalculation rebuilds all the totals on each call, so the
			// totals left after the loop come from the last call, which already covers every
			// column.
			for (short i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++)
			{
				HPCalculation(i);
				// The share of a column that is not co-owned is forced to 1 after its calculation.
				// HPCalculation ignores row 5 for such columns, so this does not change the figure
				// just computed, but it keeps row 5 at the whole share.
				if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, (int)i].Value, "False", false))
				{
					sprHouseProperty_Sheet1.Cells[5, (int)i].Value = 1;
				}
			}
		}
		
		private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHouseProperty;
		}

		/// <summary>
		/// Raising RowCount by one adds an empty row at the end of the co-owner sheet. The sheet
		/// property then stores the same object back.
		/// </summary>
		private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet2 = sprITR2CoOwnerProp_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				sprITR2CoOwnerProp_Sheet1 = argvwSheet2;
			}
		}
		
		
		private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2CoOwnerProp;
		}

		/// <summary>
		/// Same pattern for PRAN rows: a forward Advance adds one empty row at the end.
		/// </summary>
		private void sprPRANNo_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet = sprPRANNo_Sheet1;
				argvwSheet.RowCount = argvwSheet.RowCount + 1;
				sprPRANNo_Sheet1 = argvwSheet;
			}
		}

		private void sprPRANNo_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprPRANNo;
		}

		
		private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// AddRows inserts the row at index NonEmptyRowCount, just after the last filled
				// row, rather than at the very end as the PRAN and co-owner handlers do.
				sprTenantDetails_Sheet1.AddRows((int)sprTenantDetails_Sheet1.NonEmptyRowCount, (int)1);
			}
		}

		private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTenantDetails;
		}
		
		private void txtSecAddress4_TextChanged(object sender, EventArgs e)
		{
			
		}


		/// <summary>
		/// Adds one property column to the house property sheet and makes it look and compute like
		/// the column before it. The header width, label and font are copied first, then each row's
		/// font, cell type and formula from the previous column.
		/// </summary>
		private void HPAdvanceNext()
		{
			var argvwSheet = sprHouseProperty_Sheet1;
			argvwSheet.ColumnCount = argvwSheet.ColumnCount + 1;
			sprHouseProperty_Sheet1 = argvwSheet;
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
			// The label is ColumnCount - 1, the new column's own index. Example: with columns 0 to
			// 2, adding one makes ColumnCount 4 and labels the new column 3, the same number that
			// validation messages and co-owner rows use as the property number.
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
			// Only rows up to the last non-empty row get their settings copied. Rows below it are
			// left as they are in the new column.
			for (int i = 0; i <= sprHouseProperty_Sheet1.NonEmptyRowCount - 1; i++)
			{
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
			}
		}
		
		/// <summary>
		/// Fills the derived rows of one property column from its entered amounts, then rebuilds
		/// every total text box over all columns. Example: letable value 300000, lessee taxes 0 and
		/// municipal tax 20000 give row 12 = 20000 and row 13 = 280000. Co-owned at 0.5 gives row
		/// 14 = 140000 and row 15 = 42000. Interest of 50000 makes row 17 = 92000, and arrears of 0
		/// make row 19 = 48000.
		/// </summary>
		private void HPCalculation(short intCol)
		{
			// Rows 9, 10 and 11 are read through Val, so blank cells count as 0.
			var Annual_Letable_Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, (int)intCol].Value));
			var Taxes_Paid_Lessee = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, (int)intCol].Value));
			var Tax_Paid_To_Local_Authority = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, (int)intCol].Value));
			var Total_ABC = Taxes_Paid_Lessee + Tax_Paid_To_Local_Authority;

			sprHouseProperty_Sheet1.Cells[12, (int)intCol].Value = Total_ABC;

			sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = Annual_Letable_Value - Total_ABC;
			// A negative balance is clamped to 0, so taxes above the letable value never make row
			// 13 negative. For example, 10000 less 15000 gives 0.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)) < 0)
			{
				sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = 0;
			}

			// For a co-owned column, row 14 is the balance times the share in row 5. Otherwise it
			// is the whole balance. Both are rounded to whole units.
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, (int)intCol].Value, "True", false))
			{
				// Math.Round with 0 digits rounds halves to even. A share of 0.5 on 125001 gives
				// 62500.5, which rounds to 62500.
				sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, (int)intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)), 0));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)), 0));
			}


			// The 30% allowance is taken only from a positive annual value. A zero or negative row
			// 14 sets row 15 to 0.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) > 0)
			{
				sprHouseProperty_Sheet1.Cells[15, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) * 0.3, 0));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = 0;
			}
			// Row 17 adds the 30% allowance to the interest entered in row 16.
			sprHouseProperty_Sheet1.Cells[17, (int)intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, (int)intCol].Value)));

			// Row 19 is row 14 less row 17 plus row 18, read through the cells' text. It can go
			// negative when interest exceeds the remaining value: 0 - 200000 + 0 gives -200000.
			sprHouseProperty_Sheet1.Cells[19, (int)intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, (int)intCol].Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, (int)intCol].Text));
			
			// The totals are cleared first so that Val of the empty text starts each sum at 0.
			// Without this, each call would add onto the totals of the call before.
			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txTownedPropertyValue.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			txtTotalHPIncome.Text = "";
			txtTotalHousePropIncome.Text = "";
			txtHPArrears.Text = "";
			// Columns 1 to NonEmptyColumnCount - 1 are summed, the same range the Change handler
			// and the validation loop walk. Rows 14, 18 and 19 are rounded per column before they
			// are added.
			for (int i = 1, loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i <= loopTo; i++)
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, (int)i].Value)));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, (int)i].Value)));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, (int)i].Value)));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, (int)i].Value)));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)i].Value)));
				txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)i].Value))));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, (int)i].Value)));
				// This total from row 16 is the figure the validation tests against the interest
				// schedule total txttotHPInt.
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, (int)i].Value)));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, (int)i].Value)));
				txtHPArrears.Text =  Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, (int)i].Value))));
				// Each assignment here that changes the text raises
				// txtTotalHousePropIncome_TextChanged, which copies the value into
				// txtHousePropIncome. The income box follows the running total and ends at the
				// full sum.
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, (int)i].Value))));
				
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboCountry { get { return this._cboCountry; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._cboCountry = value;
            }
        }

		internal virtual global::System.Windows.Forms.ComboBox cboCountry1 { get { return this._cboCountry1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._cboCountry1 = value;
            }
        }

        internal virtual ComboBox cboState1
        {
            get
            {
                return _cboState1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboState1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
        {
            get
            {
                return _sprHouseProperty_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
        {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }

		internal virtual global::FarPoint.Win.Spread.SheetView sprPRANNo_Sheet1 { get { return this._sprPRANNo_Sheet1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._sprPRANNo_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
        {
            get
            {
                return _sprTenantDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        internal virtual TextBox txtCity1
        {
            get
            {
                return _txtCity1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCity1 = value;
            }
        }

        internal virtual TextBox txtPIN1
        {
            get
            {
                return _txtPIN1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN1 = value;
            }
        }

        internal virtual TextBox txtSecAddress2
        {
            get
            {
                return _txtSecAddress2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress2 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboCountry;

        private global::System.Windows.Forms.ComboBox _cboCountry1;

        private ComboBox _cboState1;

        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

        private global::FarPoint.Win.Spread.SheetView _sprPRANNo_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        private TextBox _txtCity1;

        private TextBox _txtPIN1;

        private TextBox _txtSecAddress2;


        internal virtual TextBox txTownedPropertyValue
        {
            get
            {
                return _txTownedPropertyValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        internal virtual TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        internal virtual TextBox txtRentUnrealised
        {
            get
            {
                return _txtRentUnrealised;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        internal virtual TextBox txtTaxesPaidToLA
        {
            get
            {
                return _txtTaxesPaidToLA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        internal virtual TextBox txtTotal30Perct
        {
            get
            {
                return _txtTotal30Perct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        internal virtual TextBox txtTotalAnnualLetableValue
        {
            get
            {
                return _txtTotalAnnualLetableValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual TextBox txtTotalBPlusC
        {
            get
            {
                return _txtTotalBPlusC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        internal virtual TextBox txtTotalBalance
        {
            get
            {
                return _txtTotalBalance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        internal virtual TextBox txtTotalHPIncome
        {
            get
            {
                return _txtTotalHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        /// <summary>
        /// TextChanged copies this total into txtHousePropIncome, whose own setter wires it to the
        /// shared txtSalIncome_TextChanged handler, so one edit flows through both handlers.
        /// </summary>
        internal virtual TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = txtTotalHousePropIncome_TextChanged;
                var argevent_instance = _txtTotalHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged -= EventHandler;
                }

                _txtTotalHousePropIncome = value;
                argevent_instance = _txtTotalHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txTownedPropertyValue;

        private TextBox _txtHPArrears;

        private TextBox _txtRentUnrealised;

        private TextBox _txtTaxesPaidToLA;

        private TextBox _txtTotal30Perct;

        private TextBox _txtTotalAnnualLetableValue;

        private TextBox _txtTotalBPlusC;

        private TextBox _txtTotalBalance;

        private TextBox _txtTotalHPIncome;

        private TextBox _txtTotalHousePropIncome;

		
		private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			// Val followed by ToString normalizes the text. An empty total becomes 0, and 48000.00
			// becomes 48000.
			txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text));
		}

        /// <summary>
        /// Runs WordPopulation and then restores the default cursor. Any exception is logged
        /// through ClsError under a fixed location label and reported, so none escapes the click
        /// handler, and the cursor is reset only when WordPopulation returns normally.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Writes the return JSON to a path chosen by return type, copies it into the database when
        /// asked, and marks the form saved. blnSaveReturn is true for the duration and is set back
        /// to false only at the end of the normal path. The early return for a missing DBPath and
        /// the catch both leave it true.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                blnSaveReturn = true;
                string strPath;
                // Without TPITRMod1.DBPath there is no folder to build the path from, so the
                // handler stops after the message.
                if ( Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D");
                }

                else
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY);
                }
                // The ITR folder is created on demand, so the first save under a new DBPath works.
                string strFolder = TPITRMod1.DBPath + "\\ITR";
                if ( ! Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolder))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolder);
                }
                // Any earlier file at the path is deleted first, so GenerateJson starts with no
                // file there.
                if ( Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strPath))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strPath);
                }
                // GenerateJson's result is converted to a boolean. On false an error message is
                // shown, but the save still goes on to the database copy and the Form Saved label.
                if ( ! Conversions.ToBoolean(GenerateJson(strPath)))
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                if (TPITRMod1.blnSaveinDB)
                {
                    var objsavedb = new clsSaveXMLtoDB();
                    objsavedb.savefilestoDB("ITR1", strPath);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = Color.Red;
                blnSaveReturn = false;
            }
            catch (Exception exc)
            {
                // SetProjectError and ClearProjectError mirror the exception into the Visual Basic
                // Err object around the ClsError logging calls.
                ProjectData.SetProjectError(exc);
                Exception ex = exc;
                string strFunctionName = "frmITR1 - PicSave_Click";
                ClsError.LogError(ref strFunctionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
		
		/// <summary>
		/// Rebuilds the four candidate file paths, named as in PicSave_Click. Unless the form is
		/// still loading, it then imports the saved JSON for the chosen return type or offers to
		/// refill the form from the computation.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-1 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			// strAckNo and strAckDate are written back into the acknowledgement fields on every
			// change of return type, before the loading guard is checked.
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			
			// While blnLoadFormITR is true, the handler only sets paths and acknowledgement
			// fields, so loading the form triggers no imports or prompts.
			if (!blnLoadFormITR)
			{
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{
					// FileSystem.Dir returns an empty string when no file matches, so a non-empty
					// result means the saved file exists.
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						// Answering Yes clears the form and fills it from the computation by
						// calling the fill handler with null arguments. Answering No keeps the
						// current data and only relabels it.
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
					// The return code is set for a Revised return whether the data came from a
					// file, from the computation or from neither.
					cboReturnCode.Text = "17-Revised Return-139(5)";
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{
					// For Rectification the notice is shown and focus moves to the last name
					// before the file check.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					else
					{
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
					// As for Revised, the Defective code is set after whichever fill path ran.
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
				}
				else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
				{
					// Any other type, including Original, imports the base file without a suffix
					// when it exists. Otherwise no prompt is shown, and the label only says the
					// data comes from the computation.
					ImportJSon(streReturnFile);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else
				{
					lblFillFrom.Text = "Fill from Computation";
					lblFillFrom.ForeColor = Color.Blue;
				}
			}
		}

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            var objValidateJson = new JsonValidationSW();
            objValidateJson.ITRSelection("1", "");
        }
    }
}
