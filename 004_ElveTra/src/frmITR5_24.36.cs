/*
 * Keeps the ITR-5 form's grids and text boxes in step: each grid Change handler zeroes its total
 * boxes and re-sums chosen columns over the filled rows, and each TextChanged handler adds up
 * other boxes into a total box. Since assigning a box's Text raises its TextChanged event, one
 * edit can ripple through gross, net and special-rate totals into the set-off grid. Advance
 * handlers add a row when the user moves forward past the end of a grid, and MouseDown handlers
 * record the clicked grid in shared module state. The rest opens helper forms, launches a
 * companion program, fills auditor details from the database, saves to the computation and starts
 * an upload on a background thread.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Writes column 1 minus column 2 into column 3 on each filled row, while totalling columns
		/// 1 and 2 into the two boxes. Conversion.Val turns blank or non-numeric cells into 0, so a
		/// row holding 100 and blank gets 100 in column 3. With no filled rows the upper bound is
		/// -1 and both totals stay 0.
		/// </summary>
		private void sprSchICDS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSchICDSTotalNegative.Text = Conversions.ToString(0);
			txtSchICDSTotal.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprSchICDS_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 2].Value));
				txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 1].Value)));
				txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 2].Value)));
			}
			// The two totals are copied into column 4 of sprOI rows 2 and 3, so that grid shows
			// the same figures as the boxes.
			sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
			sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
		}

		/// <summary>
		/// Adds a row just after the last filled row, rather than raising RowCount as the other
		/// grids do.
		/// </summary>
		private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}
		}
		/// <summary>
		/// Column 7 is column 5 minus column 6 on each row; the income box sums column 7 and the
		/// TDS box sums column 8. Example: a row with 500 and 200 gives 300 in column 7, and 300
		/// goes into the income total.
		/// </summary>
		private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSchPTIIncome.Text = Conversions.ToString(0);
			txtSchPTITDS.Text = Conversions.ToString(0);
			txtExemptPass.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprPTI_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 6].Value));
				txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 8].Value)));

				// Column 7 counts toward the exempt total only when column 3 matches one of the
				// three strings exactly, letter case included.
				if (Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				}
			}
		}

		/// <summary>
		/// Storing this grid in TPITRMod1.activeSpread lets code that reads that shared field act
		/// on the grid last clicked.
		/// </summary>
		private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprPTI;
		}

		/// <summary>
		/// Fills the labels of the shared frmWebBrowser instance with DOB, the form number 5, the
		/// stored password, PAN and name before showing it.
		/// </summary>
		private void lblDITLogin_Click(object sender, System.EventArgs e)
		{

			ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(5);
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = txtOrgName.Text;
			// lblAudited is set to 1 only when the combo reads exactly "Yes"; if not, the label
			// keeps whatever value it already had.
			if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
			{
				ElveTra.My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
			}
			ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
			ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
		}

		private void lblChrome_Click(object sender, System.EventArgs e)
		{

			// BackgroundWorker runs DoWork on a thread-pool thread, so the form keeps handling
			// input while the upload runs.
			System.ComponentModel.BackgroundWorker bwDitLogin = new System.ComponentModel.BackgroundWorker();

			bwDitLogin.DoWork += bwDitLogin_DoWork;
			bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
			bwDitLogin.RunWorkerAsync();
		}

		private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
		{

			// Builds the login object from shared assessee state and this form's PAN and password,
			// then asks it to upload the ITR file through Chrome.
			ElvaTec.clsLogin objTaxPayer = new ElvaTec.clsLogin();
			objTaxPayer.intAssesseeNo = TPITRMod1.intAssesseeNo;
			objTaxPayer.strAY = TPITRMod1.strAY;
			objTaxPayer.strPAN = txtPAN.Text;
			objTaxPayer.strPWD = strefilingPwd;
			objTaxPayer.strXMLFile = TPITRMod1.strITRFile;
			objTaxPayer.strWebBrowser = "Chrome";
			objTaxPayer.strITR = "ITR-5";
			objTaxPayer.strTask = "Upload";
			objTaxPayer.DIT_Upload_Return();
		}

		private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
		{
		}

		/// <summary>
		/// Total surcharge is the plain sum of the two surcharge boxes; Val makes a blank box count
		/// as 0.
		/// </summary>
		private void txtSurcharge_TextChanged(object sender, System.EventArgs e)
		{
			txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtSur25.Text));
		}

		private void sprSchICDS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{sprSchICDS_Sheet1.RowCount ++;}
		}

		private void sprSchICDS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchICDS;
		}

		/// <summary>
		/// Adds the row to the sprOtherExemptDetails sheet, the sheet that sprExempt_Change totals.
		/// </summary>
		private void sprExempt_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{sprOtherExemptDetails_Sheet1.RowCount ++;}
		}
		private void sprExempt_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = Conversions.ToString(0);
			// Sums column 2 of each filled row into the other-exempt-income box.
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[Conversions.ToInteger(myIndex), 2].Value)));
			}
		}

		private void picFin_Click(object sender, System.EventArgs e)
		{
			// Launches the companion program from the application folder with space-separated
			// arguments: the financial year, the assessee number, then Fin and D.
			Process.Start(Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");
		}
		private void txtTotalDeduction54B_TextChanged(object sender, System.EventArgs e)
		{
			// Adds the 54D, 54G, 54GA and 54EC totals; the 54EC total is filled by
			// sprCGDeduction54EC_Change.
			txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(txtTotalDeduction54EC.Text));
		}

		private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{spr80GGA_Sheet1.RowCount ++;}
		}
		/// <summary>
		/// Columns 6, 7, 8 and 9 of each filled row feed the cash, other-mode, donation and
		/// eligible totals, in that order.
		/// </summary>
		private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80RACash.Text = Conversions.ToString(0);
			txt80RADonation.Text = Conversions.ToString(0);
			txt80RAOthMode.Text = Conversions.ToString(0);
			txt80RAEligibleDon.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(spr80RA_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[Conversions.ToInteger(myIndex), 6].Value)));
				txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				txt80RADonation.Text = Conversions.ToString(Conversion.Val(txt80RADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[Conversions.ToInteger(myIndex), 8].Value)));
				txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[Conversions.ToInteger(myIndex), 9].Value)));
			}
		}
		/// <summary>
		/// Same pattern as the 80RA grid, but reading columns 7 to 10.
		/// </summary>
		private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(spr80GGA_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[Conversions.ToInteger(myIndex), 8].Value)));
				txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[Conversions.ToInteger(myIndex), 9].Value)));
				txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[Conversions.ToInteger(myIndex), 10].Value)));
			}
		}

		/// <summary>
		/// Row 61, column 4 of the STCG grid becomes a button whose caption is the typed amount,
		/// and the cell value holds that amount as a number.
		/// </summary>
		private void btnSTCG4_Click(object sender, System.EventArgs e)
		{
			FarPoint.Win.Spread.CellType.ButtonCellType myBtn = new FarPoint.Win.Spread.CellType.ButtonCellType();
			myBtn.Text = txtSTCGNotChargeableToTaxDTAA.Text;
			sprSTCG_Sheet1.Cells[61, 4].CellType = myBtn;
			sprSTCG_Sheet1.Cells[61, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
			pnlSTCG4.Visible = false;
			// Recomputes the STCG totals by calling the change handler directly with null
			// arguments, so that handler must not rely on its sender or event data.
			sprSTCG_Change(null, null);
		}

		private void btnBussMaster_Click(object sender, System.EventArgs e)
		{
			ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
			ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
		}
		private void spr80P_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{spr80P_Sheet1.RowCount ++;}
		}
		/// <summary>
		/// Totals column 2 into the total box and column 3 into the eligible-amount box.
		/// </summary>
		private void spr80P_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80PTotal.Text = Conversions.ToString(0);
			txt80PEligiAmt.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(spr80P_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				txt80PTotal.Text = Conversions.ToString(Conversion.Val(txt80PTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80P_Sheet1.Cells[Conversions.ToInteger(myIndex), 2].Value)));
				txt80PEligiAmt.Text = Conversions.ToString(Conversion.Val(txt80PEligiAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80P_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Value)));
			}
		}

		private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Starts from an empty string instead of 0; Val("") is 0, so sums come out the same,
			// but with no filled rows the box stays blank.
			txtTotalDeduction54EC.Text = "";
			for (int i = 0; i <= sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));
			}
		}
		private void sprDeduct9_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{sprDeduct9_Sheet1.RowCount ++;}
		}
		private void txtAuditorName_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// The auditor name is escaped with MySqlHelper.EscapeString before being placed in the
			// quoted filter; the query text is also kept in TPITRMod1.strsql.
			TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtAuditorName.Text) + "'";
			System.Data.DataTable dtblSearch = Connect.GetTable(TPITRMod1.strsql);
			// Only the first matching row is used; with no match, the membership number, PAN and
			// firm-name boxes keep their current values.
			if (dtblSearch.Rows.Count > 0)
			{
				txtAuditorMembershipNo.Text = dtblSearch.Rows[0]["Col11"].ToString();
				mskAuditorPAN.Text = dtblSearch.Rows[0]["Col4"].ToString();
				txtAuditorNameProprietorshipFirm.Text = dtblSearch.Rows[0]["Col5"].ToString();
			}
		}

		private void chkAutoCalculatrDEM_CheckedChanged(object sender, System.EventArgs e)
		{
			if (chkAutoCalculatrDEM.Checked)
			{
				// The setting is stored as the text True or False under the key AutoCalculatrDEP.
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", true.ToString());
			}
			else
			{
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", false.ToString());
			}
		}

		private void btnSaveToComputation_Click(object sender, System.EventArgs e)
		{

			// During an ITR import the data is saved with no prompt and no confirmation message.
			if (TPITRMod1.blnImportITR)
			{
				clsSaveData objSave = new clsSaveData();
				objSave.SaveToDataBase("5");
				
				// lnAssNo is read only after SaveToDataBase has run, and it goes through ToString
				// and then ToLong, so it must hold a numeric value by then.
				SavePL_BS_DetailsinFin(Conversions.ToLong(objSave.lnAssNo.ToString()));
				
				objSave = null;
				return;
			}
			else
			{
				if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
				{
					clsSaveData objSave = new clsSaveData();
					objSave.SaveToDataBase("5");
					
					SavePL_BS_DetailsinFin(Conversions.ToLong(objSave.lnAssNo.ToString()));
					
					objSave = null;
					Interaction.MsgBox("Data Saved Successfully..",MsgBoxStyle.OkOnly);
				}
			}
		}
		private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Sums column 1 of each filled row, then adds the txtOS562XII amount once after the
			// loop.
			txtOSOthers.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprOSOther_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSOther_Sheet1.Cells[Conversions.ToInteger(myIndex), 1].Value)));
			}
			txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOS562XII.Text));
		}

		private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Sums column 1 of the special-rate grid into the special-rate income box.
			txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprOSSI_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1.Cells[Conversions.ToInteger(myIndex), 1].Value)));
			}
		}

		private void txtDividendsIncome_TextChanged(object sender, System.EventArgs e)
		{
			// Gross other income is the sum of five boxes; assigning it raises
			// txtOtherGrossIncome's TextChanged event.
			txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
		}
		private void txtOtherGrossIncome_TextChanged(object sender, System.EventArgs e)
		{
			// Evaluated left to right: gross minus the section 57 total, plus the 58 and 59
			// figures. Example: 1000 - 200 + 50 + 0 = 850.
			txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
		}

		private void txtOS68_TextChanged(object sender, System.EventArgs e)
		{
			// Adds the six OS68 to OS69D boxes into the 115BBE total.
			txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
		}
		private void txtWinningFromLotteries_TextChanged(object sender, System.EventArgs e)
		{
			// Special-rate total adds lotteries, 115BBJ winnings, the 115BBE total, the pass
			// income box and the special-rate grid total.
			txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningfromgame115BBJ.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text));
		}


		private void txtOtherIncomeOthSource_TextChanged(object sender, System.EventArgs e)
		{
			// A negative race-horse balance shows as 0. With the balance at 300 and other income
			// at 1000, the race-horse box shows 300 and other-source income becomes 1300. At -500
			// the race-horse box shows 0 and other-source income stays 1000.
			txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
			txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
		}
		private void txtIncomeFrmOthSrc_TextChanged(object sender, System.EventArgs e)
		{
			// A positive figure goes to other income and to row 11, column 1 of the set-off grid,
			// with loss set to 0. Zero or below clears both and records the loss as a positive
			// number, so -400 becomes a loss of 400.
			if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0)
			{
				txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
				sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
				txtOSLoss.Text = Conversions.ToString(0);
			}
			else
			{
				txtOtherIncome.Text = Conversions.ToString(0);
				txtOSLoss.Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
				sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = 0;
			}

			txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
			// Adds the special-rate total to the figure floored at 0. Example: special-rate 200
			// with income -400 gives 200, and with income 600 gives 800.
			txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
		}
		private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext) { sprOSOther_Sheet1.RowCount ++; }
		}
		private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext) {sprOSSI_Sheet1.RowCount++;}
		}


		private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext) { sprOS2_Sheet1.RowCount ++; }
		}

		private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{


			// The cell read is column 9 - 9, which is column 0; those values are summed into the
			// DTAA box.
			short i = 0;
			txtDTAA.Text = Conversions.ToString(0);
			for (i = 0; i <= Conversions.ToShort(unchecked(sprOS2_Sheet1.NonEmptyRowCount - 1)); i++)
			{
				txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[Conversions.ToInteger(i), 9 - 9].Value)));
			}
		}

		/// <summary>
		/// When a picked combo text in column 2 holds a hyphen, the trimmed part before the first
		/// hyphen stays in column 2 and the part after it moves to column 3. Example: "A - B" gives
		/// "A" and "B". With "X - Y - Z", column 3 gets "Y" and "Z" is dropped.
		/// </summary>
		private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{

			string strText = "";
			if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				strText = sprOS2_Sheet1.Cells[e.Row, 2].Text;
				sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strText, "-", -1, CompareMethod.Binary)[0]);
				sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strText, "-", -1, CompareMethod.Binary)[1]);
			}
		}


	}
}
