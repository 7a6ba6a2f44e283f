/*
 * Event handlers for a tax-return entry form built from spreadsheet grids and text boxes. The
 * Advance handlers add a row when the user moves forward past a grid's last cell. The MouseDown
 * and MouseHover handlers record the current grid in the shared TPITRMod1.activeSpread field. The
 * Enter and Leave handlers enlarge and shrink grids, and the TextChanged and Change handlers
 * recompute derived amounts, some of which set other boxes and so fire further handlers.
 * GenerateJSon fills one return object through a fixed chain of schedule builders, serializes it
 * and writes it to the given file.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using File = System.IO.File;
using MsgBoxStyle = Microsoft.VisualBasic.MsgBoxStyle;
namespace ElveTra
{
	public partial class frmITR7_25 : Form
	{
		/// <summary>
		/// Not read by GenerateJSon, whose parameter of the same name hides this field inside that
		/// method.
		/// </summary>
		private string strFileName;
		/// <summary>
		/// Gates txtAggregateBTI17_TextChanged: while false, edits to that box do not trigger
		/// Applicability_PartBTIB1.
		/// </summary>
		private bool blnMMR;

		/// <summary>
		/// Grows the grid by one row when the user moves forward past its end, so typing can
		/// continue without a separate add-row step. The checked addition throws OverflowException
		/// rather than wrapping if RowCount is already int.MaxValue. Each Advance handler below
		/// follows the same pattern for its own sheet.
		/// </summary>
		private void sprDtlsEquityShareEndPrvYr_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprDtlsEquityShareEndPrvYr_Sheet = this.sprDtlsEquityShareEndPrvYr_Sheet1;
				SheetView obj = sprDtlsEquityShareEndPrvYr_Sheet;
				sprDtlsEquityShareEndPrvYr_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprSHDtlsAnyTimePrevYearUC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprSHDtlsAnyTimePrevYearUC_Sheet = this.sprSHDtlsAnyTimePrevYearUC_Sheet1;
				SheetView obj = sprSHDtlsAnyTimePrevYearUC_Sheet;
				sprSHDtlsAnyTimePrevYearUC_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprRegApprUnderITADtls_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprRegApprUnderITADtls_Sheet = this.sprRegApprUnderITADtls_Sheet1;
				SheetView obj = sprRegApprUnderITADtls_Sheet;
				sprRegApprUnderITADtls_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprRegApprUnderOthITADtls_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprRegApprUnderOthITADtls_Sheet = this.sprRegApprUnderOthITADtls_Sheet1;
				SheetView obj = sprRegApprUnderOthITADtls_Sheet;
				sprRegApprUnderOthITADtls_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprFirm_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprFirm_Sheet = this.sprFirm_Sheet1;
				SheetView obj = sprFirm_Sheet;
				sprFirm_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprUnlisted_Sheet = this.sprUnlisted_Sheet1;
				SheetView obj = sprUnlisted_Sheet;
				sprUnlisted_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprBankForeign_Sheet = this.sprBankForeign_Sheet1;
				SheetView obj = sprBankForeign_Sheet;
				sprBankForeign_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprSchduleIE3_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprSchduleIE3_Sheet = this.sprSchduleIE3_Sheet1;
				SheetView obj = sprSchduleIE3_Sheet;
				sprSchduleIE3_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprSchduleIE4_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprSchduleIE4_Sheet = this.sprSchduleIE4_Sheet1;
				SheetView obj = sprSchduleIE4_Sheet;
				sprSchduleIE4_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprOSOther_Sheet = this.sprOSOther_Sheet1;
				SheetView obj = sprOSOther_Sheet;
				sprOSOther_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprBusinessActivity_Sheet = this.sprBusinessActivity_Sheet1;
				SheetView obj = sprBusinessActivity_Sheet;
				sprBusinessActivity_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprITRDetails_Sheet = this.sprITRDetails_Sheet1;
				SheetView obj = sprITRDetails_Sheet;
				sprITRDetails_Sheet.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void btnSchAI_Click(object sender, EventArgs e)
		{
			// Adding the shared group box to TabPage11 moves it there from any previous parent,
			// because a WinForms control has only one parent.
			TabPage11.Controls.Add(grbITRDetails);
			 grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			// The tag is assigned before ITRDetailsSheet runs, so that call sees "AI_OthInc"
			// rather than a tag left by an earlier caller.
			ITRDetailsTag = "AI_OthInc";
			ITRDetailsSheet();
		}

		private void cboReturnFurnished_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Runs on every selection change and passes the displayed text, not the index.
			ListExemptionClaimed(cboReturnFurnished.Text);
		}

		private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
		{
			// Conversion.Val reads the leading number and yields 0 for blank or non-numeric text,
			// so "5000" gross with blank relief gives "5000". This handler runs only when the
			// gross box changes.
			txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
		}

		private void sprDtlsSHEndPreviousYearUC_MouseDown(object sender, MouseEventArgs e)
		{
			// Last grid clicked wins; other code reading activeSpread acts on whichever grid set
			// it most recently.
			TPITRMod1.activeSpread = sprDtlsSHEndPreviousYearUC;
		}

		private void sprDtlsEquityShareEndPrvYr_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsEquityShareEndPrvYr;
		}

		private void sprSHDtlsAnyTimePrevYearUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSHDtlsAnyTimePrevYearUC;
		}

		private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			// A picked combo entry of the form "code - description" is split into two cells. For
			// "12 - Shares", column 0 becomes "12" and column 1 "Shares". With more hyphens, as in
			// "A - B - C", only "B" reaches column 1 and "C" is dropped.
			if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
			// Focus moves to column 2 whether or not the text was split.
			sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
			sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
			sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprExmpIncomeUS1021_MouseHover(object sender, EventArgs e)
		{
			// Hovering is enough to change the active grid, without a click.
			TPITRMod1.activeSpread = sprExmpIncomeUS1021;
		}

		private void sprExmptIncomeUS1023C_MouseHover(object sender, EventArgs e)
		{
			TPITRMod1.activeSpread = sprExmptIncomeUS1023C;
		}

		private void txtFMVTotTrustInst_TextChanged(object sender, EventArgs e)
		{
			// Setting txtNetValAsst fires txtNetValAsst_TextChanged, which in turn recomputes
			// txtAccretedIncomeSection115TD.
			txtNetValAsst.Text = Conversions.ToString(Conversion.Val(txtFMVTotTrustInst.Text) - Conversion.Val(txtLessTotLiaTrustInst.Text));
		}

		private void txtFMVAsstAcqrdRfrdSec101_TextChanged(object sender, EventArgs e)
		{
			// Sums three fair-market-value boxes. Blank or non-numeric boxes count as 0, so "100",
			// "", "50" gives "150".
			txtFMVTotal.Text = Conversions.ToString(Conversion.Val(txtFMVAsstAcqrdRfrdSec101.Text) + Conversion.Val(txtFMVAsstAcqPeriodFromDateCrtn.Text) + Conversion.Val(txtFMVAsstTrnfsrdSec115TD2.Text));
		}

		private void txtNetValAsst_TextChanged(object sender, EventArgs e)
		{
			// Example: net value 1000, FMV total 300 and liability 200 give 1000 - 300 - 200 =
			// 500.
			txtAccretedIncomeSection115TD.Text = Conversions.ToString(Conversion.Val(txtNetValAsst.Text) - Conversion.Val(txtFMVTotal.Text) - Conversion.Val(txtLiabilityRespectofAsset4Above.Text));
		}

		private void txtAddIncPay115TDMarginalRate_TextChanged(object sender, EventArgs e)
		{
			txtAddIncIntstPayb.Text = Conversions.ToString(Conversion.Val(txtAddIncPay115TDMarginalRate.Text) + Conversion.Val(txtInterestPayable115TE.Text));
		}

		private void sprSchITR2FAA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FAA);
		}

		private void sprSchITR2FAA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FAA);
		}

		private void sprSchITR2FAb_Enter(object sender, EventArgs e)
		{
			// These Enter and Leave handlers act on sprITR2SchFAB.
			MaximiseSpread(sprITR2SchFAB);
		}

		private void sprSchITR2FAb_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAB);
		}

		private void sprSchITR2FAC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAC);
		}

		private void sprSchITR2FAC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAC);
		}

		private void sprSchITR2FAD_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAD);
		}

		private void sprSchITR2FAD_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAD);
		}

		private void sprSchITR2FAE_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAE);
		}

		private void sprSchITR2FAE_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAE);
		}

		private void sprSchITR2FAF_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAF);
		}

		private void sprSchITR2FAF_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAF);
		}

		private void sprSchITR2FAG_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAG);
		}

		private void sprSchITR2FAG_Leave(object sender, EventArgs e)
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

		private void sprOSPTI_Change(object sender, ChangeEventArgs e)
		{
			// Resets the total before re-summing, so each change recomputes from scratch instead
			// of adding to the old figure.
			txtOS_SI_PassIncome.Text = Conversions.ToString(0);
			// With no filled rows the count is 0, num becomes -1 and the loop is skipped, leaving
			// "0". The checked cast to short throws OverflowException once num exceeds 32767.
			short num = checked((short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1));
			for (short i = 0; i <= num; i = checked((short)(i + 1)))
			{
				// The running total passes back through the text box on every row. Column 1 values
				// such as 10, blank and 5 give 15.
				txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells[i, 1].Value)));
			}
		}

		private void sprSch115TDetail_Change(object sender, ChangeEventArgs e)
		{
			txtTaxIntstPaid.Text = Conversions.ToString(0);
			short num = checked((short)(sprSch115TDetail_Sheet1.NonEmptyRowCount - 1));
			for (short i = 0; i <= num; i = checked((short)(i + 1)))
			{
				// Same scheme as the pass-through total, summing column 4 into txtTaxIntstPaid.
				txtTaxIntstPaid.Text = Conversions.ToString(Conversion.Val(txtTaxIntstPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch115TDetail_Sheet1.Cells[i, 4].Value)));
			}
		}

		private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSSI;
		}

		private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSPTI;
		}

		private void sprOS2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOS2;
		}

		private void txtAggregateBTI17_TextChanged(object sender, EventArgs e)
		{
			if (blnMMR)
			{
				// Runs only while blnMMR is set.
				Applicability_PartBTIB1();
			}
		}

		/// <summary>
		/// Returns true only when blnSaveReturn is set. Otherwise the written file is handed to
		/// TPITRMod1.ConvertJSONToString with form number 7 and the method returns false.
		/// Exceptions from the builders or the file write propagate to the caller. The checked
		/// block makes any integer overflow inside it throw.
		/// </summary>
		private bool GenerateJSon(string strFileName)
		{
			checked
			{
				bool result2 = default(bool);
				ITR7_25MainJson root = new ITR7_25MainJson();
				root.ITR = new ITR7_25MainJson.ITRJson();
				root.ITR.ITR7 = new ITR7_25MainJson.ITR7Json();
				root.ITR.ITR7.CreationInfo = new ITR7_25MainJson.ITR7Json.CreationInfoJson();
				root.ITR.ITR7.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
				root.ITR.ITR7.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
				root.ITR.ITR7.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
				// Formats today's local date as year-month-day, for example 2025-07-31.
				root.ITR.ITR7.CreationInfo.JSONCreationDate = DateTime.Today.ToString("yyyy-MM-dd");
				// A blank or whitespace-only city box falls back to "Delhi"; otherwise the trimmed
				// text is used.
				if (Operators.CompareString(Strings.Trim(txtIntermediaryCity.Text), "", false) != 0)
				{
					root.ITR.ITR7.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
				}
				else
				{
					root.ITR.ITR7.CreationInfo.IntermediaryCity = "Delhi";
				}
				root.ITR.ITR7.CreationInfo.Digest = "-";
				root.ITR.ITR7.Form_ITR7 = new ITR7_25MainJson.ITR7Json.Form_ITR7Json();
				root.ITR.ITR7.Form_ITR7.FormName = "ITR-7";
				root.ITR.ITR7.Form_ITR7.Description = "Enter details of IT return form";
				// Keeps only the first four characters of the assessment year, so a value
				// beginning "2025-26" yields "2025".
				root.ITR.ITR7.Form_ITR7.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4);
				root.ITR.ITR7.Form_ITR7.SchemaVer = "Ver1.0";
				root.ITR.ITR7.Form_ITR7.FormVer = "Ver1.0";
				// Each builder takes this reference by ref and may replace the object. The final
				// instance is written back into root before serialization, so nothing a builder
				// assigns is lost.
				ITR7_25MainJson.ITR7Json itr7 = root.ITR.ITR7;
				GeneratePartA_GEN1(ref itr7);
				GeneratePartA_GEN2(ref itr7);
				GenerateSchedule_I_D_J(ref itr7);
				GeneratePatA_BS(ref itr7);
				GenerateSchedule_R(ref itr7);
				GenerateSchedule_LA_ET_VC(ref itr7);
				GenerateSchedule_AI_ER_EC(ref itr7);
				GenerateSchedule_A(ref itr7);
				GenerteScheduleIE_1_2_3_4(ref itr7);
				GenerteScheduleHP(ref itr7);
				GenerteScheduleCG(ref itr7);
				GenerateScheduleVDA(ref itr7);
				GenerateScheduleOS(ref itr7);
				GenerateScheduleOA(ref itr7);
				GenerateScheduleBP(ref itr7);
				GenerateScheduleCYLA(ref itr7);
				GenerateSchedulePTI(ref itr7);
				GenerateSchedule115TD_SI(ref itr7);
				GenerateSchedule115BBI(ref itr7);
				GenerateScheduleFSI(ref itr7);
				GenerateSchedule_TR1_FA(ref itr7);
				GenerateScheduleSH(ref itr7);
				GenerteScheduleBTI_BTII(ref itr7);
				GenerateSchedule_IT_TDS2_TDS3_TCS(ref itr7);
				// The builders run in this fixed order against the same object, and Verification
				// runs last.
				Verification(ref itr7);
				root.ITR.ITR7 = itr7;
				DoubleFormatConverter doubleFormatConverter = new DoubleFormatConverter();
				// The DoubleFormatConverter instance is passed to the serializer, which uses it
				// for the values it handles.
				string value = JsonConvert.SerializeObject(root, doubleFormatConverter);
				// WriteAllText creates the file or overwrites an existing one, so a previous
				// return at the same path is replaced.
				File.WriteAllText(strFileName, value);
				if (!blnSaveReturn)
				{
					// The file is written before this call, so ConvertJSONToString sees the
					// finished content.
					TPITRMod1.ConvertJSONToString(strFileName, 7);
				}
				else
				{
					result2 = true;
				}
				return result2;
			}
		}
	}
}
