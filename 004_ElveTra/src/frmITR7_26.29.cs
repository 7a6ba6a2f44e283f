/*
 * Drives part of an ITR-7 return form: it picks which saved return file to load for the chosen
 * return type, and keeps derived totals in step as the user edits text boxes and spreadsheet
 * grids. It also passes the PAN, password and other details on for portal login and upload. Edits
 * flow through TextChanged handlers: one handler writes a total into another box, whose own
 * handler may recompute the next figure. Saved-file paths and the acknowledgement date are kept in
 * fields shared between handlers, and these are rebuilt on every return-type change.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
		/// <summary>
		/// While true, return-type changes only rebuild the file paths and then stop, so no dialogs
		/// or form fills run.
		/// </summary>
		private bool blnLoadFormITR;

		private string streReturnFile;

		private string streReturnFileRevised;

		private string streReturnFileDefective;

		private string streReturnFileIntimation;

		/// <summary>
		/// Copied into mskRetDate when the return type is Revised, Rectification or Defective.
		/// </summary>
		private string strAckDate;

		private string strefilingPwd;

		/// <summary>
		/// Each path is DBPath\ITR\ITR-7, the assessee number and strAY joined by spaces, with a
		/// suffix letter per variant. For assessee 5 the revised file ends in "5 " + strAY + "R".
		/// FileSystem.Dir returns an empty string when no file matches, so a non-empty result means
		/// saved data exists and is loaded. If there is none, the user may clear the form and
		/// refill it from the computation.
		/// </summary>
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			if (blnLoadFormITR)
			{
				return;
			}
			if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
			{
				if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised), "", false) != 0)
				{
					FillITRDetails("");
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
				{
					ClearForm();
					PicFillFrmComputation_Click(null, null);
				}
				else
				{
					lblFillFrom.Text = "Fill from Original Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				// Revised returns get return code 17 and defective returns get 18; rectification
				// and original returns leave the code as it is.
				cboReturnCode.Text = "17";
				mskRetDate.Text = strAckDate;
			}
			else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
			{
				TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
				txtAssesseeName.Focus();
				if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation), "", false) != 0)
				{
					FillITRDetails("");
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
				{
					ClearForm();
					PicFillFrmComputation_Click(null, null);
				}
				else
				{
					lblFillFrom.Text = "Fill from Original Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				mskRetDate.Text = strAckDate;
			}
			else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
			{
				if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective), "", false) != 0)
				{
					FillITRDetails("");
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
				{
					ClearForm();
					PicFillFrmComputation_Click(null, null);
				}
				else
				{
					lblFillFrom.Text = "Fill from Original Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				cboReturnCode.Text = "18";
				mskRetDate.Text = strAckDate;
			}
			else if (Operators.CompareString(FileSystem.Dir(streReturnFile), "", false) != 0)
			{
				lblFillFrom.Text = "Fill from Saved Data";
				lblFillFrom.ForeColor = Color.Red;
			}
			else
			{
				lblFillFrom.Text = "Fill from Computation";
				lblFillFrom.ForeColor = Color.Blue;
			}
		}

		/// <summary>
		/// Process.Start with a web address hands it to the shell, which opens it in the default
		/// browser; the next two handlers do the same.
		/// </summary>
		private void Label411_Click(object sender, EventArgs e)
		{
			Process.Start("http://downloads.example/temp/Instructions_ITR_7_AY_2019-20.pdf");
		}

		private void Label613_Click(object sender, EventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-07/Validations.pdf#");
		}

		private void lblDSCUseManual_Click(object sender, EventArgs e)
		{
			Process.Start("http://downloads.example/temp/ITR7_Checklist.pdf");
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// Advancing past the last cell inserts one blank row at index NonEmptyRowCount, which is
		/// just after the last row holding data.
		/// </summary>
		private void sprPTI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}
		}

		/// <summary>
		/// The three totals are reset to 0 first, so each change rebuilds them from every filled
		/// row. For each row, column 7 becomes column 5 minus column 6; with 1000 and 200 it holds
		/// 800. Column 7 is summed into the income total and column 8 into the TDS total. Rows
		/// whose column 3 reads one of the three listed section names are left out of pass-through
		/// income only. Conversion.Val reads blank or non-numeric cells as 0.
		/// </summary>
		private void sprPTI_Change(object sender, ChangeEventArgs e)
		{
			txtSchPTIIncome.Text = (0.0).ToString();
			txtSchPTITDS.Text = (0.0).ToString();
			txtPassThroughIncome.Text = (0.0).ToString();
			int num = sprPTI_Sheet1.NonEmptyRowCount - 1;
			checked
			{
				for (int i = 0; i <= num; i++)
				{
					sprPTI_Sheet1.Cells[i, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 6].Value));
					txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 7].Value)));
					txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 8].Value)));
					if (!(Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionCIncomeExmptDetails", false) == 0))
					{
						txtPassThroughIncome.Text = Conversions.ToString(Conversion.Val(txtPassThroughIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 7].Value)));
					}
				}
			}
		}

		private void sprPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprPTI;
		}

		/// <summary>
		/// Fills labels on the shared browser form with the date of birth, PAN, name and password.
		/// lblAudited is set to 1 only when audit is "Yes" and is left as it is otherwise.
		/// </summary>
		private void lblDITLogin_Click(object sender, EventArgs e)
		{
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = 3.ToString();
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = txtAssesseeName.Text;
			if (Operators.CompareString(cboAuditYesNo.Text, "Yes", false) == 0)
			{
				ElveTra.My.MyProject.Forms.frmWebBrowser.lblAudited.Text = 1.ToString();
			}
			ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
			ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
		}

		private void lblChrome_Click(object sender, EventArgs e)
		{
			BackgroundWorker backgroundWorker = new BackgroundWorker();
			backgroundWorker.DoWork += bwDitLogin_DoWork;
			backgroundWorker.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
			backgroundWorker.RunWorkerAsync();
		}

		/// <summary>
		/// Runs on the worker thread. It hands the assessee, year, PAN, password and ITR file path
		/// to clsLogin for a Chrome-based upload.
		/// </summary>
		private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
		{
			ElvaTec.clsLogin login = new ElvaTec.clsLogin();
			login.intAssesseeNo = TPITRMod1.intAssesseeNo;
			login.strAY = TPITRMod1.strAY;
			login.strPAN = txtPAN.Text;
			login.strPWD = strefilingPwd;
			login.strXMLFile = TPITRMod1.strITRFile;
			login.strWebBrowser = "Chrome";
			login.strITR = "ITR-7";
			login.strTask = "Upload";
			login.DIT_Upload_Return();
		}

		private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
		{
		}

		/// <summary>
		/// Gross income is the sum of house property, business, capital gains and other sources
		/// income. Assigning txtGrossIncome.Text raises its TextChanged event, which can trigger
		/// the handlers below in turn.
		/// </summary>
		private void txtHPIncome_TextChanged(object sender, EventArgs e)
		{
			txtGrossIncome.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtProfitGains.Text) + Conversion.Val(txtPartB1CGe.Text) + Conversion.Val(txtIncomFromOtherSources.Text));
		}

		/// <summary>
		/// The chargeable total is clamped at zero. For example, -500 in txt7Total plus 300 gross
		/// income gives -200, which is shown as 0.
		/// </summary>
		private void txtGrossIncome_TextChanged(object sender, EventArgs e)
		{
			txtIncChargbleTotal.Text = Conversions.ToString(Conversion.Val(txt7Total.Text) + Conversion.Val(txtGrossIncome.Text));
			if (Conversion.Val(txtIncChargbleTotal.Text) < 0.0)
			{
				txtIncChargbleTotal.Text = (0.0).ToString();
			}
		}

		/// <summary>
		/// Gross total income is the chargeable total minus the current-year loss, and this result
		/// is not clamped.
		/// </summary>
		private void txtIncChargbleTotal_TextChanged(object sender, EventArgs e)
		{
			txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtIncChargbleTotal.Text) - Conversion.Val(txtCurrentYearLoss.Text));
		}

		/// <summary>
		/// The checked block makes the increment throw OverflowException instead of wrapping at
		/// int.MaxValue.
		/// </summary>
		private void sprOtherAudit_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprOtherAudit_Sheet1.RowCount++;
				}
			}
		}

		private void sprMember_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprMember_Sheet1.RowCount++;
				}
			}
		}

		private void txtSchAIOthers_TextChanged(object sender, EventArgs e)
		{
			// Includes pass-through income from the PTI grid along with the eight Schedule AI
			// heads.
			txtSchAITotal.Text = Conversions.ToString(Conversion.Val(txtPassThroughIncome.Text) + Conversion.Val(txtSchAIMainObject.Text) + Conversion.Val(txtSchAIIncidental.Text) + Conversion.Val(txtSchAIRent.Text) + Conversion.Val(txtSchAICommission.Text) + Conversion.Val(txtSchAIDivident.Text) + Conversion.Val(txtSchAIInterest.Text) + Conversion.Val(txtSchAIOthers.Text) + Conversion.Val(txtSchAINetConsdrnTrnsfrCapAsst.Text));
		}

		private void txtGrantsReceivedFormGovt_TextChanged(object sender, EventArgs e)
		{
			txtOthCurpusTotal.Text = Conversions.ToString(Conversion.Val(txtGrantsReceivedFormGovt.Text) + Conversion.Val(txtGrantsReceivedFromCompanie.Text) + Conversion.Val(txtOtherDonation.Text) + Conversion.Val(txtSpecificGrants.Text));
		}

		/// <summary>
		/// Rows 15 and 29 behave the same, and other rows do nothing. Controls.Add moves
		/// grbITRDetails out of any earlier parent into TabPage22. The clicked cell's Tag is stored
		/// in ITRDetailsTag before ITRDetailsSheet is called.
		/// </summary>
		private void sprSchER_ButtonClicked(object sender, EditorNotifyEventArgs e)
		{
			if (e.Row == 15)
			{
				TabPage22.Controls.Add(grbITRDetails);
				grbITRDetails.BringToFront();
				grbITRDetails.Visible = true;
				ITRDetailsTag = Conversions.ToString(sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
				ITRDetailsSheet();
			}
			else if (e.Row == 29)
			{
				TabPage22.Controls.Add(grbITRDetails);
				grbITRDetails.BringToFront();
				grbITRDetails.Visible = true;
				ITRDetailsTag = Conversions.ToString(sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
				ITRDetailsSheet();
			}
		}

		private void txtAccumulatedAmount_TextChanged(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// Returns true when any registration row reads "12A/12AA/12AB" in column 0 and either the
		/// return is furnished under 139-4A or the claimed section starts with "23C". The last two
		/// tests do not depend on the row, so the loop only needs one matching row. An empty grid
		/// gives false.
		/// </summary>
		private bool CorpusFundExempt()
		{
			bool result = false;
			int num = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
			checked
			{
				for (int i = 0; i <= num; i++)
				{
					if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text, "12A/12AA/12AB", false) == 0 & (Operators.CompareString(cboReturnFurnished.Text, "139-4A", false) == 0 | cboSecExemptionClaimed.Text.StartsWith("23C")))
					{
						result = true;
					}
				}
				return result;
			}
		}

		/// <summary>
		/// Returns true when at least one registration row has a column 0 value other than
		/// "10(23AAA)" and "13B". If every row is one of those two, or the grid is empty, it
		/// returns false.
		/// </summary>
		private bool ScheduleVCExemption()
		{
			bool result = false;
			int num = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
			checked
			{
				for (int i = 0; i <= num; i++)
				{
					if (!(Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text, "10(23AAA)", false) == 0 | Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text, "13B", false) == 0))
					{
						result = true;
					}
				}
				return result;
			}
		}

		private void txtSurcharge25_TextChanged(object sender, EventArgs e)
		{
			txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtSurcharge25.Text));
		}

		/// <summary>
		/// Passing the value through Val normalises the text, so "12abc" is stored as "12" and
		/// blank text as "0".
		/// </summary>
		private void txtSchAITotal_TextChanged(object sender, EventArgs e)
		{
			txtPreYrAggrIncome.Text = Conversions.ToString(Conversion.Val(txtSchAITotal.Text));
		}
	}
}
