/*
 * Loads deduction rows into grids, drives the form's toolbar buttons and builds and checks the
 * ITR-1 JSON return. Data comes from the database through Connect.GetTable into FarPoint sheets,
 * where change and edit handlers keep totals in textboxes. JSON generation depends on shared
 * TPITRMod1 state (strsql, strAY, intAssesseeNo, strITRFile, dtOption). It runs only after a
 * revision check and a licence check, and ends with a list of warnings. Each grid's MouseDown
 * handler records the clicked grid in TPITRMod1.activeSpread, and the preview and print menus read
 * it to choose which sheet to print.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR1_24 : System.Windows.Forms.Form
    {
			/// <summary>
			/// Fills the 80GGC, 80DD and 80U grids from three tables, each filtered by the current
			/// assessee number and assessment year. The loops use a counter i that is not declared
			/// in this method, so its value is left at the last row count when the method returns.
			/// </summary>
			public void FillDeduction80GGC_80DD_80U()
		{
			// 'Deduction u/s 80GGC        
			System.Data.DataTable dt = new DataTable();
			// The query text is stored in the shared TPITRMod1.strsql, so every caller sees the
			// last SQL built here.
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			for (i = 0; i <= dt.Rows.Count - 1; i++)
			{
				// The grid grows while rows are written so that one spare row always follows the
				// data. Starting at RowCount 1, i=0 meets 0 >= 0 and RowCount becomes 2. Every
				// later row does the same, so n rows leave RowCount at n+1 with the last row
				// blank.
				if (i >= (spr80GGC_Sheet1.RowCount - 1)) { spr80GGC_Sheet1.RowCount += 1; }
				spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
				spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
			}
			// The 80GGC change handler is called directly with null sender and args, so totals are
			// refreshed once after all rows are loaded. The 80DD and 80U grids get no such call
			// here.
			spr80GGC_Change(null, null);
			// 'Deduction u/s 80DD        
			TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			for (i = 0; i <= dt.Rows.Count - 1; i++)
			{
				if (i >= (spr80DD_Sheet1.RowCount - 1)) { spr80DD_Sheet1.RowCount += 1; }
				spr80DD_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DisableNature"].ToString();
				spr80DD_Sheet1.Cells[i, 1].Text = dt.Rows[i]["DeductionAmount"].ToString();
				spr80DD_Sheet1.Cells[i, 2].Text = dt.Rows[i]["DependType"].ToString();
				spr80DD_Sheet1.Cells[i, 3].Text = dt.Rows[i]["DependPAN"].ToString();
				spr80DD_Sheet1.Cells[i, 4].Text = dt.Rows[i]["DependAadhaar"].ToString();
				spr80DD_Sheet1.Cells[i, 5].Text = dt.Rows[i]["FrmFilingDate"].ToString();
				spr80DD_Sheet1.Cells[i, 6].Text = dt.Rows[i]["frmAckNo"].ToString();
				spr80DD_Sheet1.Cells[i, 7].Text = dt.Rows[i]["UDIDNo"].ToString();
			}
			// 'Deduction u/s 80U
			TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			// filedt is declared outside the loop and keeps its value between rows.
			string filedt = "";
			for (i = 0; i <= dt.Rows.Count - 1; i++)
			{
				if (i >= (spr80U_Sheet1.RowCount - 1)) { spr80U_Sheet1.RowCount += 1; }
				spr80U_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DisableNature"].ToString();
				spr80U_Sheet1.Cells[i, 1].Text = dt.Rows[i]["DeductionAmount"].ToString();
				// A row whose filing date is not a valid date shows the last valid date seen in an
				// earlier row, or an empty string if there was none. With rows dated A, blank and
				// B, the grid shows A, A and B.
				if (Information.IsDate(dt.Rows[i]["FrmFilingDate"].ToString()))
				{
					filedt = dt.Rows[i]["FrmFilingDate"].ToString();
				}
				spr80U_Sheet1.Cells[i, 2].Text = filedt;
				spr80U_Sheet1.Cells[i, 3].Text = dt.Rows[i]["frmAckNo"].ToString();
				spr80U_Sheet1.Cells[i, 4].Text = dt.Rows[i]["UDIDNo"].ToString();
			}
		}

		/// <summary>
		/// Resets the form and reloads it from stored computation data. The order matters:
		/// ClearForm empties the form before FillFromDataBase repopulates it. The acknowledgement
		/// values are copied only after loading, so they are not overwritten.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			this.Cursor = Cursors.WaitCursor;
			ClearForm();
			// Both regime selectors are locked, so the regime cannot be changed in the form after
			// filling from computation.
			cboNewTaxRegime.Enabled = false;
			cboNewregmOUT.Enabled = false;
			cboITRDueDate.SelectedIndex = 0;
			FillFromDataBase();
			txtAcknowNo.Text = strAckNo;
			// The return date is replaced only when the global acknowledgement date parses as a
			// date. Otherwise txtRetDate keeps whatever the fill left in it.
			if (Information.IsDate(strAckDate))
				txtRetDate.Text = strAckDate;  // global variable 
			this.Cursor = Cursors.Default;
			lblFillFrom.Text = "Filled From Computation";
			lblFillFrom.ForeColor = Color.Blue;
			this.Cursor = Cursors.Default;
		}

		/// <summary>
		/// Writes the return to a chosen JSON file, then validates it and shows any warnings.
		/// Nothing happens if the revision counter is over 10, if the licence check fails or if the
		/// user cancels the save dialog.
		/// </summary>
		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
            TPITRMod1.strsql = "Select * from DatabaseVersion";
			DataTable tblVerion = Connect.GetTable(TPITRMod1.strsql);
			// The Revision column of the first row is parsed with Val and rounded, so the table
			// must hold at least one row. A revision of 10 still passes, and 11 or more stops
			// here.
			int demoVersion = Conversions.ToInteger(Math.Round(Conversion.Val(tblVerion.Rows[0]["Revision"].ToString())));
			if (demoVersion > 10)
			{
				MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Softworks Pvt Ltd - 000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
				return;
			}

			if (Connect.CheckFreeLicense(cboReturnCode.Text))
			{
				SaveFileDialog openSaveFile = new SaveFileDialog();
				blnSaveReturn = false;

                // The dialog opens in the configured XMLFolder only if that option row exists and
                // the folder is on disk. Otherwise the dialog uses its own default folder.
                if (TPITRMod1.dtOption.Rows.Count > 0)
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        if (System.IO.Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                        {
                            openSaveFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                        }
                    }
                }
                openSaveFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
				openSaveFile.FilterIndex = 0;
				// The suggested file name depends on the mode. ERI mode gives PAN_ITR-1_ plus the
				// first four characters of strAY plus _N_0001. Return types 1, 2 and 3 give
				// trimmed name_PAN followed by 1R, 1C or 1T and the year prefix. Any other type
				// gives untrimmed name_PAN1 and the year prefix.
				if(chkERI.Checked)
                {
					openSaveFile.FileName = txtPAN.Text + "_ITR-1_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
				}
				else if(cboReturnType.SelectedIndex == 1)
                {
                    openSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "1R" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 2)
                {
                    openSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "1C" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 3)
                {
                    openSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "1T" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else
                {
                    openSaveFile.FileName = dtAssesseeInfo.Rows[0]["AssesseeName"].ToString() + "_" + txtPAN.Text + "1" + Strings.Left(TPITRMod1.strAY, 4);
                }
                if (openSaveFile.ShowDialog() != DialogResult.Cancel)
				{
					TPITRMod1.strITRFile = openSaveFile.FileName;

					// Any existing file at the chosen path is deleted first, so GenerateJson
					// always writes a fresh file.
					if (My.MyProject.Computer.FileSystem.FileExists(TPITRMod1.strITRFile))
						My.MyProject.Computer.FileSystem.DeleteFile(TPITRMod1.strITRFile);

					GenerateJson(TPITRMod1.strITRFile);

					// Argument 1 marks this as the post-generation check. The Validate Data button
					// passes 0.
					CheckJsonFileForValidation(1);
					// msg gathers every warning found below, and the user sees them all together
					// in a single message box at the end.
					string msg = "";
					if (Conversion.Val(txtTotalIncome.Text) > 5000000.0d)
					{   // 50 lakh
						msg = "This ITR Applicable if Taxable Income upto Rs. 50 lakh.\r\n";
					}
					// The & operator does not short-circuit, so all four parts are evaluated.
					// Conversions.ToDate is called only inside the block, after both strings have
					// passed IsDate.
					if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & Strings.Trim(txtAcknowNo.Text) == "" & Information.IsDate(mskFormDate.Text))
					{
						// Only the two-digit months are compared, so an interest date and filing
						// date in the same month give no warning.
						if (string.Compare(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM")) != 0)
						{
							msg = msg + "Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
						}
					}
					// The 234F check uses an income limit of 300000 under the new regime and
					// 250000 otherwise. Under the old regime an income of 280000 on a 12- return
					// with zero 234F fee warns, while the new regime does not.
					if (blnNewTaxRegime == true)
					{
						if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtTotalIncome.Text) > 300000 & Conversion.Val(txtInterest234F.Text) == 0.0d)      // details - u/s 234F is not charged                        
						{
							msg = msg + "Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
						}
					}
					else
					{
						if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtTotalIncome.Text) > 250000 & Conversion.Val(txtInterest234F.Text) == 0.0d)      // details - u/s 234F is not charged                        
						{
							msg = msg + "Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
						}
					}
					// 'aadhar no. 
					if (string.Compare(txtAadharId.Text, "") == 0 & string.Compare(txtAadharNo.Text, "") == 0)
					{
						msg = msg + "Part A Personal Information  --  Aadhaar No. not provided" + "\r\n";
					}
					// ' Bank A/C number which is duplicate like Loan A/C then shown message.
					for (int i = 0; i <= sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
					{
						if (string.Compare(sprSchBA_Sheet1.Cells[i, 4].Text, "Yes") == 0)           // ACCOUNT PRIMARY'
						{
							TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
							object duplACNO = Connect.Getsqlvalue(TPITRMod1.strsql);
							if (string.Compare(duplACNO.ToString(), "") != 0)
							{
								msg = msg + "Bank A/C entered for Refund Details is also assign to Assessee.'" + duplACNO.ToString() + "'" + "\r\n";
							}
						}
					}
					//Added On 17-3-18

                    if (sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
                    {
                        // TotSal is rounded after each addition, not only at the end. Rows of
                        // 300000.4 and 200000.4 give 300000 and then 500000.
                        long TotSal = 0;
                        for (int row = 0; row <= sprTDS16AB_Sheet1.NonEmptyRowCount - 1; row++)
                        {
                            TotSal = Convert.ToInt64(Math.Round(TotSal + Conversion.Val(sprTDS16AB_Sheet1.Cells[row, 2].Value)));  // TOTAL  
                        }
                        double totSalary = Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text);
                        // The warning fires only when the salary head total is below the TDS
                        // total. A higher salary head total passes.
                        if(totSalary < TotSal)
                        {
                            msg = msg + "Total Salary in Salary head Rs. " + (Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)).ToString() + " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." + TotSal.ToString();
                        }
                    }

					// A return code starting with 12 while the new regime is set to No adds a
					// warning. This message is appended without a trailing line break.
					if (cboReturnCode.Text.StartsWith("12"))
                    {
                        if(string.Compare(cboNewTaxRegime.Text, "No") == 0)
                        {
                            msg = msg + "#.Old Tax Regime not applicable if Return filing after due date.";
                        }
                    }
                    if (string.Compare(msg, "") != 0)
					{
						MessageBox.Show(msg, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Warning);
					}

					// Only the success path resets the cursor. Early returns leave it unchanged.
					this.Cursor = Cursors.Default;
				}
			}
		}

		/// <summary>
		/// Runs the same validation as JSON generation but with mode 0, without writing a file.
		/// </summary>
		private void PicValidateData_Click(object sender, EventArgs e)
		{
			CheckJsonFileForValidation(0);
		}

		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
		}

		private void PicGenerateJson_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
		}

		private void PicImportJson_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
		}

		private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
		}

		private void PicPreview_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
		}

		private void PicPrint_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicPrint, "Print [F9]");
		}

		private void PicSave_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
		}

		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
		}

		private void picValidateJson_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
		}

		/// <summary>
		/// A validation row whose column 1 tag is non-empty jumps to its field. ITRTab.SelectTab is
		/// called through reflection with the column 0 tag as the tab argument. The column 1 tag is
		/// then used as a control name, found by a recursive search of all child controls and given
		/// focus.
		/// </summary>
		private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
			if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
			{
				ITRTab.GetType().InvokeMember("SelectTab",
						System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.InvokeMethod,
						null, ITRTab, new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag });

                Control ctrlITR = new Control();
                ctrlITR = this.Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault();

                ctrlITR.Focus();
            }
		}

		/// <summary>
		/// Moving past the last cell with the advance key appends a row to the bank sheet, so the
		/// user can keep typing new accounts.
		/// </summary>
		private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSchBA_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// When ChkuploadITR is ticked, the online upload form is shown and brought to front, and
		/// no login runs. Otherwise the bwDitLogin work runs on a new BackgroundWorker, and its
		/// completion handler is called when it finishes.
		/// </summary>
		private void PicUploadReturn_Click(object sender, EventArgs e)
		{
			if (ChkuploadITR.Checked)
			{
				My.MyProject.Forms.frmOnlineUploadReturn.Show();
				My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
				return;
			}
			System.ComponentModel.BackgroundWorker bWorker = new System.ComponentModel.BackgroundWorker();
			bWorker.DoWork += bwDitLogin_DoWork;
			bWorker.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
			bWorker.RunWorkerAsync();
		}

		// SheetNO-5

		// ' 80G-A
		private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			for (int row = 0; row <= spr80GA_Sheet1.NonEmptyRowCount - 1; row++)
			{
				// Each running total is read back from its textbox with Val and added to the cell
				// value, then stored as text again. The textbox acts as the accumulator.
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[row, 7].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[row, 8].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[row, 9].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[row, 10].Value));
			}
		}

		/// <summary>
		/// Column 9 of the edited row is set to cash plus other. Entering 1000 cash and 500 other
		/// gives 1500, and the change handler then adds that 1500 into the total.
		/// </summary>
		private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 8].Value);
		}

		private void spr80GA_MouseDown(object sender, MouseEventArgs e)
		{
			// Records this grid as the target for the Preview and Print menus.
			TPITRMod1.activeSpread = spr80GA;
		}

		/// <summary>
		/// Previews the grid last clicked, with a header built from the assessee name, the
		/// assessment year and the Tag of the active control. Grids not listed in the switch do
		/// nothing.
		/// </summary>
		private void mnuPreview_Click(object sender, EventArgs e)      //Handles mnuPreview.Click
		{
			string REMARKS = null;
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			// The /n sequences are literal characters passed to PrintSpreadSheet, not C# newlines.
			// ActiveControl.Tag is joined through Operators.AddObject because Tag is an object.
			string headmsg = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n", this.ActiveControl.Tag), "/n"));
			switch (TPITRMod1.activeSpread.Name)
			{
				case "sprTDS16AB":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				case "sprTxPayment":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				case "sprTDS16A":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				case "spr80GA":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				// Sections B, C and D print only when their eligible total is above zero, so an
				// empty section prints no page.
				case "spr80GB":
					{
						if (Conversion.Val(txtELgAmtDonationB.Text) > 0)
						{
							REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						}
						break;
					}

				case "spr80GC":
					{
						if (Conversion.Val(txtELgAmtDonationC.Text) > 0)
						{
							REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						}
						break;
					}

				case "spr80GD":
					{
						if (Conversion.Val(txtELgAmtDonationD.Text) > 0)
						{
							REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						}
						break;
					}

				// The bank sheet prints only when it has rows, and REMARKS stays null, so no total
				// line is passed for it.
				case "sprSchBA":
					{
						if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}
			}
		}


		/// <summary>
		/// Follows the same steps as mnuPreview_Click: the same header, the same totals line for
		/// each grid and the same skip rules, and both call PrintSpreadSheet.
		/// </summary>
		private void mnuPrint_Click(object sender, EventArgs e)
		{
			string REMARKS = null;
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			string headmsg = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n", this.ActiveControl.Tag), "/n"));
			switch (TPITRMod1.activeSpread.Name)
			{
				case "sprTDS16AB":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				case "sprTxPayment":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				case "sprTDS16A":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				case "spr80GA":
					{
						REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}

				case "spr80GB":
					{
						if (Conversion.Val(txtELgAmtDonationB.Text) > 0)
						{
							REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						}
						break;
					}


				case "spr80GC":
					{
						if (Conversion.Val(txtELgAmtDonationC.Text) > 0)
						{
							REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						}
						break;
					}

				case "spr80GD":
					{
						if (Conversion.Val(txtELgAmtDonationD.Text) > 0)
						{
							REMARKS = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						}
						break;
					}

				case "sprSchBA":
					{
						if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, headmsg, REMARKS);
						break;
					}
			}
		}

		// 'SheetNO-3
		// ' tds16A
		private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
		{
			// Marks the 16A TDS grid as the sheet for Preview and Print, which then show
			// txtTotAmtClaimed as its total.
			TPITRMod1.activeSpread = sprTDS16A;
		}

		private void sprTDS16AB_MouseDown(object sender, MouseEventArgs e)
		{
			// Marks the salary TDS grid as the sheet for Preview and Print, which then show
			// txtTotTaxDeductedFrmSal as its total.
			TPITRMod1.activeSpread = sprTDS16AB;
		}
    }
}
