/*
 * Resets an ITR-2 entry form and loads it from a return JSON file. ClearForm empties the form's
 * spreadsheet grids and text controls, keeps the label rows and columns of grids that have them,
 * and then puts back the button cells and column captions that its own clearing loop blanked.
 * ImportFromJson deserializes the file into ITR2_25MainJson and passes that one object by ref to a
 * fixed sequence of schedule importers that fill the same sheets and controls. ImportFromJson then
 * runs the handlers of the TDS/TCS grids so their dependent results follow the imported rows.
 * ImportScheduleFSI_TR is one of those importers and fills the foreign-income and tax-relief
 * grids.
 */
using System;
using System.CodeDom.Compiler;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic.Logging;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf.Parsing;
using BriteRex.API21;
using Color = System.Drawing.Color;
using Point = System.Drawing.Point;

namespace ElveTra
{
	[DesignerGenerated()]
	public partial class frmITR2_25 : Form
	{
		/// <summary>
		/// Works in a fixed order: it first resets specific sheets, then sweeps every tab, then
		/// restores the fixed STCG/LTCG cells, and finally reloads the return details and defaults.
		/// </summary>
		private void ClearForm()
		{
			FpSpread loopForm;
			int loopRow;
			short loopRowStart;
			short loopCol;
			short loopColStart;
			object loopTabObject;
			FarPoint.Win.Spread.CellType.ButtonCellType btnCell;
			

			// Setting RowCount to 0 and then 1 drops every existing row and leaves one fresh empty
			// row for entry.
			spr80GGC_Sheet1.RowCount = 0;
			spr80GGC_Sheet1.RowCount = 1;
			spr80DD_Sheet1.RowCount = 0;
			spr80DD_Sheet1.RowCount = 1;
			spr80U_Sheet1.RowCount = 0;
			spr80U_Sheet1.RowCount = 1;
			// ClearRange with its last argument true clears only cell data over the used area
			// (NonEmptyRowCount by NonEmptyColumnCount), so the row count and cell formatting stay
			// as they are.
			sprInt80E_Sheet1.ClearRange(0, 0, sprInt80E_Sheet1.NonEmptyRowCount, sprInt80E_Sheet1.NonEmptyColumnCount, true);
			sprInt80EE_Sheet1.ClearRange(0, 0, sprInt80EE_Sheet1.NonEmptyRowCount, sprInt80EE_Sheet1.NonEmptyColumnCount, true);
			sprInt80EEA_Sheet1.ClearRange(0, 0, sprInt80EEA_Sheet1.NonEmptyRowCount, sprInt80EEA_Sheet1.NonEmptyColumnCount, true);
			sprInt80EEB_Sheet1.ClearRange(0, 0, sprInt80EEB_Sheet1.NonEmptyRowCount, sprInt80EEB_Sheet1.NonEmptyColumnCount, true);
			spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);
			sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
			spr80DHealthIns1a_Sheet1.ClearRange(0, 0, spr80DHealthIns1a_Sheet1.NonEmptyRowCount, spr80DHealthIns1a_Sheet1.NonEmptyColumnCount, true);
			spr80DHealthIns1b_Sheet1.ClearRange(0, 0, spr80DHealthIns1b_Sheet1.NonEmptyRowCount, spr80DHealthIns1b_Sheet1.NonEmptyColumnCount, true);
			spr80DHealthIns2a_Sheet1.ClearRange(0, 0, spr80DHealthIns2a_Sheet1.NonEmptyRowCount, spr80DHealthIns2a_Sheet1.NonEmptyColumnCount, true);
			spr80DHealthIns2b_Sheet1.ClearRange(0, 0, spr80DHealthIns2b_Sheet1.NonEmptyRowCount, spr80DHealthIns2b_Sheet1.NonEmptyColumnCount, true);
			sprVDA_Sheet1.ClearRange(0, 0, sprVDA_Sheet1.NonEmptyRowCount, sprVDA_Sheet1.NonEmptyColumnCount, true);
			sprsal171_Sheet1.RowCount=0;
			sprsal171_Sheet1.RowCount=1;
			sprSal172_Sheet1.RowCount = 0;
			sprSal172_Sheet1.RowCount = 1;
			sprSal173_Sheet1.RowCount = 0;
			sprSal173_Sheet1.RowCount = 1;
			sprSTCGBuyer_Sheet1.RowCount = 0;
			sprSTCGBuyer_Sheet1.RowCount = 1;
			sprLTCGBuyer_Sheet1.RowCount = 0;
			sprLTCGBuyer_Sheet1.RowCount = 1;
			sprSTCG1_Sheet1.RowCount = 0;
			sprSTCG1_Sheet1.RowCount = 1;
			// These two sheets are left with no rows at all, unlike the sheets above, which each
			// get one empty row back.
			sprSTCG2_Sheet1.RowCount = 0;
			sprDeduct8_Sheet1.RowCount = 0;
			sprITR2CoOwnerProp_Sheet1.RowCount = 0;
			sprITR2CoOwnerProp_Sheet1.RowCount = 1;
			sprTenantDetails_Sheet1.RowCount = 0;
			sprTenantDetails_Sheet1.RowCount = 1;
			sprLTCGDeduct1_Sheet1.RowCount = 0;
			sprLTCGDeduct1_Sheet1.RowCount = 1;
			cboNonResJuri.Text = "";
			txtNonResTIN.Text = "";
			txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";
			// Only controls placed directly on a tab page are examined here; a spread nested
			// inside a panel or group box on the tab is not reached by this loop.
			foreach (TabPage loopTab in TabControl1.TabPages)
			{
				foreach (object loopControl in loopTab.Controls)
				{
					if (loopControl is FpSpread)
					{
						loopForm = ((FarPoint.Win.Spread.FpSpread)loopControl);
						loopRowStart = 0;
						loopColStart = 0;
						// The switch sets, per grid, how many leading rows and columns hold labels
						// and must survive. For example, sprSTCGLand keeps rows 0–1 and columns
						// 0–3 and clears from row 2, column 4 onward. A null name maps to "" and
						// falls to default.
						switch (((FarPoint.Win.Spread.FpSpread)loopControl).Name ?? "")
						{
							case "sprHouseProperty":
							case "sprCurrYearSetoff":
							case "sprSetoffBfLosses":
							case "sprBfCfLosses":
								loopColStart = 1;
								break;
							case "sprCGSetOffLOsses":
								loopColStart = 2;
								break;
							case "sprSTCG":
							case "sprLTCG":
								loopColStart = 4;
								break;
							case "sprSchAL":
								loopColStart = 5;
								break;
							case "sprSchAL17":
								loopColStart = 1;
								break;
							case "sprSTCGLand":
							case "sprLTCGLand":
								loopRowStart = 2;
								loopColStart = 4;
								break;
							case "sprSetOffCY":
							case "sprOSAccruDtls":
								loopColStart = 1;
								break;
							// Cells (0,2) and (1,2) lie above the protected start row 3, so the
							// sweep would skip them; they are blanked explicitly here.
							case "sprITR2Sch5A":
								loopForm.ActiveSheet.Cells[0, 2].Text = "";
								loopForm.ActiveSheet.Cells[1, 2].Text = "";
								loopRowStart = 3;
								loopColStart = 2;
								break;
							case "sprSchAMTC":
								loopRowStart = 7;
								loopColStart = 1;
								break;
							case "sprHRACalculation":
								loopColStart = 1;
								break;
							case "sprESOP":
								loopColStart = 1;
								break;
							default:
								break;
						}
						// A grid with no protected region is treated as a pure data list and
						// rebuilt with two empty rows, which also discards any cell types or
						// formulas in it.
						if (loopRowStart == 0 & loopColStart == 0)
						{
							loopForm.ActiveSheet.RowCount = 0;
							loopForm.ActiveSheet.RowCount = 2;
						}
						else
						{
							// NonEmptyRowCount - 1 is the last used row index; on an empty sheet
							// it is -1, and the loop body does not run.
							int lastRow = loopForm.ActiveSheet.NonEmptyRowCount - 1;
							for (loopRow = loopRowStart; loopRow <= lastRow; loopRow++)
							{
								int lastCol = loopForm.ActiveSheet.NonEmptyColumnCount - 1;
								for (loopCol = loopColStart; loopCol <= lastCol; loopCol++)
								{
									// Checkbox cells are unchecked by setting their value to false
									// rather than by clearing their text.
									if (loopForm.ActiveSheet.Cells[loopRow, loopCol].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
									{
										loopForm.ActiveSheet.Cells[loopRow, loopCol].Value = false;
									}
										// Only cells without a formula are blanked, so formula
										// cells keep their formulas while their inputs are
										// emptied.
										if (Operators.CompareString(loopForm.ActiveSheet.Cells[loopRow, loopCol].Formula, "", false) == 0)
										{
												loopForm.ActiveSheet.Cells[loopRow, loopCol].Text = "";
										}
								}
							}
						}
					}
				}
				// ClearControlText takes an object by ref, and a foreach iteration variable cannot
				// be passed by ref, so the tab is first copied into loopTabObject.
				loopTabObject = loopTab;
				TPITRMod1.ClearControlText(ref loopTabObject);
			}

			// The sweep above starts at column 4 for sprSTCG and sprLTCG, so the "Details" buttons
			// and the column captions in columns 4 and 5 have been blanked and are written back
			// here. One ButtonCellType instance is shared by all four button cells, and each
			// button's value is reset to 0.
			btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
			btnCell.Text = "Details";
			sprSTCG_Sheet1.Cells[49, 4].CellType = btnCell;
			sprSTCG_Sheet1.Cells[49, 4].Value = 0;
			sprSTCG_Sheet1.Cells[57, 4].CellType = btnCell;
			sprSTCG_Sheet1.Cells[57, 4].Value = 0;
			sprLTCG_Sheet1.Cells[143, 4].CellType = btnCell;
			sprLTCG_Sheet1.Cells[143, 4].Value = 0;
			sprLTCG_Sheet1.Cells[156, 4].CellType = btnCell;
			sprLTCG_Sheet1.Cells[156, 4].Value = 0;
			sprSTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
			sprSTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[10, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[30, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[77, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[125, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[10, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[30, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[77, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[125, 5].Text = "where transfer is on or after 23rd July 2024";

			// The civil-code combo is reset to its second entry.
			cboCivilCode.SelectedIndex = 1;
			// Strings.Mid is 1-based, so this takes the first four characters of TPITRMod1.strAY.
			strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
			// The return details are refilled with an empty argument after clearing. The return
			// type is then defaulted to the first entry only if that refill left the combo text
			// empty.
			FillITRDetails("");
			if (Operators.CompareString(cboReturnType.Text, "", false) == 0)
			{
				cboReturnType.SelectedIndex = 0;
			}
		}
		/// <summary>
		/// The whole file is read into memory and deserialized in one step. File.ReadAllText throws
		/// on a missing or unreadable file, and malformed JSON makes JsonConvert throw; neither
		/// error is caught here.
		/// </summary>
		private void ImportFromJson(string strFileName)
		{
			BriteRex.API21.ITR2_25MainJson objJSon = new BriteRex.API21.ITR2_25MainJson();
			
			objJSon = JsonConvert.DeserializeObject<BriteRex.API21.ITR2_25MainJson>(File.ReadAllText(strFileName));
			// A file whose ITR node has no ITR2 section is rejected before any control on the form
			// is changed.
			if (Information.IsNothing(objJSon.ITR.ITR2))
			{
				TPITRMod1.ShowErrorMessage("Please select ITR-2 Json file.");
				return;
			}
			// The return-type handler is detached so that importers setting cboReturnType do not
			// trigger it mid-import. It is reattached as the last step.
			cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
		
			// All importers receive the same deserialized object by ref and write into the form in
			// this order.
			ImportPartA_GEN1(ref objJSon);
			ImportPartB_TI_TTI_ESOP(ref objJSon);
			ImportSchedule_Var_TRP_S_HP(ref objJSon);
			ImportScheduleCGFor23(ref objJSon);
			ImportSchedule112A_115AD(ref objJSon);
			ImportScheduleVDA(ref objJSon);
			ImportScheduleOS(ref objJSon);
			ImportScheduleVIA_80D(ref objJSon);
			ImportScheduleCYLA(ref objJSon);
			ImportScheduleBFLA(ref objJSon);
			ImportScheduleCFL(ref objJSon);
			ImportSchedule80G_80GGA(ref objJSon);
			ImportScheduleAMT(ref objJSon);
			ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref objJSon);
			ImportScheduleFA(ref objJSon);
			ImportSchedule5A2014(ref objJSon);
			ImportScheduleFSI_TR(ref objJSon);
			ImportScheduleAL(ref objJSon);
			ImportScheduleHRA_80C_80D_80E(ref objJSon);
			// Each handler is called directly with a placeholder sender and a ChangeEventArgs for
			// cell (0,0). This makes it behave as if that cell had been edited, so its logic runs
			// over the rows just imported.
			sprTDS16_Change(RuntimeHelpers.GetObjectValue(new Object()), new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));
			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new Object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new Object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new Object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
			cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
		}

		/// <summary>
		/// Expands each foreign-income record into one FSI grid row per income head present
		/// (salary, house property, capital gain, other sources). Each such row repeats the country
		/// name, code and TIN. For example, a country with salary and other-sources income yields
		/// two rows. It then fills the tax-relief grid and totals from ScheduleTR1.
		/// </summary>
		private void ImportScheduleFSI_TR(ref BriteRex.API21.ITR2_25MainJson objJSon)
		{
			short loopRow;
			string strCountry;
			string strCountryCd;
			string strTIN;
			// A null ScheduleFSI leaves the FSI grid untouched; the tax-relief part below still
			// runs.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFSI))
			{
				loopRow = 0;
				foreach (var recFSI in objJSon.ITR.ITR2.ScheduleFSI.ScheduleFSIDtls)
				{
					if (loopRow >= sprITR2SchdTR_Sheet1.RowCount)
					{
						sprITR2SchdTR_Sheet1.RowCount +=5;
					}
					// Country, code and TIN are read once per record and copied into every row
					// produced for that record.
					strCountry = recFSI.CountryName;
					strCountryCd = recFSI.CountryCodeExcludingIndia;
					strTIN = recFSI.TaxIdentificationNo;
					if (!Information.IsNothing(recFSI.IncFromSal))
					{
						// The sheet grows by one whenever the next write would land on its last
						// row, so an empty row stays after the data. For example, with RowCount 3
						// and loopRow 2, RowCount becomes 4.
						if (loopRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							sprITR2SchdFSI_Sheet1.RowCount +=1;
						}
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 0].Text = strCountry;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 1].Text = strCountryCd;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 2].Text = strTIN;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 3].Text = "Salary";
						// Numeric amounts go through Conversions.ToString, while the DTAA relief
						// field is copied as text.
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 4].Text = Conversions.ToString(recFSI.IncFromSal.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 5].Text = Conversions.ToString(recFSI.IncFromSal.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 6].Text = Conversions.ToString(recFSI.IncFromSal.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 7].Text = Conversions.ToString(recFSI.IncFromSal.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 8].Text = recFSI.IncFromSal.DTAAReliefUs90or90A;
						// The row index advances only when a head is actually written, so absent
						// heads leave no gaps.
						loopRow = (short)(loopRow + 1);
					}
					if (!Information.IsNothing(recFSI.IncFromHP))
					{
						if (loopRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							sprITR2SchdFSI_Sheet1.RowCount +=1;
						}
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 0].Text = strCountry;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 1].Text = strCountryCd;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 2].Text = strTIN;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 3].Text = "House Property";
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 4].Text = Conversions.ToString(recFSI.IncFromHP.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 5].Text = Conversions.ToString(recFSI.IncFromHP.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 6].Text = Conversions.ToString(recFSI.IncFromHP.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 7].Text = Conversions.ToString(recFSI.IncFromHP.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 8].Text = recFSI.IncFromHP.DTAAReliefUs90or90A;
						loopRow = (short)(loopRow + 1);
					}
					if (!Information.IsNothing(recFSI.IncCapGain))
					{
						if (loopRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							sprITR2SchdFSI_Sheet1.RowCount +=1;
						}
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 0].Text = strCountry;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 1].Text = strCountryCd;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 2].Text = strTIN;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 3].Text = "Capital Gain";
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 4].Text = Conversions.ToString(recFSI.IncCapGain.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 5].Text = Conversions.ToString(recFSI.IncCapGain.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 6].Text = Conversions.ToString(recFSI.IncCapGain.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 7].Text = Conversions.ToString(recFSI.IncCapGain.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 8].Text = recFSI.IncCapGain.DTAAReliefUs90or90A;
						loopRow = (short)(loopRow + 1);
					}
					if (!Information.IsNothing(recFSI.IncOthSrc))
					{
						if (loopRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							sprITR2SchdFSI_Sheet1.RowCount +=1;
						}
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 0].Text = strCountry;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 1].Text = strCountryCd;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 2].Text = strTIN;
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 3].Text = "Other Sources";
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 4].Text = Conversions.ToString(recFSI.IncOthSrc.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 5].Text = Conversions.ToString(recFSI.IncOthSrc.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 6].Text = Conversions.ToString(recFSI.IncOthSrc.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 7].Text = Conversions.ToString(recFSI.IncOthSrc.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[loopRow, 8].Text = recFSI.IncOthSrc.DTAAReliefUs90or90A;
						loopRow = (short)(loopRow + 1);
					}
				}
			}
			// Tax Relief Schedule Details
			
			short loopRow1;
			// The text boxes and combo are set only when ScheduleTR1 exists; otherwise they keep
			// their previous contents.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1))
			{
				loopRow1 = 0;
				// A ScheduleTR1 without a ScheduleTR list still sets the totals below while
				// writing no grid rows.
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR))
				{
					foreach (var recTR in objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR)
					{
						// Unlike the FSI grid, this sheet grows only when loopRow1 reaches
						// RowCount, so no spare row is kept after the data.
						if (loopRow1 >= sprITR2SchdTR_Sheet1.RowCount)
						{
							sprITR2SchdTR_Sheet1.RowCount += 1;
						}
						sprITR2SchdTR_Sheet1.Cells[loopRow1, 0].Text = recTR.CountryName;
						sprITR2SchdTR_Sheet1.Cells[loopRow1, 1].Text = recTR.CountryCodeExcludingIndia;
						sprITR2SchdTR_Sheet1.Cells[loopRow1, 2].Text = recTR.TaxIdentificationNo;
						sprITR2SchdTR_Sheet1.Cells[loopRow1, 3].Text = Conversions.ToString(recTR.TaxPaidOutsideIndia);
						sprITR2SchdTR_Sheet1.Cells[loopRow1, 4].Text = Conversions.ToString(recTR.TaxReliefOutsideIndia);
						sprITR2SchdTR_Sheet1.Cells[loopRow1, 5].Text = recTR.ReliefClaimedUsSection;
						loopRow1 = (short)(loopRow1 + 1);
					}
				}
				txtTotTaxOnFSI.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia);
				txtTotIncDTAAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
				txtTotIncDTANotAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
				// The flag string from the file becomes cboTR's text directly, without matching it
				// against the combo's items.
				cboTR.Text = objJSon.ITR.ITR2.ScheduleTR1.TaxPaidOutsideIndFlg;
				txtTotalTaxRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.AmtTaxRefunded);
				txtTaxReliefAY.Text = objJSon.ITR.ITR2.ScheduleTR1.AssmtYrTaxRelief;
			}
			// The relief grid's change handler runs even when ScheduleTR1 is absent, as if cell
			// (0,0) had been edited.
			sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new Object()), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));
			
		}
	}

}
