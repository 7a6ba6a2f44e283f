/*
 * Backs an ITR-6 return form: it reads the saved due date for the current assessee and assessment
 * year, tests whether a concessional-tax section is chosen, and owner-draws the tab headers. When
 * the return type changes, it picks the saved JSON file for that type or offers to refill from the
 * computation. ClearForm resets every grid and control before such a refill.
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY are shared keys: they select the database row and
 * also name the saved files, so they must be set before these methods run.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		private void FillITRDueDate()
		{
			// Single quotes in the assessment year are doubled so it stays a valid SQL literal.
			// The assessee number is numeric and goes in unquoted.
			TPITRMod1.strsql = string.Concat(new string[]
			{
				"Select * FROM InterestDetails WHERE AssesseeNo = ",
				Conversions.ToString(TPITRMod1.intAssesseeNo),
				" AND AY = '",
				(TPITRMod1.strAY ?? "").Replace("'", "''"),
				"' ;"
			});
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			// Only the first matching row is used. With no rows the combo keeps whatever text it
			// already had.
			if (table.Rows.Count >= 1)
			{
				// Both sides go through Conversions.ToDate, so a DueDate string that cannot be
				// parsed throws here. When the stored date equals the first hard-coded date, the
				// combo shows the second hard-coded date instead of the stored value.
				if (DateTime.Compare(Conversions.ToDate(table.Rows[0]["DueDate"].ToString()), Conversions.ToDate("15/11/2024")) == 0)
				{
					this.cboITRDueDate.Text = "31/10/2024";
					return;
				}
				this.cboITRDueDate.Text = table.Rows[0]["DueDate"].ToString();
			}
		}

		private bool Sec115BBA_115BABapp()
		{
			bool result;
			// The comparisons are ordinal and case-sensitive. Because they use non-short-circuit
			// "|", all four are always evaluated. The result is true if either combo holds exactly
			// "115BAA" or "115BAB".
			if (Operators.CompareString(this.cbo115BA.Text, "115BAA", false) == 0 | Operators.CompareString(this.cbo115BA.Text, "115BAB", false) == 0 | Operators.CompareString(this.cboSectionCurrAY.Text, "115BAB", false) == 0 | Operators.CompareString(this.cboSectionCurrAY.Text, "115BAA", false) == 0)
			{
				result = true;
			}
			else
			{
				result = false;
			}
			return result;
		}

		private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
		{
			TabControl tabControl = (TabControl)sender;
			Graphics graphics = e.Graphics;
			string text = tabControl.TabPages[e.Index].Text;
			SizeF sizeF = graphics.MeasureString(text, tabControl.Font);
			// x and y are used only for unselected tabs: text starts 6 pixels in and is vertically
			// centred by hand. For example, bounds top 2, height 20 and text height 13 give y = 2
			// + 3.5 = 5.5, which Math.Round makes 6.
			float x = (float)checked(e.Bounds.Left + 6);
			float y = (float)checked((int)Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2f)));
			// The selected tab is drawn in bold navy, left-aligned and centred in its bounds
			// through StringFormat. Other tabs use the form's font in black.
			if (tabControl.SelectedIndex == e.Index)
			{
				StringFormat stringFormat = new StringFormat();
				stringFormat.Alignment = StringAlignment.Near;
				stringFormat.LineAlignment = StringAlignment.Center;
				Font font = new Font(this.TabControl1.Font, FontStyle.Bold);
				e.Graphics.DrawString(this.TabControl1.TabPages[e.Index].Text, font, Brushes.Navy, e.Bounds, stringFormat);
				return;
			}
			graphics.DrawString(text, this.Font, Brushes.Black, x, y);
		}

		[MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			// All four paths share DBPath\ITR\ITR-6 followed by the assessee number and assessment
			// year. The revised, intimation and defective files add "R", "T" and "C". For example,
			// assessee 12 and year "2024-25" give "ITR-6 12 2024-25R" for the revised file.
			this.streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			this.streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			this.streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
			this.streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "C";
			// Nothing is loaded while blnLoadFormITR is true, so setting the combo during form
			// load does not trigger imports or prompts.
			if (!this.blnLoadFormITR)
			{
				if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
				{
					// A non-empty result from FileSystem.Dir means the saved file exists.
					// FillITRDetails runs before ImportFromJson so the JSON is applied on top of
					// freshly filled details.
					if (Operators.CompareString(FileSystem.Dir(this.streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						this.FillITRDetails();
						this.ImportFromJson(this.streReturnFileRevised);
						this.lblFillFrom.Text = "Filled from Saved Data";
						this.lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						// The user has agreed to lose the current data: the form is cleared first,
						// then refilled through the same handler as the fill-from-computation
						// picture.
						this.ClearForm();
						this.PicFillFrmComputation_Click(null, null);
					}
					else
					{
						this.lblFillFrom.Text = "Filled from Original Data";
						this.lblFillFrom.ForeColor = Color.Blue;
					}
					// The return code is set for revised and defective returns but not for
					// rectification. Receipt number and return date are copied from strAckNo and
					// strAckDate on every non-original branch, whichever data source was chosen.
					this.cboReturnCode.Text = "17-Revised Return-139(5)";
					this.txtReceiptNo.Text = this.strAckNo;
					this.mskRetDate.Text = this.strAckDate;
					return;
				}
				if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
				{
					// The rectification notice is shown every time this type is picked, before any
					// file check. Unlike the revised and defective cases, a loaded intimation file
					// is labelled in blue.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					this.txtAssesseeName.Focus();
					if (Operators.CompareString(FileSystem.Dir(this.streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						this.FillITRDetails();
						this.ImportFromJson(this.streReturnFileIntimation);
						this.lblFillFrom.Text = "Filled from Saved Data";
						this.lblFillFrom.ForeColor = Color.Blue;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						this.ClearForm();
						this.PicFillFrmComputation_Click(null, null);
					}
					else
					{
						this.lblFillFrom.Text = "Filled from Original Data";
						this.lblFillFrom.ForeColor = Color.Blue;
					}
					this.txtReceiptNo.Text = this.strAckNo;
					this.mskRetDate.Text = this.strAckDate;
					return;
				}
				if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(this.streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
					{
						this.FillITRDetails();
						this.ImportFromJson(this.streReturnFileDefective);
						this.lblFillFrom.Text = "Filled from Saved Data";
						this.lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						this.ClearForm();
						this.PicFillFrmComputation_Click(null, null);
					}
					else
					{
						this.lblFillFrom.Text = "Filled from Original Data";
						this.lblFillFrom.ForeColor = Color.Blue;
					}
					this.cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
					this.txtReceiptNo.Text = this.strAckNo;
					this.mskRetDate.Text = this.strAckDate;
					return;
				}
				// Any other return type is treated as original. Here the saved file is imported
				// without calling FillITRDetails first, and the user is not asked anything when no
				// file exists.
				if (Operators.CompareString(FileSystem.Dir(this.streReturnFile, FileAttribute.Normal), "", false) != 0)
				{
					this.ImportFromJson(this.streReturnFile);
					this.lblFillFrom.Text = "Filled from Saved Data";
					this.lblFillFrom.ForeColor = Color.Red;
					return;
				}
				this.lblFillFrom.Text = "Filled from Computation";
				this.lblFillFrom.ForeColor = Color.Blue;
			}
		}

		public frmITR6U_24()
		{
			// The event handlers are attached and every DataTable is created before
			// InitializeComponent runs.
			base.FormClosing += this.frmITR6_FormClosing;
			base.KeyDown += this.frmITR6_KeyDown;
			base.Load += this.frmITR6_Load;
			this.dtTaxDetails = new DataTable();
			this.strefilingPwd = "";
			this.blnBPSetOff = false;
			this.blnAutoCalculate = false;
			this.blnNonAck = false;
			this.bw = new BackgroundWorker();
			this.dtBS_OthReserve = new DataTable();
			this.dtLTCG_2a = new DataTable();
			this.dtLTCG_9dDed = new DataTable();
			this.dtSTCG_2a = new DataTable();
			this.dtLTCG_Improve = new DataTable();
			this.dtLTCG_DeemedInc = new DataTable();
			this.dtLTCG_Land = new DataTable();
			this.dtLTCG_LandDed = new DataTable();
			this.dtSTCG_DeemedCG = new DataTable();
			this.dtSTCG_6FDed = new DataTable();
			this.dtSTCG_LandDed = new DataTable();
			this.dtSTCG_Land = new DataTable();
			this.dtPL_TR_OOR = new DataTable();
			this.dtPL_TR_ODE = new DataTable();
			this.dtPL_AOI = new DataTable();
			this.dtPL_OthEx = new DataTable();
			this.dtPL_BadD = new DataTable();
			this.dtPL_OthBadD = new DataTable();
			this.dtPL_44AE = new DataTable();
			this.dtBP_Exempt = new DataTable();
			this.dtBP_IncCredited = new DataTable();
			this.dtPLIAS_TR_OOR = new DataTable();
			this.dtPLIAS_TR_ODE = new DataTable();
			this.dtPLIAS_AOI = new DataTable();
			this.dtPLIAS_OthEx = new DataTable();
			this.dtPLIAS_BadD = new DataTable();
			this.dtPLIAS_OthBadD = new DataTable();
			this.dtPLIAS_44AE = new DataTable();
			this.dtPLIAS_ItemsNotRecls = new DataTable();
			this.dtPLIAS_ItemsRecls = new DataTable();
			this.dtOL_Sale = new DataTable();
			this.dtOL_RecOth = new DataTable();
			this.dtOL_Payment = new DataTable();
			this.intM = 0;
			InitializeState();
			this.InitializeComponent();
		}

		private void ClearForm()
		{
			// FillITRDetails runs before the grids are wiped, and nothing after this point
			// restores what it filled.
			FillITRDetails();
			// The checked context makes integer overflow in the index arithmetic below throw
			// instead of wrapping.
			checked
			{
				foreach (TabPage page in this.TabControl1.TabPages)
				{
					TabPage tabPage = page;
					foreach (object control in tabPage.Controls)
					{
						object obj = RuntimeHelpers.GetObjectValue(control);
						// Only FpSpread controls placed directly on a tab page are handled. Grids
						// nested inside panels or group boxes are not reached by this loop.
						if (obj is FpSpread)
						{
							FpSpread fpSpread = (FpSpread)obj;
							short num = 0;
							short num2 = 0;
							string name = ((FpSpread)obj).Name;
							// num is the first column to clear and num2 the first row, which
							// leaves header rows and label columns intact. For example,
							// sprLTCGLand keeps rows 0–1 and columns 0–3. The "continue" in the
							// last group skips those grids entirely and moves on to the next
							// control.
							switch (name)
							{
								case "sprHouseProperty":
								case "sprCurrYearSetoff":
								case "sprSetoffBfLosses":
								case "sprBfCfLosses":
								case "sprSetOffCY":
								case "sprOSAccruDtls":
								case "sprSchAlMobable":
								case "sprNatureOFCompany":
								case "sprDeduction35":
									num = 1;
									break;
								case "sprCGSetOffLOsses":
								case "sprDEP":
								case "sprDCG":
								case "sprSch80IA":
								case "sprSch80IB":
								case "sprMATC":
								case "sprOL":
									num = 2;
									break;
								case "spr80ICIE":
								case "sprSCHAMT":
									num = 3;
									break;
								case "sprSTCG":
								case "sprLTCG":
								case "sprOI":
								case "sprDDT":
								case "sprBBS":
								case "sprMAT":
									num = 4;
									break;
								case "sprLTCGLand":
								case "sprSTCGLand":
									num2 = 2;
									num = 4;
									break;
								case "sprSchBP":
									num = 5;
									break;
								case "sprBalanceSheet":
								case "sprPLAccount":
								case "sprDPM":
								case "sprDOA":
								case "sprManuAc":
								case "sprTrading":
								case "sprBPSetOff":
								case "spr_Trading_Ind":
								case "sprManu_Ac_Ind":
								case "sprIndPL":
									continue;
							}
							// A grid not named in the switch has all its rows dropped and is
							// rebuilt with two empty rows.
							if (num2 == 0 && num == 0)
							{
								fpSpread.ActiveSheet.RowCount = 0;
								fpSpread.ActiveSheet.RowCount = 2;
							}
							else
							{
								// The loop bounds come from NonEmptyRowCount and
								// NonEmptyColumnCount, so only the used area is visited. An empty
								// sheet gives -1, and the loops do not run.
								int num3 = fpSpread.ActiveSheet.NonEmptyRowCount - 1;
								for (int i = num2; i <= num3; i++)
								{
									int num4 = fpSpread.ActiveSheet.NonEmptyColumnCount - 1;
									for (int j = num; j <= num4; j++)
									{
										// Checkbox cells are set to unticked. Cells with a formula
										// keep it, so computed totals recalculate from the cleared
										// inputs.
										if (fpSpread.ActiveSheet.Cells[i, j].CellType is CheckBoxCellType)
										{
											fpSpread.ActiveSheet.Cells[i, j].Value = false;
										}
										if (Operators.CompareString(fpSpread.ActiveSheet.Cells[i, j].Formula, "", false) == 0)
										{
											fpSpread.ActiveSheet.Cells[i, j].Text = "";
										}
									}
								}
							}
						}
					}

					object obj2 = tabPage;
					// ClearControlText takes the page as a ref object, so the possibly replaced
					// value is cast back to a TabPage.
					TPITRMod1.ClearControlText(ref obj2);
					tabPage = (TabPage)obj2;
				}
				// The first cell of the sprSchUD sheet is put back to the current assessment year
				// after the general clearing.
				this.sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
				// The IAS details sheet is cut to zero rows and columns and rebuilt as 5 by 5, and
				// the VDA sheet gets five empty rows. The Deduct9 and STCG4 sheets clear only
				// their used range, with the final true argument.
				this.sprIASDetails_Sheet1.RowCount = 0;
				this.sprIASDetails_Sheet1.ColumnCount = 0;
				this.sprIASDetails_Sheet1.RowCount = 5;
				this.sprIASDetails_Sheet1.Columns.Count = 5;
				this.sprVDA_Sheet1.RowCount = 0;
				this.sprVDA_Sheet1.RowCount = 5;
				this.sprDeduct9_Sheet1.ClearRange(0, 0, this.sprDeduct9_Sheet1.NonEmptyRowCount, this.sprDeduct9_Sheet1.NonEmptyColumnCount, true);
				this.sprSTCG4_Sheet1.ClearRange(0, 0, this.sprSTCG4_Sheet1.NonEmptyRowCount, this.sprSTCG4_Sheet1.NonEmptyColumnCount, true);
				// These regime and turnover fields are cleared by hand after the page-wide
				// clearing.
				this.cboTurnOver.Text = "";
				this.cboSection115CurrAY.Text = "";
				this.cboSectionCurrAY.Text = "";
				this.txtSection115CurrAYRecNo.Text = "";
				this.mskSection115CurrAYDate.Text = "";
			}
		}
	}
}
