/*
 * Clears this income-tax return form's tabs and rebuilds the assessment-year labels of one grid.
 * ClearForm goes through every tab page and blanks each spreadsheet grid from a start row and
 * column picked by grid name, so that leading label cells stay. It then clears each page's other
 * controls through TPITRMod1.ClearControlText. Finally it calls CreateRow_ScheduleI and
 * FillITRDetails("") and hides grbITRDetails. CreateRow_ScheduleI works out its year labels from
 * TPITRMod1.strAY.
 */
using System;
using System.Collections;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{
		#region "Variables"

		FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType mcbBusinessCode = new FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType();

		private DataTable dtTaxDetails = new DataTable(); //'Stores Tax Computation
		private DataTable dtAssesseeInfo = new DataTable(); //'Stores Assessee Information
		private short intM = 0;
		private bool blnNonAck;

		private DataTable dtER_Expenses = new DataTable();
		private DataTable dtER_OthInc = new DataTable();

		private DataTable dtEC_CapitalExp = new DataTable();
		private DataTable dtEC_OthInc = new DataTable();

		private DataTable dtAI_OthInc = new DataTable();

		private DataTable dtBS_OthRes = new DataTable();

		private DataTable dtSTCG_LandDed = new DataTable();
		private DataTable dtSTCG_Land = new DataTable();

		private DataTable dtSTCG_2a = new DataTable();

		private DataTable dtLTCG_2a = new DataTable();
		private DataTable dtLTCG_10dDed = new DataTable();
		private DataTable dtLTCG_2dDed = new DataTable();
		private DataTable dtLTCG_DeemedInc = new DataTable();
		private DataTable dtLTCG_Improve = new DataTable();
		private DataTable dtLTCG_Land = new DataTable();
		private DataTable dtLTCG_LandDed = new DataTable();

		private DataTable dtSTCG_6FDed = new DataTable();
		private DataTable dtSTCG_DeemedCG = new DataTable();

		private DataTable dtBP_IncCredited = new DataTable();
		private DataTable dtBP_Exempt = new DataTable();
		private DataTable dtBP_Expendebited = new DataTable();

		private ArrayList ArrPartBT1AppItem = new ArrayList();

		#endregion

		/// <summary>
		/// The closing, key and load handlers are attached before InitializeComponent builds the
		/// controls.
		/// </summary>
		public frmITR7U_25()
		{
			FormClosing += frmITR7_FormClosing;
			KeyDown += frmITR7_KeyDown;
			Load += frmITR7_Load;
			InitializeComponent();
		}

		#region "User Defined Subs and Functions"

		/// <summary>
		/// In the switch, i is the first column to blank and j is the first row. Both start at zero
		/// for each grid, so a grid whose name is not listed gets no offsets.
		/// </summary>
		private void ClearForm()
		{
			foreach (TabPage Tp in ITRTab.TabPages)
			{
				foreach (object Ctrl in Tp.Controls)
				{
					if (Ctrl is FarPoint.Win.Spread.FpSpread)
					{
						FarPoint.Win.Spread.FpSpread s = (FarPoint.Win.Spread.FpSpread)Ctrl;

						short i = 0;
						short j = 0;

						switch (((FpSpread)Ctrl).Name)
						{
							case "sprSchIA":
							case "sprSchDA":
							case "spr115BBI":
							case "sprOSAccruDtls":
							case "SprScheduleR":
							case "sprSetOffCY":
							case "sprHouseProperty":
							case "sprSchER":
								{
									i = 1;
									break;
								}

							// This grid is skipped entirely, so its contents survive the reset.
							case "sprCurrYearSetoff":
								{
									continue;
								}

							case "sprSch115TD":
							case "sprMATC":
							case "sprDetails":
							case "sprSchLA":
								{
									i = 2;
									break;
								}

							case "sprSCHAMT":
								{
									i = 3;
									break;
								}

							case "sprMAT":
							case "sprSchBP":
								{
									i = 4;
									break;
								}

							case "sprCG":
								{
									i = 6;
									break;
								}
							// Clearing starts at row 7 for this grid, so its few input cells above
							// that row (rows 0, 1, 2, 12 and 13 of column 5) are blanked one by
							// one.
							case "sprSchAMTC":
								{
									((FpSpread)Ctrl).ActiveSheet.Cells[0, 5].Text = "";
									((FpSpread)Ctrl).ActiveSheet.Cells[1, 5].Text = "";
									((FpSpread)Ctrl).ActiveSheet.Cells[2, 5].Text = "";
									((FpSpread)Ctrl).ActiveSheet.Cells[12, 5].Text = "";
									((FpSpread)Ctrl).ActiveSheet.Cells[13, 5].Text = "";

									j = 7;
									i = 1;
									break;
								}

							case "sprSTCG":
							case "sprSTCGLand":
							case "sprLTCG":
							case "sprLTCGLand":
								{
									i = 4;
									j = 1;
									break;
								}

							case "sprBalanceSheet":
								{
									i = 6;
									break;
								}

							case "sprCGSetOffLOsses":
								{
									i = 3;
									break;
								}

							case "sprSchET":
								{
									i = 2;
									break;
								}

							case "sprBPSetOff":
								{
									i = 2;
									j = 3;
									break;
								}
						}

						// With no offsets, the grid's rows are discarded and two empty rows are
						// recreated instead of the cells being blanked.
						if (j == 0 & i == 0)
						{
							s.ActiveSheet.RowCount = 0;
							s.ActiveSheet.RowCount = 2;
						}
						else
						{
							// The bounds come from NonEmptyRowCount and NonEmptyColumnCount, so
							// only the used area is touched. For example, sprSTCG (i=4, j=1) with
							// 10 used rows and 8 used columns has rows 1–9 and columns 4–7
							// cleared.
							for (short r = j, loopTo = (short)((int)s.ActiveSheet.NonEmptyRowCount - 1); r <= loopTo; r++)
							{
								for (short cl = i, loopTo1 = (short)((int)s.ActiveSheet.NonEmptyColumnCount - 1); cl <= loopTo1; cl++)
								{
									// A checkbox is unticked. If it has no formula, the next step
									// also blanks its text.
									if (s.ActiveSheet.Cells[r, cl].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
									{
										s.ActiveSheet.Cells[r, cl].Value = false;
									}

									// Cells holding a formula keep their formula, so computed
									// totals stay and recalculate from the cleared inputs.
									if (string.IsNullOrEmpty(s.ActiveSheet.Cells[r, cl].Formula))
									{
										s.ActiveSheet.Cells[r, cl].Text = "";
									}
								}
							}
						}
					}
				}

				// ClearControlText takes its argument by ref as an object, so the page is passed
				// through a local variable.
				object TempWebBrowser = Tp;
				TPITRMod1.ClearControlText(ref TempWebBrowser);
			}

			CreateRow_ScheduleI();
			FillITRDetails("");
			grbITRDetails.Visible = false;
		}

		/// <summary>
		/// Resizes the grid to 7 rows and fills the labels of rows 5 down to 0 with the six
		/// financial years before strAY; row 6 gets no label. For example, if strAY starts with
		/// 2025, then Yr1 is 2024, row 5 becomes "2024-25" and row 0 becomes "2019-20".
		/// </summary>
		private void CreateRow_ScheduleI()
		{
			sprAmtAccumulatedDetail_Sheet1.RowCount = 7;

			int Yr1 = (int)Math.Round(Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1.0);
			int Yr2 = Yr1 + 1;

			for (short i = 5; i >= 0; i--)
			{
				// Conversion.Str puts a leading space before a positive number, and Trim removes
				// it. " 2024" + "-" + "25" becomes "2024-25".
				sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text = Strings.Trim(Conversion.Str(Yr1) + "-" + Strings.Right(Conversion.Str(Yr2), 2));
				Yr1 -= 1;
				Yr2 -= 1;
			}
		}
		#endregion
	}
}
