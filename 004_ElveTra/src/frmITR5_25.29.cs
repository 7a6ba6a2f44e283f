/*
 * Loads the saved foreign-income, foreign-asset, pass-through-income and additional-tax schedules
 * into the form's spreadsheet grids and text boxes. Each section writes a select statement into
 * the shared TPITRMod1.strsql and fetches a DataTable through Connect.GetTable. It then copies the
 * table's columns cell by cell into its grid, adding sheet rows as the index needs them. Every
 * query filters on TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so both must hold the intended
 * assessee and year before the call. After the TR, PTI and 115TD payment grids are filled, their
 * change handlers are invoked directly so they run on the loaded rows.
 */
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.DocIO;
using System.Net.NetworkInformation;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		/// <summary>
		/// Reads the schedule tables one after another and writes each into its own grid. The
		/// sections share only the loop counter i, the query field and, for three foreign-account
		/// sections, one DataTable variable. Sheet rows are only added here, never removed or
		/// cleared, so any row past the last fetched record keeps whatever it already held.
		/// </summary>
		private void FillOtherSchedule()
		{
			// Both tables are replaced by the results of Connect.GetTable below, so these initial
			// empty instances never carry data.
			DataTable dtSchFSI = new DataTable();
			DataTable dtSchTR = new DataTable();

			// Shared index for every copy loop below; each loop starts it again at 0, so no
			// section depends on where the previous one stopped.
			int i;

			// The assessee number is concatenated unquoted, as a number, while the assessment year
			// is wrapped in single quotes as text; every query in this method uses this same
			// filter shape.
			TPITRMod1.strsql = "select * from ScheduleFSI where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			// GetTable runs the statement just stored in TPITRMod1.strsql; each later section
			// overwrites that field before its own call, so afterwards it holds the last query,
			// the 115TD payments one.
			dtSchFSI = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock = dtSchFSI;
				// For an empty result Rows.Count - 1 is -1, the loop body never runs and the sheet
				// is left as it was; the checked subtraction cannot overflow because Count is
				// never negative.
				var loopTo = checked(withBlock.Rows.Count - 1);
				for (i = 0; i <= loopTo; i++)
				{
					// This sheet grows by comparing its row count with the table size rather than
					// with i: a 1-row sheet with 3 records goes 1 to 2 at i=0, 2 to 3 at i=1 and
					// stays at 3 at i=2, so row i exists before it is written.
					if (sprITR2SchdFSI_Sheet1.Rows.Count < withBlock.Rows.Count)
						sprITR2SchdFSI_Sheet1.RowCount += 1;
					// Columns 0 to 8 follow the field order below; each value is the DataRow
					// field's ToString text, so numbers are shown exactly as that conversion
					// renders them.
					sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = withBlock.Rows[i]["CountryName"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = withBlock.Rows[i]["CountryCode"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = withBlock.Rows[i]["TIN"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = withBlock.Rows[i]["IncomeHead"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = withBlock.Rows[i]["IncomeOutsideIndia"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = withBlock.Rows[i]["TaxPaid"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = withBlock.Rows[i]["TaxPayable"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = withBlock.Rows[i]["TaxRelief"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = withBlock.Rows[i]["RelevantArticle"].ToString();
				}
			}

			// Tax relief records fill the TR sheet in the same way, one sheet row per record.
			TPITRMod1.strsql = "select * from ScheduleTR where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dtSchTR = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock1 = dtSchTR;
				var loopTo1 = checked(withBlock1.Rows.Count - 1);
				for (i = 0; i <= loopTo1; i++)
				{
					// A row is added only when index i is not yet present; for example, a 2-row
					// sheet gets its third row at i=2. The foreign-asset sheets below use the same
					// test.
					if (sprITR2SchdTR_Sheet1.Rows.Count <= i)
						sprITR2SchdTR_Sheet1.RowCount += 1;
					sprITR2SchdTR_Sheet1.Cells[i, 0].Text = withBlock1.Rows[i]["CountryName"].ToString();
					sprITR2SchdTR_Sheet1.Cells[i, 1].Text = withBlock1.Rows[i]["CountryCode"].ToString();
					sprITR2SchdTR_Sheet1.Cells[i, 2].Text = withBlock1.Rows[i]["TIN"].ToString();
					sprITR2SchdTR_Sheet1.Cells[i, 3].Text = withBlock1.Rows[i]["TotalTaxPaid"].ToString();
					// Column 4 is the sum of the two claimed-relief fields. Conversion.Val reads
					// the leading number of each string and yields 0 for an empty or non-numeric
					// value. So "1500" and an empty field give "1500", and "200" plus "50.5" gives
					// "250.5".
					sprITR2SchdTR_Sheet1.Cells[i, 4].Text = (Conversion.Val(withBlock1.Rows[i]["TaxReliefClaimed90"].ToString()) + Conversion.Val(withBlock1.Rows[i]["TaxReliefClaimed91"].ToString())).ToString();
					sprITR2SchdTR_Sheet1.Cells[i, 5].Text = withBlock1.Rows[i]["TaxRelevantArticle"].ToString();
				}
			}

			// Invoked directly, with null sender and event arguments, only after all TR rows are
			// written, so it sees the complete loaded sheet.
			sprITR2SchdTR_Change(null, null);

			// Foreign bank account records fill the FAA sheet, 11 columns per record.
			TPITRMod1.strsql = "select * from ScheduleFAA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtSchITR2FAA = new DataTable();
			dtSchITR2FAA = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock2 = dtSchITR2FAA;
				var loopTo2 = checked(withBlock2.Rows.Count - 1);
				for (i = 0; i <= loopTo2; i++)
				{
					if (sprSchITR2FAA_Sheet1.Rows.Count <= i)
						sprSchITR2FAA_Sheet1.RowCount += 1;
					// Reset for each record so one record's trimmed country never carries into the
					// next.
					string strCountry = "";
					// CompareString with false does a binary, case-sensitive compare, so only a
					// truly empty string skips the split.
					if (Operators.CompareString(withBlock2.Rows[i]["CountryName"].ToString(), "", false) != 0)
					{
						// Keeps the text before the first hyphen, so "ABC-12" becomes "ABC"; a
						// name without a hyphen is kept whole. The code is shown separately in
						// column 1.
						strCountry = withBlock2.Rows[i]["CountryName"].ToString().Split('-')[0];
					}
					sprSchITR2FAA_Sheet1.Cells[i, 0].Text = strCountry;
					sprSchITR2FAA_Sheet1.Cells[i, 1].Text = withBlock2.Rows[i]["CountryCode"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 2].Text = withBlock2.Rows[i]["NameOfBank"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 3].Text = withBlock2.Rows[i]["AddressOfBank"].ToString();
					// ZipCode and the amount columns 8 to 10 are assigned through Value, handing
					// the string to the cell as its value; the other columns are assigned display
					// text through Text.
					sprSchITR2FAA_Sheet1.Cells[i, 4].Value = withBlock2.Rows[i]["ZipCode"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 5].Text = withBlock2.Rows[i]["AccountNo"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 6].Text = withBlock2.Rows[i]["OwnerStatus"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 7].Text = withBlock2.Rows[i]["AccountDate"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 8].Value = withBlock2.Rows[i]["PeakBalance"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 9].Value = withBlock2.Rows[i]["InterestAccrued"].ToString();
					sprSchITR2FAA_Sheet1.Cells[i, 10].Value = withBlock2.Rows[i]["SwiftCode"].ToString();
				}
			}




			// ScheduleFAB records fill a 14-column sheet, using the same country trimming and
			// row-growth test as FAA.
			TPITRMod1.strsql = "select * from ScheduleFAB where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtScITR2FAB = new DataTable();
			dtScITR2FAB = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock3 = dtScITR2FAB;
				var loopTo3 = checked(withBlock3.Rows.Count - 1);
				for (i = 0; i <= loopTo3; i++)
				{
					if (sprITR2SchFAB_Sheet1.Rows.Count <= i)
						sprITR2SchFAB_Sheet1.RowCount += 1;
					string strCountry = "";
					if (Operators.CompareString(withBlock3.Rows[i]["CountryName"].ToString(), "", false) != 0)
					{
						strCountry = withBlock3.Rows[i]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAB_Sheet1.Cells[i, 0].Text = strCountry;
					sprITR2SchFAB_Sheet1.Cells[i, 1].Text = withBlock3.Rows[i]["CountryCode"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 2].Text = withBlock3.Rows[i]["NatureOfEntity"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 3].Text = withBlock3.Rows[i]["NameOfEntity"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 4].Text = withBlock3.Rows[i]["AddressOfEntity"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 5].Text = withBlock3.Rows[i]["NatureInterest"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 6].Text = withBlock3.Rows[i]["DateSince"].ToString();
					// Columns 7 to 10, 12 and 13 are set through Value; the schedule reference in
					// column 11 and the leading columns go through Text.
					sprITR2SchFAB_Sheet1.Cells[i, 7].Value = withBlock3.Rows[i]["TotalInvestment"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 8].Value = withBlock3.Rows[i]["IncomeAccrued"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 9].Value = withBlock3.Rows[i]["NatureOfIncome"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 10].Value = withBlock3.Rows[i]["InterestAmount"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 11].Text = withBlock3.Rows[i]["Schedule"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 12].Value = withBlock3.Rows[i]["ItemNumber"].ToString();
					sprITR2SchFAB_Sheet1.Cells[i, 13].Value = withBlock3.Rows[i]["ZipCode"].ToString();
				}
			}



			// ScheduleFAC records fill a 12-column sheet; here every column, amounts included, is
			// set through Text.
			TPITRMod1.strsql = "select * from ScheduleFAC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtScITR2FAC = new DataTable();
			dtScITR2FAC = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock4 = dtScITR2FAC;
				var loopTo4 = checked(withBlock4.Rows.Count - 1);
				for (i = 0; i <= loopTo4; i++)
				{
					if (sprITR2SchFAC_Sheet1.Rows.Count <= i)
						sprITR2SchFAC_Sheet1.RowCount += 1;
					string strCountry = "";
					if (Operators.CompareString(withBlock4.Rows[i]["CountryName"].ToString(), "", false) != 0)
					{
						strCountry = withBlock4.Rows[i]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAC_Sheet1.Cells[i, 0].Text = strCountry;
					sprITR2SchFAC_Sheet1.Cells[i, 1].Text = withBlock4.Rows[i]["CountryCode"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 2].Text = withBlock4.Rows[i]["ProAddress"].ToString();
					// Ownership is upper-cased with Strings.UCase before display, so a stored
					// "Direct" shows as "DIRECT". The FAD section below copies the same field
					// unchanged.
					sprITR2SchFAC_Sheet1.Cells[i, 3].Text = Strings.UCase(withBlock4.Rows[i]["Ownership"].ToString());
					sprITR2SchFAC_Sheet1.Cells[i, 4].Text = withBlock4.Rows[i]["DateAquisition"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 5].Text = withBlock4.Rows[i]["TotalInvestment"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 6].Text = withBlock4.Rows[i]["IncomeDerivedFrom"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 7].Text = withBlock4.Rows[i]["NatureOfIncome"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 8].Text = withBlock4.Rows[i]["InterestAmount"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 9].Text = withBlock4.Rows[i]["Schedule"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 10].Text = withBlock4.Rows[i]["ItemNumber"].ToString();
					sprITR2SchFAC_Sheet1.Cells[i, 11].Text = withBlock4.Rows[i]["ZipCode"].ToString();
				}
			}


			// ScheduleFAD fills a sheet with the same 12-column layout as FAC. It differs only in
			// column 2, which holds NatureOfAsset, and in keeping Ownership as stored.
			TPITRMod1.strsql = "select * from ScheduleFAD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtScITR2FAD = new DataTable();
			dtScITR2FAD = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock5 = dtScITR2FAD;
				var loopTo5 = checked(withBlock5.Rows.Count - 1);
				for (i = 0; i <= loopTo5; i++)
				{
					if (sprITR2SchFAD_Sheet1.Rows.Count <= i)
						sprITR2SchFAD_Sheet1.RowCount += 1;
					string strCountry = "";
					if (Operators.CompareString(withBlock5.Rows[i]["CountryName"].ToString(), "", false) != 0)
					{
						strCountry = withBlock5.Rows[i]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAD_Sheet1.Cells[i, 0].Text = strCountry;
					sprITR2SchFAD_Sheet1.Cells[i, 1].Text = withBlock5.Rows[i]["CountryCode"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 2].Text = withBlock5.Rows[i]["NatureOfAsset"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 3].Text = withBlock5.Rows[i]["Ownership"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 4].Text = withBlock5.Rows[i]["DateAquisition"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 5].Text = withBlock5.Rows[i]["TotalInvestment"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 6].Text = withBlock5.Rows[i]["IncomeDerivedFrom"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 7].Text = withBlock5.Rows[i]["NatureOfIncome"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 8].Text = withBlock5.Rows[i]["InterestAmount"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 9].Text = withBlock5.Rows[i]["Schedule"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 10].Text = withBlock5.Rows[i]["ItemNumber"].ToString();
					sprITR2SchFAD_Sheet1.Cells[i, 11].Text = withBlock5.Rows[i]["ZipCode"].ToString();
				}
			}

			// ScheduleFAE is laid out differently: institution and account details come first, and
			// the country name, code and zip occupy columns 10 to 12.
			TPITRMod1.strsql = "select * from ScheduleFAE where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtScITR2FAE = new DataTable();
			dtScITR2FAE = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock6 = dtScITR2FAE;
				var loopTo6 = checked(withBlock6.Rows.Count - 1);
				for (i = 0; i <= loopTo6; i++)
				{
					if (sprITR2SchFAE_Sheet1.Rows.Count <= i)
						sprITR2SchFAE_Sheet1.RowCount += 1;
					sprITR2SchFAE_Sheet1.Cells[i, 0].Text = withBlock6.Rows[i]["IntitutionName"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 1].Text = withBlock6.Rows[i]["IntitutionAdd"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 2].Text = withBlock6.Rows[i]["AccountHolderName"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 3].Text = withBlock6.Rows[i]["AccountNo"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 4].Text = withBlock6.Rows[i]["PeakBanlance"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 5].Text = withBlock6.Rows[i]["IncomeAccrued"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 6].Text = withBlock6.Rows[i]["IncomeAccruedAmt"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 7].Text = withBlock6.Rows[i]["InterestAmount"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 8].Text = withBlock6.Rows[i]["Schedule"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 9].Text = withBlock6.Rows[i]["ItemNumber"].ToString();
					// The country name is copied whole here, without the hyphen trimming used by
					// FAA to FAD.
					sprITR2SchFAE_Sheet1.Cells[i, 10].Text = withBlock6.Rows[i]["CountryName"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 11].Text = withBlock6.Rows[i]["CountryCode"].ToString();
					sprITR2SchFAE_Sheet1.Cells[i, 12].Text = withBlock6.Rows[i]["ZipCode"].ToString();
				}
			}


			// Foreign custodial accounts reuse the dtScITR2FAB variable; the equity/debt interest
			// and cash-value insurance sections below reuse it the same way.
			TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			// Clear empties the previously loaded rows before the variable is pointed at the newly
			// fetched table. The sheet already holds its own text, so nothing displayed is lost.
			dtScITR2FAB.Clear();
			dtScITR2FAB = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock7 = dtScITR2FAB;
				var loopTo7 = checked(withBlock7.Rows.Count - 1);
				for (i = 0; i <= loopTo7; i++)
				{
					if (sprSchITR2FA2_Sheet1.Rows.Count <= i)
						sprSchITR2FA2_Sheet1.RowCount += 1;
					// FA2, FA3 and FA4 copy CountryName whole rather than cutting it at a hyphen,
					// and set every column through Text.
					sprSchITR2FA2_Sheet1.Cells[i, 0].Text = withBlock7.Rows[i]["CountryName"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 1].Text = withBlock7.Rows[i]["CountryCode"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 2].Text = withBlock7.Rows[i]["FinancialInstName"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 3].Text = withBlock7.Rows[i]["FinancialInstAddress"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 4].Text = withBlock7.Rows[i]["ZipCode"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 5].Text = withBlock7.Rows[i]["AccountNumber"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 6].Text = withBlock7.Rows[i]["FinStatus"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 7].Text = withBlock7.Rows[i]["AccOpenDate"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 8].Text = withBlock7.Rows[i]["PeakBalanceDuringPeriod"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 9].Text = withBlock7.Rows[i]["ClosingBalance"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 10].Text = withBlock7.Rows[i]["GrossAmtPaidCredited"].ToString();
					sprSchITR2FA2_Sheet1.Cells[i, 11].Text = withBlock7.Rows[i]["NatureOfAmount"].ToString();
				}
			}

			// Foreign equity and debt interest records fill the 12-column FA3 sheet.
			TPITRMod1.strsql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dtScITR2FAB.Clear();
			dtScITR2FAB = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock8 = dtScITR2FAB;
				var loopTo8 = checked(withBlock8.Rows.Count - 1);
				for (i = 0; i <= loopTo8; i++)
				{
					if (sprSchITR2FA3_Sheet1.Rows.Count <= i)
						sprSchITR2FA3_Sheet1.RowCount += 1;
					sprSchITR2FA3_Sheet1.Cells[i, 0].Text = withBlock8.Rows[i]["CountryName"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 1].Text = withBlock8.Rows[i]["CountryCode"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 2].Text = withBlock8.Rows[i]["NameOfEntity"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 3].Text = withBlock8.Rows[i]["AddressOfEntity"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 4].Text = withBlock8.Rows[i]["ZipCode"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 5].Text = withBlock8.Rows[i]["NatureOfEntity"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 6].Text = withBlock8.Rows[i]["InterestAcquiringDate"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 7].Text = withBlock8.Rows[i]["InitialValOfInvstmnt"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 8].Text = withBlock8.Rows[i]["PeakBalanceDuringPeriod"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 9].Text = withBlock8.Rows[i]["ClosingBalance"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 10].Text = withBlock8.Rows[i]["TotGrossAmtPaidCredited"].ToString();
					sprSchITR2FA3_Sheet1.Cells[i, 11].Text = withBlock8.Rows[i]["TotGrossProceeds"].ToString();
				}
			}

			// Cash-value insurance contracts fill the 8-column FA4 sheet.
			TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dtScITR2FAB.Clear();
			dtScITR2FAB = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock9 = dtScITR2FAB;
				var loopTo9 = checked(withBlock9.Rows.Count - 1);
				for (i = 0; i <= loopTo9; i++)
				{
					if (sprSchITR2FA4_Sheet1.Rows.Count <= i)
						sprSchITR2FA4_Sheet1.RowCount += 1;
					sprSchITR2FA4_Sheet1.Cells[i, 0].Text = withBlock9.Rows[i]["CountryName"].ToString();
					sprSchITR2FA4_Sheet1.Cells[i, 1].Text = withBlock9.Rows[i]["CountryCode"].ToString();
					sprSchITR2FA4_Sheet1.Cells[i, 2].Text = withBlock9.Rows[i]["FinancialInstName"].ToString();
					sprSchITR2FA4_Sheet1.Cells[i, 3].Text = withBlock9.Rows[i]["FinancialInstAddress"].ToString();
					sprSchITR2FA4_Sheet1.Cells[i, 4].Text = withBlock9.Rows[i]["ZipCode"].ToString();
					sprSchITR2FA4_Sheet1.Cells[i, 5].Text = withBlock9.Rows[i]["ContractDate"].ToString();
					sprSchITR2FA4_Sheet1.Cells[i, 6].Text = withBlock9.Rows[i]["CashValOrSurrenderVal"].ToString();
					sprSchITR2FA4_Sheet1.Cells[i, 7].Text = withBlock9.Rows[i]["TotGrossAmtPaidCredited"].ToString();
				}
			}

			string strCountryNew = "";
			// Foreign trust records fill a 17-column sheet. It holds the trust, trustee, settlor
			// and beneficiary names and addresses, the income details and their schedule and item
			// references.
			TPITRMod1.strsql = "select * from ScheduleFAF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtScITR2FAF = new DataTable();
			dtScITR2FAF = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock10 = dtScITR2FAF;
				var loopTo10 = checked(withBlock10.Rows.Count - 1);
				for (i = 0; i <= loopTo10; i++)
				{
					if (sprITR2SchFAF_Sheet1.Rows.Count <= i)
						sprITR2SchFAF_Sheet1.RowCount += 1;
					// Declared outside the loop, so this reset is what keeps an earlier record's
					// country out of a record whose name is empty.
					strCountryNew = "";
					if (Operators.CompareString(withBlock10.Rows[i]["CountryName"].ToString(), "", false) != 0)
					{
						strCountryNew = withBlock10.Rows[i]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAF_Sheet1.Cells[i, 0].Text = strCountryNew;
					sprITR2SchFAF_Sheet1.Cells[i, 1].Text = withBlock10.Rows[i]["CountryCode"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 2].Text = withBlock10.Rows[i]["TrustName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 3].Text = withBlock10.Rows[i]["TrustAddress"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 4].Text = withBlock10.Rows[i]["TrusteeName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 5].Text = withBlock10.Rows[i]["TrusteeAddress"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 6].Text = withBlock10.Rows[i]["SettlorName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 7].Text = withBlock10.Rows[i]["SettlorAddress"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 8].Text = withBlock10.Rows[i]["BeneficiaryName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 9].Text = withBlock10.Rows[i]["BeneficiaryAdd"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 10].Text = withBlock10.Rows[i]["DateSince"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 11].Text = withBlock10.Rows[i]["IncomeDerived"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 12].Text = withBlock10.Rows[i]["IncomeDerivedAmt"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 13].Text = withBlock10.Rows[i]["InterestAmount"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 14].Text = withBlock10.Rows[i]["Schedule"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 15].Text = withBlock10.Rows[i]["ItemNumber"].ToString();
					sprITR2SchFAF_Sheet1.Cells[i, 16].Text = withBlock10.Rows[i]["ZipCode"].ToString();
				}
			}


			// ScheduleFAG fills an 11-column sheet with the same country trimming as FAA.
			TPITRMod1.strsql = "select * from ScheduleFAG where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtScITR2FAG = new DataTable();
			dtScITR2FAG = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock11 = dtScITR2FAG;
				var loopTo11 = checked(withBlock11.Rows.Count - 1);
				for (i = 0; i <= loopTo11; i++)
				{
					if (sprITR2SchFAG_Sheet1.Rows.Count <= i)
						sprITR2SchFAG_Sheet1.RowCount += 1;
					string strCountry = "";
					if (Operators.CompareString(withBlock11.Rows[i]["CountryName"].ToString(), "", false) != 0)
					{
						strCountry = withBlock11.Rows[i]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAG_Sheet1.Cells[i, 0].Text = strCountry;
					sprITR2SchFAG_Sheet1.Cells[i, 1].Text = withBlock11.Rows[i]["CountryCode"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 2].Text = withBlock11.Rows[i]["PersonName"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 3].Text = withBlock11.Rows[i]["PersonAddress"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 4].Text = withBlock11.Rows[i]["IncomeDerived"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 5].Text = withBlock11.Rows[i]["NatureOfIncome"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 6].Text = withBlock11.Rows[i]["WhetherTaxable"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 7].Text = withBlock11.Rows[i]["InterestAmount"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 8].Text = withBlock11.Rows[i]["Schedule"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 9].Text = withBlock11.Rows[i]["ItemNumber"].ToString();
					sprITR2SchFAG_Sheet1.Cells[i, 10].Text = withBlock11.Rows[i]["ZipCode"].ToString();
				}
			}

			// Pass-through income records fill sprPTI, nine columns per record.
			TPITRMod1.strsql = "select * from SchedulePTI where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtPTI = new DataTable();
			dtPTI = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock12 = dtPTI;
				var loopTo12 = checked(withBlock12.Rows.Count - 1);
				for (i = 0; i <= loopTo12; i++)
				{
					// Unlike the sheets above, this test keeps one empty row after the data. With
					// 1 row and 2 records, i=0 grows the sheet to 2 rows and i=1 grows it to 3,
					// leaving row 2 blank. The TSPA and 115TD payment grids use the same rule.
					if (i >= checked(sprPTI_Sheet1.RowCount - 1))
						sprPTI_Sheet1.RowCount += 1;
					sprPTI_Sheet1.Cells[i, 0].Text = withBlock12.Rows[i]["InvstmntCvrdUs115UA115UB"].ToString();
					sprPTI_Sheet1.Cells[i, 1].Text = withBlock12.Rows[i]["BusinessName"].ToString();
					sprPTI_Sheet1.Cells[i, 2].Text = withBlock12.Rows[i]["BusinessPAN"].ToString();
					sprPTI_Sheet1.Cells[i, 3].Text = withBlock12.Rows[i]["IncomeHead"].ToString();
					sprPTI_Sheet1.Cells[i, 4].Text = withBlock12.Rows[i]["SecCode"].ToString();
					sprPTI_Sheet1.Cells[i, 5].Text = withBlock12.Rows[i]["IncomeAmt"].ToString();
					sprPTI_Sheet1.Cells[i, 6].Text = withBlock12.Rows[i]["IncInvestFnd"].ToString();
					sprPTI_Sheet1.Cells[i, 7].Text = withBlock12.Rows[i]["NetIncomeLoss"].ToString();
					sprPTI_Sheet1.Cells[i, 8].Text = withBlock12.Rows[i]["TDSAmt"].ToString();
				}

			}
			// Runs after the loop, as with the TR sheet, so the handler sees every loaded PTI row.
			sprPTI_Change(null, null);

			// Only the first ScheduleTSPADtls row is used; when none exists, the seven text boxes
			// keep their current contents.
			TPITRMod1.strsql = "Select * from ScheduleTSPADtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' ";
			DataTable dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count > 0)
			{
				// Each amount goes through Conversion.Val and back to text, so an empty field
				// shows "0" and "1200.00" shows "1200".
				txtAmtPrimaryAdjUs92CE_2A.Text = Conversion.Val(dt.Rows[0]["AmtPrimaryAdjUs92CE_2A"].ToString()).ToString();
				txtAdditionalIncTax18PercAbove.Text = Conversion.Val(dt.Rows[0]["AdditionalIncTax18PercAbove"].ToString()).ToString();
				txtSurcharge12Perc.Text = Conversion.Val(dt.Rows[0]["Surcharge12Perc"].ToString()).ToString();
				txtHealthEducationCess.Text = Conversion.Val(dt.Rows[0]["HealthEducationCess"].ToString()).ToString();
				txtTotalAdditionalTax.Text = Conversion.Val(dt.Rows[0]["TotalAdditionalTax"].ToString()).ToString();
				txtTaxesPaid.Text = Conversion.Val(dt.Rows[0]["TaxesPaid"].ToString()).ToString();
				txtNetTaxPayable.Text = Conversion.Val(dt.Rows[0]["NetTaxPayable"].ToString()).ToString();

			}
			// Payment challans for the same schedule fill sprTPSAPaymentDetails, using the
			// spare-row test described for PTI.
			TPITRMod1.strsql = "select * from ScheduleTSPA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' ";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock13 = dt;
				var loopTo13 = checked(withBlock13.Rows.Count - 1);
				for (i = 0; i <= loopTo13; i++)
				{
					if (i >= checked(sprTPSAPaymentDetails_Sheet1.RowCount - 1))
						sprTPSAPaymentDetails_Sheet1.RowCount += 1;
					sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = withBlock13.Rows[i]["BSRCode"].ToString();
					// Bank and branch names are joined with no separator and then trimmed. So
					// "BANK " and "MAIN" give "BANK MAIN", while "BANK" and "MAIN" give
					// "BANKMAIN".
					sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = Strings.Trim(withBlock13.Rows[i]["BankName"].ToString() + withBlock13.Rows[i]["BranchName"].ToString());
					sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = withBlock13.Rows[i]["DepositDate"].ToString();
					sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = withBlock13.Rows[i]["ChallanSrNo"].ToString();
					// Amount is set through Value as the raw string, whereas the 115TD payment
					// grid below stores a parsed number.
					sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value = withBlock13.Rows[i]["Amount"].ToString();
				}
			}

			// Releases the payments table; the sheet keeps the strings already assigned to its
			// cells.
			dt.Dispose();


			// Schedule 115TD is read like the TSPA details: only the first row is used, and the
			// text boxes are left unchanged when no row exists.
			DataTable dtSched115TD = new DataTable();
			TPITRMod1.strsql = "select * from Schedule115TD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dtSched115TD = Connect.GetTable(TPITRMod1.strsql);
			if (dtSched115TD.Rows.Count > 0)
			{
				// Each amount becomes text through Conversion.Val, so a blank field shows "0".
				txt115TD_1.Text = Conversion.Val(dtSched115TD.Rows[0]["AggregateFMV"].ToString()).ToString();
				txt115TD_2.Text = Conversion.Val(dtSched115TD.Rows[0]["LessTotLiable"].ToString()).ToString();
				txt115TD_3.Text = Conversion.Val(dtSched115TD.Rows[0]["AssetsNetValue"].ToString()).ToString();
				txt115TD_4i.Text = Conversion.Val(dtSched115TD.Rows[0]["FMVSec10"].ToString()).ToString();
				txt115TD_4ii.Text = Conversion.Val(dtSched115TD.Rows[0]["FMV12AB"].ToString()).ToString();
				txt115TD_4iii.Text = Conversion.Val(dtSched115TD.Rows[0]["FMV115TD"].ToString()).ToString();
				txt115TD_4iv.Text = Conversion.Val(dtSched115TD.Rows[0]["FMVTot"].ToString()).ToString();
				txt115TD_5.Text = Conversion.Val(dtSched115TD.Rows[0]["AssestLiable"].ToString()).ToString();
				txt115TD_6.Text = Conversion.Val(dtSched115TD.Rows[0]["AccretedIncome"].ToString()).ToString();
				txt115TD_7.Text = Conversion.Val(dtSched115TD.Rows[0]["AdditionalIncome"].ToString()).ToString();
				txt115TD_8.Text = Conversion.Val(dtSched115TD.Rows[0]["Interest115TE"].ToString()).ToString();
				// The date is copied as stored text; passing it through Conversion.Val like the
				// amounts would keep only its leading digits.
				txt115TD_9.Text = dtSched115TD.Rows[0]["SpecifyDate115TD"].ToString();
				txt115TD_10.Text = Conversion.Val(dtSched115TD.Rows[0]["AdditionalTAXandINT"].ToString()).ToString();
				txt115TD_11.Text = Conversion.Val(dtSched115TD.Rows[0]["PaidTAXandINT"].ToString()).ToString();
				txt115TD_12.Text = Conversion.Val(dtSched115TD.Rows[0]["NetPayable"].ToString()).ToString();
			}
			// Disposed once its values have been copied into the text boxes.
			dtSched115TD.Dispose();


			// 115TD challan payments fill spr115TDPaymentDetails with the spare-row rule used for
			// PTI.
			DataTable dt115TD = new DataTable();
			TPITRMod1.strsql = "select * from Schedule115TDPaymentDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt115TD = Connect.GetTable(TPITRMod1.strsql);
			{
				var withBlock14 = dt115TD;
				var loopTo14 = checked(withBlock14.Rows.Count - 1);
				for (i = 0; i <= loopTo14; i++)
				{
					if (i >= checked(spr115TDPaymentDetails_Sheet1.RowCount - 1))
						spr115TDPaymentDetails_Sheet1.RowCount += 1;
					spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = withBlock14.Rows[i]["BSRCode"].ToString();
					spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = withBlock14.Rows[i]["BankName"].ToString();
					spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = withBlock14.Rows[i]["DateofDeposit"].ToString();
					spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = withBlock14.Rows[i]["ChallanSrNo"].ToString();
					// The amount is stored as the double returned by Conversion.Val, so an empty
					// or non-numeric paidAmount becomes 0 rather than blank text.
					spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value = Conversion.Val(withBlock14.Rows[i]["paidAmount"].ToString());
				}
			}
			// Called last, after every payment row exists, in the same way as the TR and PTI
			// handlers.
			spr115TDPaymentDetails_Change(null, null);
			dt115TD.Dispose();
		}
	}
}
