/*
 * Event handlers for one tax-return form, plus a Roman-numeral formatter. Mouse-down handlers
 * record the clicked grid in the shared TPITRMod1.activeSpread, and Advance handlers add a row
 * when the user moves past the last cell. Enter and Leave handlers double and then halve a grid's
 * height. Change handlers recompute totals from the non-empty grid rows into text boxes or into
 * cells of other grids, often using the text boxes themselves as running accumulators that are
 * re-parsed with Conversion.Val. Other handlers set tooltips, open forms, documents or an external
 * program, and start the return upload either through another form or on a BackgroundWorker.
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
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Each grid's MouseDown stores that grid in the shared TPITRMod1.activeSpread, replacing
        /// whichever grid was stored before, so the last-clicked grid is the one held there.
        /// </summary>
        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprTDS16_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16;
        }

        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDS16A;
		}

		private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDS26QB;
		}

		private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTenantDetails;
		}

		private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchdFSI;
		}

		/// <summary>
		/// AdvanceNext is true when the user moves forward past the last cell. Adding one row then
		/// lets entry continue without a separate add-row command; the checked block makes an
		/// overflowing RowCount throw instead of wrapping.
		/// </summary>
		private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprSchBA_Sheet1.RowCount++;
				}
			}
		}

		/// <summary>
		/// A new BackgroundWorker is built on each click. The worker's handlers are attached only
		/// on the unchecked branch, just before RunWorkerAsync, so each run has exactly one DoWork
		/// and one completion subscription.
		/// </summary>
		private void PicUploadReturn_Click(object sender, EventArgs e)
		{
			var bwDitLogin = new BackgroundWorker();
			
			// ChkuploadITR.Checked is compared as an object to true. When checked, the upload goes
			// through frmOnlineUploadReturn instead of the background login.
			if (Operators.ConditionalCompareObjectEqual(ChkuploadITR.Checked, true, false))
			{
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
				My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();

            }
			else
			{
				bwDitLogin.DoWork += bwDitLogin_DoWork;
				bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
				bwDitLogin.RunWorkerAsync();
			}
		}

		private void txtRefund_TextChanged(object sender, EventArgs e)
		{
			// The typed text is parsed with Val, so non-numeric text counts as 0, then passed
			// through RoundNumberToNearest10 and rounded to a whole number. Assigning Text inside
			// its own TextChanged raises the event again whenever the new text differs.
			txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
		}

		private void txtTaxPayable_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
		}

		/// <summary>
		/// The MouseEnter handlers below each attach a fixed tooltip naming the action and its
		/// function-key shortcut. The save tooltip also embeds the current TPITRMod1.DBPath with an
		/// ITR subfolder.
		/// </summary>
		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
		}

		private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicGenerateXML, "Generate Json [F6]");
		}

		private void PicImportXML_MouseEnter(object sender, EventArgs e)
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
			ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
		}

		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
		}

		private void picValidateXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(picValidateXML, "Validate Json File with Json Validator [F7]");
		}

		private void sprDEP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			if (blnAutoCalculate)
			{
				sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[13, 2].Value);
			}
		}

		/// <summary>
		/// Builds a Roman numeral from n, using upper-case letters when bytCase is 1 and lower-case
		/// otherwise. Zero returns "0", and a negative n gets a leading minus sign. Math.Abs throws
		/// OverflowException for int.MinValue.
		/// </summary>
		private string FormatRoman(int n, byte bytCase)
		{
			string argS;
			if (n == 0)
			{
				argS = "0";
			}
			else
			{
				string C;
				if (bytCase == 1)
				{
					// Letters are ordered unit, five, ten per decade, so the unit letter of each
					// decade sits at odd 1-based positions 1, 3 and 5 for Strings.Mid.
					C = "IVXLCDM";
				}
				else
				{
					C = "ivxlcdm";
				}

				int n1 = Math.Abs(n);
				string s = "";
				// Three passes handle the units, tens and hundreds digits, with i pointing at that
				// decade's unit letter. For 1994: 4 gives "IV", 9 tens gives "XC"+"IV", and 9
				// hundreds gives "CM"+"XCIV". The thousands left in n1 (1) then become one leading
				// M, giving "MCMXCIV".
				for (int i = 1; i <= 5; i += 2)
				{
					int dig = (byte)(n1 % 10);
					n1 /= 10;
					switch (dig)
					{
						case 0:
						case 1:
						case 2:
						case 3:
						{
							// For digits 0 to 3, PadLeft adds exactly dig copies of the unit
							// letter in front of the lower-order part already built. For example,
							// 3 in the units gives "III".
							s = s.PadLeft(checked(dig + Strings.Len(s)), Conversions.ToChar(Strings.Mid(C, i, 1)));
							break;
						}
						case 4:
						{
							s = Strings.Mid(C, i, 2) + s;
							break;
						}
						case 5:
						case 6:
						case 7:
						case 8:
						{
							// For digits 5 to 8, dig-5 unit letters are padded on the left, then
							// the five-letter is put in front. For example, 7 in the tens gives
							// "L"+"XX" = "LXX".
							s = checked(Strings.Mid(C, i + 1, 1) + s.PadLeft(dig - 5 + Strings.Len(s), Conversions.ToChar(Strings.Mid(C, i, 1))));
							break;
						}

						case 9:
						{
							s = Strings.Mid(C, i, 1) + Strings.Mid(C, i + 2, 1) + s;
							break;
						}
					}
				}

				// After three digits, n1 holds the thousands count, written as that many leading
				// M's. 3000 gives "MMM", and a very large n gives a very long string.
				s = s.PadLeft(checked(n1 + Strings.Len(s)), 'M');
				if (n < 0)
				{
					s = "-" + s;
				}
	
				argS = s;
			}

			return argS;
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{
		}

		private void lblDSCUseManual_Click(object sender, EventArgs e)
		{
			// Hands a fixed document address to Process.Start, which opens it with the system's
			// default handler.
			Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
		}

		private void Label112_Click(object sender, EventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-05/CBDT_e-Filing_ITR%203_Validation%20Rules_V%201.0.pdf#");
		}

		/// <summary>
		/// Doubles the control's height and raises it above overlapping controls. MinimisedSprad
		/// halves it again, so each Enter must be paired with a Leave to return the grid to its
		/// original height. An odd height such as 101 becomes 202 and then returns to 101.
		/// </summary>
		private void MaximiseSpread(System.Windows.Forms.Control sprActiveCintrol)
		{
			sprActiveCintrol.Height = Conversions.ToInteger(Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2.0));
			sprActiveCintrol.BringToFront();
		}

		private void MinimisedSprad(System.Windows.Forms.Control sprActiveCintrol)
		{
			sprActiveCintrol.Height = Conversions.ToInteger(Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2.0));
		}

		/// <summary>
		/// Each pair of Enter and Leave handlers below enlarges its grid while it has focus and
		/// shrinks it back when focus leaves.
		/// </summary>
		private void sprSchITR2FAA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FAA);
		}

		private void sprSchITR2FAA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FAA);
		}

		private void sprEIagri_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprEIagri_Sheet1.RowCount++;
				}
			}
		}

		private void sprEIagri_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprEIagri);
		}

		private void sprEIagri_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprEIagri);
		}

		private void sprITR2SchFAB_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAB);
		}

		private void sprITR2SchFAB_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAB);
		}

		private void sprITR2SchFAC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAC);
		}

		private void sprITR2SchFAC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAC);
		}

		private void sprITR2SchFAD_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAD);
		}

		private void sprITR2SchFAD_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAD);
		}

		private void sprITR2SchFAE_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAE);
		}

		private void sprITR2SchFAE_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAE);
		}

		private void sprITR2SchFAF_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAF);
		}

		private void sprITR2SchFAF_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAF);
		}

		private void sprSchBA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchBA);
		}

		private void sprSchBA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchBA);
		}

		private void sprUnlisted_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprUnlisted);
		}

		private void sprUnlisted_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprUnlisted);
		}

		private void sprImmovableAsset_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprImmovableAsset);
		}

		private void sprImmovableAsset_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprImmovableAsset);
		}

		private void sprAOPDetails_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprAOPDetails);
		}

		private void sprAOPDetails_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprAOPDetails);
		}

		private void sprITR2SchFAG_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAG);
		}

		private void sprITR2SchFAG_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAG);
		}

		private void sprSchITR2FA2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA2);
		}

		private void sprSchITR2FA2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA2);
		}

		private void sprSchITR2FA3_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA3);
		}

		private void sprSchITR2FA3_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA3);
		}

		private void sprSchITR2FA4_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA4);
		}

		private void sprSchITR2FA4_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA4);
		}

		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOSOther);
		}

		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOSOther);
		}

		private void sprOS2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOS2);
		}

		private void sprOS2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOS2);
		}

		private void sprOSSI_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOSSI);
		}

		private void sprOSSI_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOSSI);
		}

		private void sprOSPTI_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOSPTI);
		}

		private void sprOSPTI_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOSPTI);
		}

		private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// Unlike the RowCount++ handlers, this inserts one row at index NonEmptyRowCount,
				// just after the last row holding data.
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}
		}

		/// <summary>
		/// Zeroes the three totals, then walks every non-empty row. Column 7 is set to column 5
		/// minus column 6, for example 1000 - 200 = 800. That result is added to the income total,
		/// and column 8 is added to the TDS total.
		/// </summary>
		private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSchPTIIncome.Text = Conversions.ToString(0);
			txtSchPTITDS.Text = Conversions.ToString(0);
			txtExemptPass.Text = Conversions.ToString(0);
			// The counter is a short under checked arithmetic, so more than 32767 non-empty rows
			// throws OverflowException. With no non-empty rows, lastRow is -1 and the totals stay
			// 0.
			for (short i = 0, lastRow = checked((short)(sprPTI_Sheet1.NonEmptyRowCount - 1)); i <= lastRow; i = checked((short)(i + 1)))
			{
				sprPTI_Sheet1.Cells[i, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[i, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[i, 6].Value);
				txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
				txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 8].Value));
				// Only rows whose column 3 text matches one of the three codes exactly, using a
				// case-sensitive binary comparison, add their column 7 amount to the exempt total.
				if (Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
				}
			}
		}

		private void sprPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprPTI;
		}

		private void sprSchICDS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprSchICDS_Sheet1.RowCount++;
				}
			}
		}

		/// <summary>
		/// Writes column 1 minus column 2 into column 3 for each non-empty row. Columns 1 and 2 are
		/// summed separately into xp and xn rather than netted.
		/// </summary>
		private void sprSchICDS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSchICDSTotalNegative.Text = Conversions.ToString(0);
			txtSchICDSTotal.Text = Conversions.ToString(0);
			double xp = 0.0;
			double xn = 0.0;
			for (short i = 0, lastRow = checked((short)(sprSchICDS_Sheet1.NonEmptyRowCount - 1)); i <= lastRow; i = checked((short)(i + 1)))
			{
				sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value));
				xp += Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value);
				xn += Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value);
			}
			txtSchICDSTotal.Text = Conversions.ToString(xp);
			txtSchICDSTotalNegative.Text = Conversions.ToString(xn);
			// The two totals are copied into rows 2 and 3, column 4 of sprOI, so that grid follows
			// every ICDS edit.
			sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
			sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
		}

		private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchICDS;
		}

		/// <summary>
		/// Fills frmWebBrowser's labels before showing it. The ITR label becomes 3 for status "HUF"
		/// and 4 otherwise, and the login user id is the PAN.
		/// </summary>
		private void lblDITLogin_Click(object sender, EventArgs e)
		{
			My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
			if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
			{
				My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
			}
			else
			{
				My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
			}
			My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
			My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
			My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
			// lblAudited is set only when the answer is "Yes". Otherwise it keeps whatever text it
			// already had.
			if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
			{
				My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
			}

			
			My.MyProject.Forms.frmWebBrowser.Show();
			My.MyProject.Forms.frmWebBrowser.BringToFront();
		}

		/// <summary>
		/// Runs on the worker thread started by PicUploadReturn_Click. It fills an ElvaTec.clsLogin
		/// with the assessee, year, PAN, password and return file, fixes the browser, ITR type and
		/// task values, and then calls DIT_Upload_Return.
		/// </summary>
		private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
		{
			var clsLogin = new ElvaTec.clsLogin();

            clsLogin.intAssesseeNo = TPITRMod1.intAssesseeNo;
			clsLogin.strAY = TPITRMod1.strAY;
			clsLogin.strPAN = txtPAN.Text;
			clsLogin.strPWD = strefilingPwd;
			clsLogin.strXMLFile = TPITRMod1.strITRFile;
			clsLogin.strWebBrowser = "Chrome";
			clsLogin.strITR = "ITR-3";
			clsLogin.strTask = "Upload";
			clsLogin.DIT_Upload_Return();
		}

		private void sprImmovableAsset_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprImmovableAsset_Sheet1.RowCount++;
				}
			}
		}

		private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBankForeign;
		}

		private void picFin_Click(object sender, EventArgs e)
		{
			// The arguments are joined with spaces, so the launched program receives the financial
			// year, the assessee number, then "Fin" and "D" as separate tokens if none of them
			// contains spaces.
			Process.Start(Application.StartupPath + "\\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");
		}

		private void btnBussMaster_Click(object sender, EventArgs e)
		{
            My.MyProject.Forms.frmBusinessMasterCode.Show();
			My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
		}

		private void sprSTCG_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
		}

		/// <summary>
		/// The not-chargeable amount is the total minus the special-rate amount, for example 5000 -
		/// 1200 = 3800, and the special-rate amount is copied to the rate box. sprSTCG4_Change
		/// triggers this whenever it changes that box's text.
		/// </summary>
		private void txtSTCGSpecialRateIndiaDTAA_TextChanged(object sender, EventArgs e)
		{
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
			txtSTCGDTAARate.Text = txtSTCGSpecialRateIndiaDTAA.Text;
		}

		private void txtLTCGSpecialRateIndiaDTAA_TextChanged(object sender, EventArgs e)
		{
			txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
			txtLTCGDTAARate.Text = txtLTCGSpecialRateIndiaDTAA.Text;
		}

		/// <summary>
		/// Rebuilds three STCG totals from column 0 of each non-empty row. Every row adds to the
		/// overall total; "Yes" in column 6 adds to the not-chargeable total, and "No" with a
		/// column 9 value above 0 adds to the special-rate total.
		/// </summary>
		private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalSTCGDTAA.Text = Conversions.ToString(0);
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
			// Each assignment to txtSTCGSpecialRateIndiaDTAA that changes its text runs its
			// TextChanged handler. That handler rewrites txtSTCGNotChargeableToTaxDTAA as the
			// running total minus the special-rate amount.
			txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
			for (short i = 0, lastRow = checked((short)(sprSTCG4_Sheet1.NonEmptyRowCount - 1)); i <= lastRow; i = checked((short)(i + 1)))
			{
				txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
				if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
				{
					txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
				}
				else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[i, 9].Value, 0, false))))
				{
					txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
				}
			}
		}

		/// <summary>
		/// For each non-empty row, column 9 becomes the smaller of columns 5 and 8; for example,
		/// 500 and 300 gives 300. IIf evaluates both branches before choosing.
		/// </summary>
		private void sprDeduct9_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			double xTotalTTBRStcg = 0.0;
			for (short x9 = 0, lastRow = checked((short)(sprDeduct9_Sheet1.NonEmptyRowCount - 1)); x9 <= lastRow; x9 = checked((short)(x9 + 1)))
			{
				sprDeduct9_Sheet1.Cells[x9, 9].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprDeduct9_Sheet1.Cells[x9, 5].Value) > Conversion.Val(sprDeduct9_Sheet1.Cells[x9, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[x9, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[x9, 5].Value)));
				xTotalTTBRStcg += Conversion.Val(sprDeduct9_Sheet1.Cells[x9, 0].Value);
			}
			// Math.Round to 0 digits uses banker's rounding, so 2.5 becomes 2. The not-chargeable
			// amount is then recomputed from this rounded total.
			txtTotalLTCGDTAA.Text = Conversions.ToString(Math.Round(xTotalTTBRStcg, 0));
			txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
		}

		/// <summary>
		/// The Advance handlers for the deduction grids append one row on forward advance, the same
		/// as sprSchBA but without a checked block.
		/// </summary>
		private void sprCGDeduction54_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54B_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54B_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54D_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54EC_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54F_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54G_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54GA_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction115F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction115F_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The total is cleared to an empty string, which Val reads as 0. Column 4 of each
			// non-empty row is then added to it, re-parsing the text box on every pass.
			txtTotalDeduction54.Text = "";
			for (int x54 = 0, lastRow = checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1); x54 <= lastRow; x54 = checked(x54 + 1))
			{
				txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(sprCGDeduction54_Sheet1.Cells[x54, 4].Value));
			}
		}
	}
}
