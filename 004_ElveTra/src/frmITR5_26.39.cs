/*
 * Event handlers for one part of the form: spreadsheet Change handlers rebuild running totals by
 * zeroing a text box and re-summing every non-empty row, Advance handlers grow a sheet by one row
 * when the user moves past its end, and TextChanged handlers combine several text boxes into
 * derived totals. Amounts travel as text: each value is parsed with Val, added, and written back
 * with ToString, so text boxes act as accumulators and later handlers read earlier results from
 * them. Several results are pushed onward into other sheets (sprOI, sprCurrYearSetoff, sprSTCG) or
 * into shared module state such as TPITRMod1.activeSpread. The rest open other forms, start an
 * external program or a background upload, look up auditor details in the Master table, store a
 * setting, and save the return to the computation database.
 */
using System;
using System.ComponentModel;
using System.Data;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		/// <summary>
		/// Rebuilds the ICDS totals from scratch on every edit: each row up to the last non-empty
		/// one gets column 3 = column 1 minus column 2, while columns 1 and 2 are summed into the
		/// two totals. Example: rows (1000, 300) and (500, 0) give column 3 values 700 and 500, a
		/// total of 1500 and a negative total of 300.
		/// </summary>
		private void sprSchICDS_Change(object sender, ChangeEventArgs e)
		{
			this.txtSchICDSTotalNegative.Text = Conversions.ToString(0);
			this.txtSchICDSTotal.Text = Conversions.ToString(0);
			// A NonEmptyRowCount of 0 makes lastRow -1, so the loop is skipped and both totals
			// stay 0; a count above 32768 fails the checked cast to short with an
			// OverflowException.
			short lastRow = checked((short)(this.sprSchICDS_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.sprSchICDS_Sheet1.Cells[(int)row, 3].Value = Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 1].Value) - Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 2].Value);
				this.txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotal.Text) + Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 1].Value));
				this.txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotalNegative.Text) + Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 2].Value));
				checked
				{
					row += 1;
				}
			}
			// The totals are copied into sprOI column 4, rows 2 and 3, only after the loop, so
			// that sheet receives finished sums rather than partial ones.
			this.sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotal.Text));
			this.sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotalNegative.Text));
		}

		/// <summary>
		/// Advance fires when the user moves off the end of the sheet; moving forward inserts one
		/// blank row directly after the last non-empty row, whereas the other Advance handlers here
		/// append at the sheet's end by raising RowCount.
		/// </summary>
		private void sprPTI_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				this.sprPTI_Sheet1.AddRows(this.sprPTI_Sheet1.NonEmptyRowCount, 1);
			}
		}

		/// <summary>
		/// Column 7 of each row becomes column 5 minus column 6; income sums column 7, TDS sums
		/// column 8, and rows whose column 3 holds one of three listed codes also add column 7 to
		/// the exempt total. Example: a row with 800, 200 and 50 in columns 5, 6 and 8 and code
		/// Sec23FBB adds 600 to income, 50 to TDS and 600 to exempt.
		/// </summary>
		private void sprPTI_Change(object sender, ChangeEventArgs e)
		{
			this.txtSchPTIIncome.Text = Conversions.ToString(0);
			this.txtSchPTITDS.Text = Conversions.ToString(0);
			this.txtExemptPass.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.sprPTI_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.sprPTI_Sheet1.Cells[(int)row, 7].Value = Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 5].Value) - Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 6].Value);
				this.txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(this.txtSchPTIIncome.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 7].Value));
				this.txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(this.txtSchPTITDS.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 8].Value));
				// The comparisons are case-sensitive (false selects binary comparison) and joined
				// with the non-short-circuit |, so all three run; a code matching none leaves the
				// exempt total untouched.
				if (Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					this.txtExemptPass.Text = Conversions.ToString(Conversion.Val(this.txtExemptPass.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 7].Value));
				}
				checked
				{
					row += 1;
				}
			}
		}

		/// <summary>
		/// Records this sheet as the module-wide active spread on any mouse press, so code reading
		/// TPITRMod1.activeSpread later acts on the sheet the user last clicked.
		/// </summary>
		private void sprPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprPTI;
		}

		/// <summary>
		/// Fills labels on the shared frmWebBrowser instance with date of birth, form number 5, the
		/// stored e-filing password, the PAN as user ID and the name, before showing it.
		/// </summary>
		private void lblDITLogin_Click(object sender, EventArgs e)
		{
			My.MyProject.Forms.frmWebBrowser.lblDOB.Text = this.mskDOB.Text;
			My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(5);
			My.MyProject.Forms.frmWebBrowser.lblPWD.Text = this.strefilingPwd;
			My.MyProject.Forms.frmWebBrowser.lblUseID.Text = this.txtPAN.Text;
			My.MyProject.Forms.frmWebBrowser.lblName.Text = this.txtOrgName.Text;
			// lblAudited is set to 1 only when cboSec44ABabYesNo reads exactly Yes; otherwise the
			// label keeps whatever text it already held on the shared form.
			bool isAudited = Operators.CompareString(this.cboSec44ABabYesNo.Text, "Yes", false) == 0;
			if (isAudited)
			{
				My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
			}
			My.MyProject.Forms.frmWebBrowser.Show();
			My.MyProject.Forms.frmWebBrowser.BringToFront();
		}

		/// <summary>
		/// Each click creates a new BackgroundWorker, so the upload in bwDitLogin_DoWork runs off
		/// the UI thread and the form stays responsive; completion is routed to
		/// bwDitLogin_RunWorkerCompleted.
		/// </summary>
		private void lblChrome_Click(object sender, EventArgs e)
		{
			BackgroundWorker backgroundWorker = new BackgroundWorker();
			backgroundWorker.DoWork += this.bwDitLogin_DoWork;
			backgroundWorker.RunWorkerCompleted += this.bwDitLogin_RunWorkerCompleted;
			backgroundWorker.RunWorkerAsync();
		}

		/// <summary>
		/// Runs on a thread-pool thread: packs intAssesseeNo, strAY, the PAN, the password and
		/// strITRFile into an ElvaTec.clsLogin with browser Chrome, form ITR-5 and task Upload,
		/// then calls DIT_Upload_Return.
		/// </summary>
		private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
		{
			new ElvaTec.clsLogin
			{
				intAssesseeNo = TPITRMod1.intAssesseeNo,
				strAY = TPITRMod1.strAY,
				strPAN = this.txtPAN.Text,
				strPWD = this.strefilingPwd,
				strXMLFile = TPITRMod1.strITRFile,
				strWebBrowser = "Chrome",
				strITR = "ITR-5",
				strTask = "Upload"
			}.DIT_Upload_Return();
		}

		private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
		{
		}

		private void txtSurcharge_TextChanged(object sender, EventArgs e)
		{
			// Total surcharge is txtSurcharge plus txtSur25; blank or non-numeric text counts as 0
			// through Val.
			this.txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(this.txtSurcharge.Text) + Conversion.Val(this.txtSur25.Text));
		}

		/// <summary>
		/// Appends one row at the bottom when the user advances forward past the last cell.
		/// </summary>
		private void sprSchICDS_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sprSchICDS_Sheet = this.sprSchICDS_Sheet1;
				int rowCount = sprSchICDS_Sheet.RowCount;
				sprSchICDS_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchICDS;
		}

		/// <summary>
		/// Grows sprOtherExemptDetails_Sheet1, the sheet summed by sprExempt_Change.
		/// </summary>
		private void sprExempt_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet = this.sprOtherExemptDetails_Sheet1;
				int rowCount = sprOtherExemptDetails_Sheet.RowCount;
				sprOtherExemptDetails_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		/// <summary>
		/// Sums column 2 of every non-empty row into txtOtherExemptIncome, starting from 0 each
		/// time so cleared rows drop out of the total.
		/// </summary>
		private void sprExempt_Change(object sender, ChangeEventArgs e)
		{
			this.txtOtherExemptIncome.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherExemptIncome.Text) + Conversion.Val(this.sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Value));
				checked
				{
					row += 1;
				}
			}
		}

		private void picFin_Click(object sender, EventArgs e)
		{
			// Launches an executable in the application's startup folder with strFY, the assessee
			// number and the words Fin D as space-separated arguments; a value containing a space
			// would split into extra arguments.
			Process.Start(Application.StartupPath + "\\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");
		}

		private void txtTotalDeduction54B_TextChanged(object sender, EventArgs e)
		{
			// The claimed total is the sum of the 54D, 54G, 54GA and 54EC deduction boxes.
			this.txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeduction54D.Text) + Conversion.Val(this.txtTotalDeduction54G.Text) + Conversion.Val(this.txtTotalDeduction54GA.Text) + Conversion.Val(this.txtTotalDeduction54EC.Text));
		}

		private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView spr80GGA_Sheet = this.spr80GGA_Sheet1;
				int rowCount = spr80GGA_Sheet.RowCount;
				spr80GGA_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		/// <summary>
		/// Four totals are zeroed and rebuilt from columns 6 to 9: column 6 into cash, 7 into other
		/// mode, 8 into donation and 9 into eligible amount; the statements follow the column
		/// order, not the order the boxes are reset.
		/// </summary>
		private void spr80RA_Change(object sender, ChangeEventArgs e)
		{
			this.txt80RACash.Text = Conversions.ToString(0);
			this.txt80RADonation.Text = Conversions.ToString(0);
			this.txt80RAOthMode.Text = Conversions.ToString(0);
			this.txt80RAEligibleDon.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.spr80RA_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.txt80RACash.Text = Conversions.ToString(Conversion.Val(this.txt80RACash.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[(int)row, 6].Value));
				this.txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(this.txt80RAOthMode.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[(int)row, 7].Value));
				this.txt80RADonation.Text = Conversions.ToString(Conversion.Val(this.txt80RADonation.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[(int)row, 8].Value));
				this.txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(this.txt80RAEligibleDon.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[(int)row, 9].Value));
				checked
				{
					row += 1;
				}
			}
		}

		/// <summary>
		/// Same pattern as spr80RA_Change shifted one column right: column 7 cash, 8 other mode, 9
		/// donation, 10 eligible.
		/// </summary>
		private void spr80GGA_Change(object sender, ChangeEventArgs e)
		{
			this.txt80GGACash.Text = Conversions.ToString(0);
			this.txt80GGADonation.Text = Conversions.ToString(0);
			this.txt80GGAEligibleDon.Text = Conversions.ToString(0);
			this.txt80GGAOthMode.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.spr80GGA_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.txt80GGACash.Text = Conversions.ToString(Conversion.Val(this.txt80GGACash.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[(int)row, 7].Value));
				this.txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(this.txt80GGAOthMode.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[(int)row, 8].Value));
				this.txt80GGADonation.Text = Conversions.ToString(Conversion.Val(this.txt80GGADonation.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[(int)row, 9].Value));
				this.txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(this.txt80GGAEligibleDon.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[(int)row, 10].Value));
				checked
				{
					row += 1;
				}
			}
		}

		/// <summary>
		/// Turns sprSTCG cell (61, 4) into a button captioned with the entered text while its Value
		/// holds the parsed number, hides the entry panel, then reruns sprSTCG_Change with null
		/// sender and arguments, so that handler must not depend on them.
		/// </summary>
		private void btnSTCG4_Click(object sender, EventArgs e)
		{
			ButtonCellType buttonCellType = new ButtonCellType();
			buttonCellType.Text = this.txtSTCGNotChargeableToTaxDTAA.Text;
			this.sprSTCG_Sheet1.Cells[61, 4].CellType = buttonCellType;
			this.sprSTCG_Sheet1.Cells[61, 4].Value = Conversion.Val(this.txtSTCGNotChargeableToTaxDTAA.Text);
			this.pnlSTCG4.Visible = false;
			this.sprSTCG_Change(null, null);
		}

		private void btnBussMaster_Click(object sender, EventArgs e)
		{
			My.MyProject.Forms.frmBusinessMasterCode.Show();
			My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
		}

		private void spr80P_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView spr80P_Sheet = this.spr80P_Sheet1;
				int rowCount = spr80P_Sheet.RowCount;
				spr80P_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		/// <summary>
		/// Column 2 sums into the 80P total and column 3 into the eligible amount, rebuilt from 0
		/// on each edit.
		/// </summary>
		private void spr80P_Change(object sender, ChangeEventArgs e)
		{
			this.txt80PTotal.Text = Conversions.ToString(0);
			this.txt80PEligiAmt.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.spr80P_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.txt80PTotal.Text = Conversions.ToString(Conversion.Val(this.txt80PTotal.Text) + Conversion.Val(this.spr80P_Sheet1.Cells[(int)row, 2].Value));
				this.txt80PEligiAmt.Text = Conversions.ToString(Conversion.Val(this.txt80PEligiAmt.Text) + Conversion.Val(this.spr80P_Sheet1.Cells[(int)row, 3].Value));
				checked
				{
					row += 1;
				}
			}
		}

		/// <summary>
		/// Uses an int counter, so unlike the short loops elsewhere it has no 32768-row limit;
		/// column 3 of each non-empty row is summed into the 54EC total.
		/// </summary>
		private void sprCGDeduction54EC_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalDeduction54EC.Text = "";
			int lastRow = checked(this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
			int i = 0;
			while (i <= lastRow)
			{
				this.txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeduction54EC.Text) + Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
				checked
				{
					i++;
				}
			}
		}

		private void sprDeduct9_Advance1(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sprDeduct9_Sheet = this.sprDeduct9_Sheet1;
				int rowCount = sprDeduct9_Sheet.RowCount;
				sprDeduct9_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
		{
			// The query text is kept in the shared TPITRMod1.strsql; single quotes in the name are
			// doubled so the literal stays closed, e.g. A'B is sent as A''B.
			TPITRMod1.strsql = "SELECT * FROM Master WHERE Description = 'Auditor' AND Col17 = '" + this.txtAuditorName.Text.Replace("'", "''") + "'";
			DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			// Only the first matching row fills PAN (Col4) and firm name (Col5); with no match
			// both fields keep their previous text.
			bool hasRows = dataTable.Rows.Count > 0;
			if (hasRows)
			{
				this.mskAuditorPAN.Text = dataTable.Rows[0]["Col4"].ToString();
				this.txtAuditorNameProprietorshipFirm.Text = dataTable.Rows[0]["Col5"].ToString();
			}
		}

		private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
		{
			// Stores the state under the key AutoCalculatrDEP as the string True or False on every
			// change, programmatic ones included.
			bool @checked = this.chkAutoCalculatrDEM.Checked;
			if (@checked)
			{
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
			}
			else
			{
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
			}
		}

		/// <summary>
		/// Both paths call SaveToDataBase with "5" first, because SavePL_BS_DetailsinFin needs the
		/// lnAssNo that save produces, converted through its string form to long.
		/// </summary>
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			bool blnImportITR = TPITRMod1.blnImportITR;
			// An imported return (TPITRMod1.blnImportITR) is saved at once with no prompt and no
			// success message; otherwise the user must confirm replacing the existing computation
			// data.
			if (blnImportITR)
			{
				clsSaveData clsSaveData = new clsSaveData();
				clsSaveData.SaveToDataBase("5");
				this.SavePL_BS_DetailsinFin(Conversions.ToLong(clsSaveData.lnAssNo.ToString()));
				clsSaveData = null;
			}
			else
			{
				DialogResult dialogResult = MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
				bool confirmed = dialogResult == DialogResult.Yes;
				if (confirmed)
				{
					clsSaveData clsSaveData2 = new clsSaveData();
					clsSaveData2.SaveToDataBase("5");
					this.SavePL_BS_DetailsinFin(Conversions.ToLong(clsSaveData2.lnAssNo.ToString()));
					clsSaveData2 = null;
					Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
				}
			}
		}

		/// <summary>
		/// Sums column 1 of the non-empty rows, then adds txtOS562XII once after the loop. Example:
		/// rows 100 and 250 with txtOS562XII at 50 give 400.
		/// </summary>
		private void sprOSOther_Change(object sender, ChangeEventArgs e)
		{
			this.txtOSOthers.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.sprOSOther_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.txtOSOthers.Text = Conversions.ToString(Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(this.sprOSOther_Sheet1.Cells[(int)row, 1].Value));
				checked
				{
					row += 1;
				}
			}
			this.txtOSOthers.Text = Conversions.ToString(Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(this.txtOS562XII.Text));
		}

		private void sprOSSI_Change(object sender, ChangeEventArgs e)
		{
			// The special-rate total read by txtWinningFromLotteries_TextChanged is rebuilt here
			// from column 1 of sprOSSI.
			this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.sprOSSI_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.sprOSSI_Sheet1.Cells[(int)row, 1].Value));
				checked
				{
					row += 1;
				}
			}
		}

		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			// Other gross income is dividends plus interest plus rent plus txtTot562x plus the
			// txtOSOthers total from sprOSOther_Change.
			this.txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(this.txtDividendsIncome.Text) + Conversion.Val(this.txtInterestIncome.Text) + Conversion.Val(this.txtRentalIncome.Text) + Conversion.Val(this.txtTot562x.Text) + Conversion.Val(this.txtOSOthers.Text));
		}

		private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
		{
			// Example: gross 10000, txtTotalSec57 2000, txtOSDed58 300 and txtOSDed59 0 give 8300.
			this.txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(this.txtOtherGrossIncome.Text) - Conversion.Val(this.txtTotalSec57.Text) + Conversion.Val(this.txtOSDed58.Text) + Conversion.Val(this.txtOSDed59.Text));
		}

		private void txtOS68_TextChanged(object sender, EventArgs e)
		{
			// Adds the six boxes from txtOS68 to txtOS69D into txtOSTot115BBE, which the
			// special-income total below includes.
			this.txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(this.txtOS68.Text) + Conversion.Val(this.txtOS69.Text) + Conversion.Val(this.txtOS69A.Text) + Conversion.Val(this.txtOS69B.Text) + Conversion.Val(this.txtOS69C.Text) + Conversion.Val(this.txtOS69D.Text));
		}

		private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
		{
			// The special-income total combines both winnings boxes, the 115BBE total,
			// pass-through special income and the sprOSSI special-rate total.
			this.txtOSTotSI.Text = Conversions.ToString(Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(this.txtWinningfromgame115BBJ.Text) + Conversion.Val(this.txtOSTot115BBE.Text) + Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.txtIncChrgAtSpecialRate.Text));
		}

		private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
		{
			// A negative race-horse balance shows as 0 income, and only a positive balance is
			// added to txtOtherIncomeOthSource. Example: balance -500 with other income 1200 gives
			// 0 and 1200; balance 300 gives 300 and 1500. IIf evaluates both branches and returns
			// a boxed value, hence AddObject.
			this.txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text)));
			this.txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) > 0.0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text), 0)));
		}

		private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
		{
			// Splits the net other-source figure: a positive value becomes income and fills
			// set-off cell (11, 1) with the loss at 0; zero or negative zeroes income and the cell
			// and records the loss as its magnitude, e.g. -2000 gives a loss of 2000.
			bool isPositive = Conversion.Val(this.txtIncomeFrmOthSrc.Text) > 0.0;
			if (isPositive)
			{
				this.txtOtherIncome.Text = Conversions.ToString(Conversion.Val(this.txtIncomeFrmOthSrc.Text));
				this.sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(this.txtIncomeFrmOthSrc.Text);
				this.txtOSLoss.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtOtherIncome.Text = Conversions.ToString(0);
				this.txtOSLoss.Text = Conversions.ToString(-Conversion.Val(this.txtIncomeFrmOthSrc.Text));
				this.sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = 0;
			}
			this.txtIncSplRate.Text = Conversions.ToString(Conversion.Val(this.txtOSTotSI.Text));
			// The result is special income plus only the positive part of the net figure, e.g.
			// special 500 and net -2000 give 500; assigning it raises that box's TextChanged event
			// when the text differs.
			this.txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOSTotSI.Text), Interaction.IIf(Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(this.txtIncomeFrmOthSrc.Text))));
		}

		/// <summary>
		/// Appends one row to sprOSOther when the user advances past its end.
		/// </summary>
		private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sprOSOther_Sheet = this.sprOSOther_Sheet1;
				int rowCount = sprOSOther_Sheet.RowCount;
				sprOSOther_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		/// <summary>
		/// Appends one row to sprOSSI when the user advances past its end.
		/// </summary>
		private void sprOSSI_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sprOSSI_Sheet = this.sprOSSI_Sheet1;
				int rowCount = sprOSSI_Sheet.RowCount;
				sprOSSI_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		/// <summary>
		/// Appends one row to sprOS2 when the user advances past its end.
		/// </summary>
		private void sprOS2_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sprOS2_Sheet = this.sprOS2_Sheet1;
				int rowCount = sprOS2_Sheet.RowCount;
				sprOS2_Sheet.RowCount = checked(rowCount + 1);
			}
		}

		/// <summary>
		/// Sums column 0 of every non-empty row into txtDTAA, rebuilt from 0 on each edit.
		/// </summary>
		private void sprOS2_Change(object sender, ChangeEventArgs e)
		{
			this.txtDTAA.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.sprOS2_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.txtDTAA.Text = Conversions.ToString(Conversion.Val(this.txtDTAA.Text) + Conversion.Val(this.sprOS2_Sheet1.Cells[(int)row, 0].Value));
				checked
				{
					row += 1;
				}
			}
		}

		private void sprOS2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string cellText = "";
			// After the dropdown closes, a column-2 value such as "X1 - Alpha" is split: the
			// trimmed text before the first hyphen stays in column 2 and the text between the
			// first and second hyphen goes to column 3; anything after a second hyphen is dropped.
			// Text without a hyphen is left unchanged.
			bool hasSeparator = this.sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-");
			if (hasSeparator)
			{
				cellText = this.sprOS2_Sheet1.Cells[e.Row, 2].Text;
				this.sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(cellText, "-", -1, CompareMethod.Binary)[0]);
				this.sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(cellText, "-", -1, CompareMethod.Binary)[1]);
			}
		}
	}
}
