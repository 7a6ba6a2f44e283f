/*
 * Runs part of an income tax return form: it loads, fills, checks, exports, imports and prints the
 * data held in its FarPoint Spread grids and text boxes. The constructor attaches the Load,
 * KeyDown and FormClosing handlers and creates the shared DataTables before InitializeComponent
 * runs. Changing the return type builds the saved-file paths, then loads a saved JSON file or
 * offers a refill from computation. The computation fill and the JSON import both call ClearForm
 * first, so the form never mixes old and new data. JSON generation writes the file, then runs
 * extra cross-checks and shows every failed rule in one message.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.IO;
using System.Net.Sockets;
using Syncfusion.DocToPDFConverter;
using System.Diagnostics.Eventing.Reader;
using Newtonsoft.Json.Linq;
using Syncfusion.Pdf.Parsing;
using System.Security.Cryptography;
using System.Xml.Serialization;
using Newtonsoft.Json;
using System.Data.SqlClient;
using OpenQA.Selenium;
using Newtonsoft.Json.Serialization;
using mshtml;
using ElveTra;
namespace ElveTra
{
        public partial class frmITR2U_25 : Form
		{
			/// <summary>
			/// Adds a message to column 0 of the validation sheet. When the index is at or past
			/// RowCount, the sheet grows by exactly one row, so callers are expected to write rows
			/// in order: with RowCount 3, writing row 3 makes RowCount 4.
			/// </summary>
			private void WriteErrorFile(int IntRowNum, string strText)
			{
				if (IntRowNum >= sprValidation_Sheet1.RowCount)
					sprValidation_Sheet1.RowCount += 1;
				sprValidation_Sheet1.Cells[IntRowNum, 0].Text = Convert.ToString(strText);
			}

			/// <summary>
			/// A validation row carries its target in the cell Tags: column 0 holds the tab to
			/// select and column 1 holds a control name. Rows whose column 1 Tag equals "" do
			/// nothing. Otherwise the tab is selected through a late-bound SelectTab call, and the
			/// column 0 Tag is converted to a short to size that tab's grid.
			/// </summary>
			private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
			{
				if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
				{
					NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);
					new Control() { Name = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag) }.Focus();
					SetSpreadWidth(Conversions.ToShort(sprValidation_Sheet1.Cells[e.Row, 0].Tag));
				}
			}

			/// <summary>
			/// Handlers are attached and the tables, counters and flags are set before
			/// InitializeComponent, so everything the Load handler reads already exists when Load
			/// fires after construction.
			/// </summary>
			public frmITR2U_25()
			{
				FormClosing += frmITR2_FormClosing;
				KeyDown += frmITR2_KeyDown;
				Load += frmITR2_Load;
                blnDoNotRoundChallan = false;
                intM = 0;
				dtTaxDetails = new DataTable();
				dtAssesseeInfo = new DataTable();
				dtSal_89A = new DataTable();
				dtLTCG_Improve = new DataTable();
				dtESOP = new DataTable();
				dblDeemedSecLTCGYesBE = 0;
				dblDeemedSecLTCGNoAE = 0;
				InitializeComponent();
			}

			/// <summary>
			/// When the user advances past the last cell, one row is inserted at NonEmptyRowCount,
			/// which is just after the last row holding data. With 4 filled rows, the new row goes
			/// in at index 4, even if blank rows follow.
			/// </summary>
			private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1);
				}
			}
			/// <summary>
			/// Uses the same insert-after-last-filled-row rule as the Schedule TR grid.
			/// </summary>
			private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
				}
			}

			/// <summary>
			/// Uses the same row-append rule, applied to foreign asset schedule A.
			/// </summary>
			private void sprSchITR2FAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1);
				}
			}

			/// <summary>
			/// Uses the same row-append rule, for schedule FA part B.
			/// </summary>
			private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1);
				}
			}

			/// <summary>
			/// Uses the same row-append rule, for schedule FA part C.
			/// </summary>
			private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1);
				}
			}

			/// <summary>
			/// Uses the same row-append rule, for schedule FA part D.
			/// </summary>
			private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1);
				}
			}

			/// <summary>
			/// Uses the same row-append rule, for schedule FA part E.
			/// </summary>
			private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1);
				}
			}

			/// <summary>
			/// Uses the same row-append rule, for schedule FA part F.
			/// </summary>
			private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1);
				}
			}

			/// <summary>
			/// Unlike the FA grids, this grid grows by raising RowCount. The new row always lands
			/// at the very end, after any blank rows.
			/// </summary>
			private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprOSOther_Sheet1.RowCount += 1;
				}
			}

			/// <summary>
			/// Uses the same end-of-sheet growth as the other-sources grid.
			/// </summary>
			private void sprTDS26QB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
			{
				if (e.AdvanceNext == true)
				{
					sprTDS26QB_Sheet1.RowCount += 1;
				}
			}

			/// <summary>
			/// Rebuilds the seller TDS total from scratch on every edit, so the result never
			/// depends on earlier totals. The box is reset to 0, then column 9 of each non-empty
			/// row is added to Val of the running text. Rows holding 1000 and 250 give 1250.
			/// </summary>
			private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
			{
				txtSellerTDS.Text = Convert.ToString(0);
				int loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo; i++)
					txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 9].Value));
			}

			private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
			{
				streReturnFile = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
				streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
				streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
				streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
				// The handler does nothing while blnLoadFormITR is true, so setting the combo
				// during form loading does not trigger loads or prompts.
				if (blnLoadFormITR == false)
				{
					if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
					{
						// Dir returns "" when no file matches, so a non-empty result means a saved
						// revised return exists. That file is loaded instead of asking the user.
						if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
						{
							FillITRDetails("");
							ImportFromJson(streReturnFileRevised);
							lblFillFrom.Text = "Fill from Saved Data";
							lblFillFrom.ForeColor = Color.Red;
						}
						else
						{
							// With no saved file, the user chooses between refilling from
							// computation (which clears the form first) and keeping the current
							// data, which is then marked as original.
							var ReturnVal = Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT");
							if ((int) ReturnVal == (int) MsgBoxResult.Yes)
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
						// The return code and the acknowledgement number and date are set after
						// either branch, so they apply to loaded, refilled and kept data alike.
						cboReturnCode.Text = "17-Revised Return-139(5)";
						txtReceiptNo.Text = strAckNo;
						mskRetDate.Text = strAckDate;
					}
					else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
					{
						TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. "
							 + "A rectification request can be submitted only for returns that are already processed by CPC.");
						txtLastName.Focus();
						if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
						{
							FillITRDetails("");
							ImportFromJson(streReturnFileIntimation);
							lblFillFrom.Text = "Fill from Saved Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
						else
						{
							var ReturnVal = Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT");
							if ((int) ReturnVal == (int) MsgBoxResult.Yes)
							{
								ClearForm();
								PicFillFrmComputation_Click(null, null);
								ClearForm();
							}
							else
							{
								lblFillFrom.Text = "Fill from Original Data";
								lblFillFrom.ForeColor = Color.Blue;
							}
						}
                        txtReceiptNo.Text = strAckNo;
						mskRetDate.Text = strAckDate;
					}
					else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
					{
						// A defective return follows the revised pattern, using the D-suffixed
						// file and return code 18.
						if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
						{
							FillITRDetails("");
							ImportFromJson(streReturnFileDefective);
							lblFillFrom.Text = "Fill from Saved Data";
							lblFillFrom.ForeColor = Color.Red;
						}
						else
						{
							var ReturnVal = Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT");
							if ((int) ReturnVal == (int) MsgBoxResult.Yes)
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
						cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
						txtReceiptNo.Text = strAckNo;
						mskRetDate.Text = strAckDate;
					}
					else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
					{
						ClearForm();
						ImportFromJson(streReturnFile);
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

			/// <summary>
			/// ClearForm runs before the option flags are reset and the data is filled, so the fill
			/// starts from empty grids and default flags.
			/// </summary>
			private void PicFillFrmComputation_Click(object sender, EventArgs e)
			{
				Cursor = Cursors.WaitCursor;
				ClearForm();


                blnDoNotRoundChallan = false;
                // Rounding of challans is switched off only when the DoNotRoundChallan option row
                // exists and its KeyValue is exactly "True"; a binary compare makes "true" fail.
                if (TPITRMod1.dtOption.Rows.Count > 0)
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'DoNotRoundChallan'").Length > 0)
                    {
                        if (Operators.CompareString(TPITRMod1.dtOption.Select("KeyName = 'DoNotRoundChallan'")[0]["KeyValue"].ToString(), "True", false) == 0)
                        {
                            blnDoNotRoundChallan = true;
                        }
                    }
                }

                blnRecalculate87ARebate = false;

                // Both tax regime combos are disabled before the database fill, so the user cannot
                // change the regime while it is filled from computation.
                cboNewTaxRegime.Enabled = false;
                cboOutNewTax.Enabled = false;
                FillFromDataBase_Bank_Sal_HP_OS();

                
               
                txtReceiptNo.Text = strAckNo;
				// The acknowledgement date is copied only when it parses as a date, so the masked
				// box never gets an invalid value.
				if (Information.IsDate(strAckDate))
					mskRetDate.Text = strAckDate;
				Cursor = Cursors.Default;
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Blue;
			}

			/// <summary>
			/// The steps run in this order: the licence checks, the save dialog, writing the JSON,
			/// file validation, then the form-level cross-checks. Any exception goes to the catch
			/// block, which logs it and shows nothing else.
			/// </summary>
			private void PicGenerateJson_Click(object sender, EventArgs e)
			{
				SaveFileDialog objSaveDialog;
				double dblAddition;
				try
				{
					// if file no 10 then not allowed more instance.
					TPITRMod1.strsql = "Select Revision from DatabaseVersion";
					// Generation stops with a message when the Revision value read from
					// DatabaseVersion, rounded, is greater than 10.
					if (Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))) > 10)
					{
						MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Vendor Services Ltd - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
						return;
					}
					if (!Connect.CheckFreeLicense(cboReturnCode.Text))
						return;
					blnSaveReturn = false;
					objSaveDialog = new SaveFileDialog();
					// The XMLFolder option sets the dialog's starting folder only when that
					// directory exists; otherwise the dialog uses its default.
					if (TPITRMod1.dtOption.Rows.Count > 0)
					{
						if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
						{
							if (System.IO.Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
							{
								objSaveDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
							}
						}
					}
					objSaveDialog.Filter = "JSon files (*.json)|*.json|All files (*.*)|*.*";
					objSaveDialog.FilterIndex = 0;
					// ERI filing uses the PAN-based name ending in _N_0001. Otherwise the name is
					// the assessee name, an underscore and the PAN, then 2U plus R, T or C for
					// return type index 1, 2 or 3, then the first four characters of strAY. These
					// branches read dtAssesseeInfo row 0, so an empty table ends in the catch
					// block.
					if (chkERI.Checked)
					{
						objSaveDialog.FileName = txtPAN.Text + "_ITR-2U_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
					}
					else if (cboReturnType.SelectedIndex == 1)
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2UR" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2UT" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2UC" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2U" + Strings.Left(TPITRMod1.strAY, 4);
					}

					if (objSaveDialog.ShowDialog() == DialogResult.Cancel)
						return;
					TPITRMod1.strITRFile = objSaveDialog.FileName;
					// Any existing file at the chosen path is deleted before GenerateJson writes
					// to it.
					if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
						Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);

					GenerateJson(objSaveDialog.FileName);

					CheckJsonFileForValidation(1);
					string strValErrors = "";
					dblAddition = 0;
					// Adds column 1 of every filled Schedule AL row, so the check below can tell
					// whether any asset or liability was entered there.
					for (short i = 0, loopTo = (short)(sprSchAL17_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
						dblAddition += Conversion.Val(sprSchAL17_Sheet1.Cells[(int)i, 1].Value);
					// The non-short-circuit & evaluates every operand. The warning fires only when
					// the AL total box, the AL grid sum and the immovable asset rows are all empty
					// and balance total income is above 10,000,000.
					if (Conversion.Val(txtScheduleAL.Text) == 0 & dblAddition == 0 & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 10000000.0)
					{
						strValErrors = "#. Total Income is greater than 1 cr, but Schedule AL is not Fill." + "\r\n";
					}
					// Applies only to original returns with no receipt number. It compares just
					// the month of the verification date and the filing date, so interest counted
					// to one month and filing in the next gives a warning.
					if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & Strings.Trim(txtReceiptNo.Text) == "" & Information.IsDate(mskFormDate.Text))
					{
						if (Operators.CompareString(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM"), false) != 0)
							strValErrors = strValErrors + "#. Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
					}
                    // The 234F fee check uses a gross total income threshold of 300000 under the
                    // new regime and 250000 otherwise, and fires only for original returns with a
                    // code starting "12-" and no fee entered.
                    if(blnNewTaxRegime == true)
                    {
                        if ((Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-")) & Conversion.Val(txtGrossTotalIncome.Text) > 300000 & Conversion.Val(txtInt234F.Text) == 0)
                            strValErrors = strValErrors + "#. Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
                    }
                    else
                    {
                        if ((Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-")) & Conversion.Val(txtGrossTotalIncome.Text) > 250000 & Conversion.Val(txtInt234F.Text) == 0)
                            strValErrors = strValErrors + "#. Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
                    }
                    

					// A refund account is a row marked "Yes" in column 3. Its account number,
					// trimmed and with single quotes doubled, is looked up in the Bank rows of
					// every other assessee, and a match adds that assessee's name to the errors.
					for (short i = 0, loopTo1 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++)
					{
						if (Operators.CompareString(sprSchBA_Sheet1.Cells[(int)i, 3].Text, "Yes", false) == 0)
						{
							TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[(int)i, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + Conversions.ToString(TPITRMod1.intAssesseeNo) + ")";
							string strTemp = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
							if (Operators.CompareString(strTemp.ToString(), "", false) != 0)
							{
								strValErrors = strValErrors + "#. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + strTemp.ToString() + "' please check.";
							}
						}
					}
					// The capital gains checks read fixed cells in column 4. A positive value in
					// the later row with zero in the earlier row (rows 7 and 1 here) adds the
					// mismatch message.
					if ((Conversion.Val(sprSTCG_Sheet1.Cells[7, 4].Value) > 0 & Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#. In Schedule CG (STCG) SrNo 2, Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					if ((Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) > 0 & Conversion.Val(sprSTCG_Sheet1.Cells[11, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (STCG) SrNo 3, Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					if ((Conversion.Val(sprLTCGLand_Sheet1.Cells[10, 4].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[4, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					if ((Conversion.Val(sprLTCG_Sheet1.Cells[6, 4].Value) > 0 & Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					if ((Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) > 0 & Conversion.Val(sprLTCG_Sheet1.Cells[11, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					// Fires when chargeable salary is positive and larger than the gross salary
					// total. The text explains that 26AS amounts are payments, not the Form 16
					// chargeable salary.
					if (Conversion.Val(txtTotalGrossSalary.Text) < Conversion.Val(txtIncChargableSal.Text) & Conversion.Val(txtIncChargableSal.Text) > 0)
					{
						strValErrors = strValErrors + "Amount of salary disclosed in Schedule S(Salary Details) (" + txtTotalGrossSalary.Text + ") is less than Salary reported in Schedule TDS1. (" + Conversion.Val(txtIncChargableSal.Text).ToString() + ") . " + "Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details).";
					}
					// A return code starting with "12" together with "No" in the new regime combo
					// is reported as invalid.
					if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
					{
						strValErrors = strValErrors + "#.Old Tax Regime not applicable if Return filing after due date.";
					}
					// All failed checks are joined in one string and shown together, and only when
					// at least one check failed.
					if (Operators.CompareString(strValErrors, "", false) != 0)
					{
						TPITRMod1.ShowErrorMessage(strValErrors);
					}
				}
				catch (Exception ex)
				{
					// The error is logged under a fixed form-and-method label, then reported, and
					// the project error is cleared so the form stays usable.
					ProjectData.SetProjectError(ex);
					Exception ex1 = ex;
					string argstrFormName = "frmITR2 - PicGenerateXML_Click";
					ClsError.LogError(ref argstrFormName);
					ClsError.ReportErrors();
					ProjectData.ClearProjectError();
				}
			}

			private void PicImportXML_Click(object sender, EventArgs e)
			{
				try
				{
					var objOpenDialog = new OpenFileDialog();
					objOpenDialog.DefaultExt = ".Json";
					objOpenDialog.Filter = "Json File (*.Json)|*.Json";
					if (objOpenDialog.ShowDialog() == DialogResult.Cancel)
						return;
					// The form is cleared only after a file is chosen, so cancelling the dialog
					// leaves the current data as it is.
					ClearForm();
					ImportFromJson(objOpenDialog.FileName);
					lblFillFrom.Text = "Filled From Json File";
					lblFillFrom.ForeColor = Color.Blue;
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex1 = ex;
					string argstrFormName = "frmITR3 - PicImportXML_Click";
					ClsError.LogError(ref argstrFormName);
					ClsError.ReportErrors();
					ProjectData.ClearProjectError();
				}
			}

			/// <summary>
			/// Builds a Roman numeral one decimal digit at a time, from units upward. intColPos
			/// steps 1, 3, 5 to pick the one/five/ten letters for units, tens and hundreds.
			/// Whatever remains in number after three passes is thousands, added as leading 'M's.
			/// Tracing 1994: 4 gives IV, 9 gives XCIV, the next 9 gives CMXCIV, and the remaining 1
			/// gives MCMXCIV. Zero returns "0"; negatives are built from the absolute value and get
			/// a leading minus. bytCase 1 picks capitals, any other value lower case.
			/// </summary>
			private string FormatRoman(int n, byte bytCase)
			{
				string functionReturnValue;
				if (n == 0)
				{
					functionReturnValue = "0";
				}
				else
				{
					string strRomVar;
					if (bytCase == 1)
						strRomVar = "IVXLCDM";
					else
						strRomVar = "ivxlcdm";
					int number = Math.Abs(n);
					string strFormatRoman = "";
					int intColPos = 1;
					do
					{
						int intNumValue = number % 10;
						number = number / 10;
						switch (intNumValue)
						{
							case var case0 when case0 >= 0 && case0 <= 3:
								{
									// For digits 0 to 3, PadLeft adds that many copies of the
									// one-letter on the left; 0 adds none.
									strFormatRoman = strFormatRoman.PadLeft(intNumValue + Strings.Len(strFormatRoman), Conversions.ToChar(Strings.Mid(strRomVar, intColPos, 1)));
									break;
								}

							case 4:
								{
									strFormatRoman = Strings.Mid(strRomVar, intColPos, 2) + strFormatRoman;
									break;
								}

							case var case5 when case5 >= 5 && case5 <= 8:
								{
									// For digits 5 to 8, the five-letter is placed first, then
									// (digit - 5) one-letters, so 7 in the tens gives LXX.
									strFormatRoman = Strings.Mid(strRomVar, intColPos + 1, 1) + strFormatRoman.PadLeft(intNumValue - 5 + Strings.Len(strFormatRoman), Conversions.ToChar(Strings.Mid(strRomVar, intColPos, 1)));
									break;
								}

							case 9:
								{
									// For 9, the one-letter is placed before the letter two
									// positions up, so 9 in the units gives IX.
									strFormatRoman = Strings.Mid(strRomVar, intColPos, 1) + Strings.Mid(strRomVar, intColPos + 2, 1) + strFormatRoman;
									break;
								}
						}
						intColPos = intColPos + 2;
					}
					while (intColPos <= 5);
					strFormatRoman = strFormatRoman.PadLeft(number + Strings.Len(strFormatRoman), 'M');
					if (n < 0)
						strFormatRoman = "-" + strFormatRoman;
					functionReturnValue = strFormatRoman;
				}
				return functionReturnValue;
			}

			private void PicPrint_Click(object sender, EventArgs e)
			{
				// ITR-V printing needs a PAN, so an empty PAN box stops here with a prompt.
				if (Operators.CompareString(txtPAN.Text, "", false) == 0)
				{
					Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
					return;
				}
				// The wait cursor is shown while ITR_V_Word runs and restored when it returns.
				Cursor = Cursors.WaitCursor;
				ITR_V_Word();
				Cursor = Cursors.Default;
			}
		}
}
