/*
 * Loads an ITR-6 return from a JSON file into the form's spread sheets, then saves the IAS detail
 * grid to the database. ImportFromJson reads the file with Newtonsoft.Json and passes the ITR6
 * object by reference through a fixed sequence of per-schedule importers. It then calls several
 * sheet Change handlers directly, before the Part B importers. ImportSchedule112A_115AD fills two
 * capital-gains sheets row by row, adding rows as needed. Both methods use the form field i as a
 * row counter and read the assessee, FY and AY from TPITRMod1 static state.
 */
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra;

public partial class frmITR6_26
{
	/// <summary>
	/// Requires TPITRMod1.intAssesseeNo and strFY to be set already, because they key both the
	/// deletes and the rows saved at the end.
	/// </summary>
	private void ImportFromJson(string FileName)
	{
		// The stored IAS detail rows for this assessee and year are deleted before the file is
		// read or checked.
		TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + TPITRMod1.strFY + "' ";
		Connect.RunSql(TPITRMod1.strsql);
		// The save loop at the end reads columns 0 to 3 of this sheet, and the empty-grid branch
		// cuts it back to 2 columns, so the width is set here before any importer writes to it.
		sprIASDetails_Sheet1.ColumnCount = 5;
		ITR6_26MainJson iTR6_26MainJson = JsonConvert.DeserializeObject<ITR6_26MainJson>(File.ReadAllText(FileName));
		// A JSON whose ITR object has no ITR6 section is rejected with a message. The delete above
		// has already run by then.
		if (Information.IsNothing(RuntimeHelpers.GetObjectValue(iTR6_26MainJson.ITR.ITR6)))
		{
			TPITRMod1.ShowErrorMessage("Please select ITR-6 Json file.");
			return;
		}
		// Each importer takes ITR6 by reference. Writing it back into the root after every call,
		// and re-reading it before the next one, means any importer that assigns a new instance
		// passes it on to all later steps.
		ITR6_26MainJson.ITRJSon.ITR6JSon ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPartA_GEN1(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPartA_GEN2(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPARTA_BS(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPARTA_IndBS(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPartA_PL(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPartA_IndPL(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPartA_OI(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPARTA_QD_OL(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportVerification(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleHP(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleBP(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		// Schedule DPM and DOA are imported only when present in the JSON; absent schedules leave
		// their sheets as they were.
		if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(iTR6_26MainJson.ITR.ITR6.ScheduleDPM)))
		{
			ITR6 = iTR6_26MainJson.ITR.ITR6;
			ImportScheduleDPM(ref ITR6);
			iTR6_26MainJson.ITR.ITR6 = ITR6;
		}
		if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(iTR6_26MainJson.ITR.ITR6.ScheduleDOA)))
		{
			ITR6 = iTR6_26MainJson.ITR.ITR6;
			ImportScheduleDOA(ref ITR6);
			iTR6_26MainJson.ITR.ITR6 = ITR6;
		}
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleDEP_DCG(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleESR(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSTCGFor23(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportLTCGFor23(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleCG(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleVDA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleOS(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleCYLA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleBFLA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleCFL(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleUD(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		// After Schedule UD is imported, an empty first cell of the UD sheet is filled with the
		// assessment year from TPITRMod1.strAY.
		if (Operators.CompareString(sprSchUD_Sheet1.Cells[0, 0].Text, "", false) == 0)
		{
			sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
		}
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule10AA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule80G_80RA_80GGA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule80GGC_80IAC_80LA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule80_IA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule80_IB(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule80_IC(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleVIA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleSI(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleEI_IF(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		// Schedules MAT and MATC follow the same rule as DPM and DOA: their importers run only
		// when the section exists.
		if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(iTR6_26MainJson.ITR.ITR6.ScheduleMAT)))
		{
			ITR6 = iTR6_26MainJson.ITR.ITR6;
			ImportScheduleMAT(ref ITR6);
			iTR6_26MainJson.ITR.ITR6 = ITR6;
		}
		if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(iTR6_26MainJson.ITR.ITR6.ScheduleMATC)))
		{
			ITR6 = iTR6_26MainJson.ITR.ITR6;
			ImportScheduleMATC(ref ITR6);
			iTR6_26MainJson.ITR.ITR6 = ITR6;
		}
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportBBS_TPSA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule115TD(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleFSI(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleFA(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleGST(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleFD(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportScheduleSH_AL(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportSchedule112A_115AD(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		// These Change handlers are called directly with a placeholder sender and an event for
		// cell 0,0. Whatever they derive from their sheets is refreshed from the imported data
		// before Part B is imported below.
		sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));
		sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
		sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
		sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
		sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPartB_TI(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		ITR6 = iTR6_26MainJson.ITR.ITR6;
		ImportPartB_TTI(ref ITR6);
		iTR6_26MainJson.ITR.ITR6 = ITR6;
		// Saving runs only when the IAS grid has data. The rows are deleted again, and the same
		// filtered select loads a table whose schema is used to build the new rows.
		if (sprIASDetails_Sheet1.NonEmptyRowCount > 0)
		{
			TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + TPITRMod1.strFY + "'";
			Connect.RunSql(TPITRMod1.strsql);
			TPITRMod1.strsql = "Select * from ITR6IASDetail where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + TPITRMod1.strFY + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			checked
			{
				// The loop counter is a checked short, so a grid with more than 32,767 non-empty
				// rows throws OverflowException. For example, 3 non-empty rows give num = 2 and
				// rows 0, 1 and 2 are saved.
				short num = (short)(sprIASDetails_Sheet1.NonEmptyRowCount - 1);
				for (short num2 = 0; num2 <= num; num2++)
				{
					DataRow row = table.NewRow();
					row["AssesseeNo"] = Conversions.ToString(TPITRMod1.intAssesseeNo);
					row["FY"] = TPITRMod1.strFY;
					// Column mapping: column 2 goes to Header, 3 to AccountType, 0 to Discription
					// and 1 to Amount.
					row["Header"] = sprIASDetails_Sheet1.Cells[num2, 2].Text;
					row["AccountType"] = sprIASDetails_Sheet1.Cells[num2, 3].Text;
					row["Discription"] = sprIASDetails_Sheet1.Cells[num2, 0].Text;
					// Conversion.Val takes the leading number from the value, so an empty cell
					// becomes 0 and "12abc" becomes 12.
					row["Amount"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIASDetails_Sheet1.Cells[num2, 1].Value));
					table.Rows.Add(row);
				}
			}
			// The rows were added to a table loaded by this same select, so the select and the
			// table are handed together to UpdateDataSet.
			Connect.UpdateDataSet(TPITRMod1.strsql, table);
		}
		else
		{
			// With nothing to save, the grid is reset to 2 columns and 2 blank rows. Setting
			// RowCount to 0 first discards any existing rows.
			sprIASDetails_Sheet1.Columns.Count = 2;
			sprIASDetails_Sheet1.RowCount = 0;
			sprIASDetails_Sheet1.RowCount = 2;
		}
	}

	/// <summary>
	/// Fills the 112A and 115AD sheets from their JSON detail lists, one sheet row per entry,
	/// writing columns 0 and 2 to 14 and never column 1. The shared field i is the row index. Each
	/// sheet grows once i reaches its last row, so one blank row always stays below the data.
	/// </summary>
	private void ImportSchedule112A_115AD(ref ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
	{
		checked
		{
			if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.Schedule112A)))
			{
				// i is a form-level field, so it is reset before the first sheet is filled.
				i = 0;
				if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.Schedule112A.Schedule112ADtls)))
				{
					List<ITR6_26MainJson.ITRJSon.Schedule112ADtlsJSon>.Enumerator enumerator = default(List<ITR6_26MainJson.ITRJSon.Schedule112ADtlsJSon>.Enumerator);
					try
					{
						enumerator = ITR6.Schedule112A.Schedule112ADtls.GetEnumerator();
						while (enumerator.MoveNext())
						{
							ITR6_26MainJson.ITRJSon.Schedule112ADtlsJSon current = enumerator.Current;
							// Example: with RowCount 3, entries at i = 0 and 1 fit as they are. At
							// i = 2 the test 2 >= 2 holds and RowCount becomes 4, leaving row 3
							// empty.
							if (i >= sprCG112A_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView obj = sprCG112A_Sheet1;
								obj.RowCount = obj.RowCount + 1;
							}
							sprCG112A_Sheet1.Cells[i, 0].Value = current.ShareOnOrBefore;
							sprCG112A_Sheet1.Cells[i, 2].Text = current.ISINCode;
							sprCG112A_Sheet1.Cells[i, 3].Text = current.ShareUnitName;
							sprCG112A_Sheet1.Cells[i, 4].Value = current.NumSharesUnits;
							sprCG112A_Sheet1.Cells[i, 5].Value = current.SalePricePerShareUnit;
							sprCG112A_Sheet1.Cells[i, 6].Value = current.TotSaleValue;
							sprCG112A_Sheet1.Cells[i, 7].Value = current.CostAcqWithoutIndx;
							sprCG112A_Sheet1.Cells[i, 8].Value = current.AcquisitionCost;
							sprCG112A_Sheet1.Cells[i, 9].Value = current.LTCGBeforelower6and11;
							sprCG112A_Sheet1.Cells[i, 10].Value = current.FairMktValuePerShareunit;
							sprCG112A_Sheet1.Cells[i, 11].Value = current.TotFairMktValueCapAst;
							sprCG112A_Sheet1.Cells[i, 12].Value = current.ExpExclCnctTransfer;
							sprCG112A_Sheet1.Cells[i, 13].Value = current.TotalDeductions;
							sprCG112A_Sheet1.Cells[i, 14].Value = current.Balance;
							i++;
						}
					}
					finally
					{
						// The list enumerator is disposed in finally, so an exception while
						// filling cells still ends the enumeration.
						enumerator.Dispose();
					}
				}
			}
			// Called with null sender and null event arguments. It runs even when Schedule112A is
			// missing, so the sheet's dependent values are still recalculated from whatever it
			// already holds.
			sprCG112A_Change(null, null);
			// i is reset again so the 115AD sheet starts filling at row 0, whatever count the 112A
			// loop left.
			i = 0;
			// If Schedule115AD or its detail list is missing, no rows are written, but its Change
			// handler still runs before returning.
			if (Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.Schedule115AD)) || Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.Schedule115AD.Schedule115ADDtls)))
			{
				sprCG115AD_Change(null, null);
				return;
			}
			List<ITR6_26MainJson.ITRJSon.Schedule115ADDtlsJSon>.Enumerator enumerator2 = default(List<ITR6_26MainJson.ITRJSon.Schedule115ADDtlsJSon>.Enumerator);
			try
			{
				enumerator2 = ITR6.Schedule115AD.Schedule115ADDtls.GetEnumerator();
				while (enumerator2.MoveNext())
				{
					ITR6_26MainJson.ITRJSon.Schedule115ADDtlsJSon current2 = enumerator2.Current;
					// Same growth rule as the 112A sheet, applied to sprCG115AD_Sheet1's own
					// RowCount.
					if (i >= sprCG115AD_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView obj = sprCG115AD_Sheet1;
						obj.RowCount = obj.RowCount + 1;
					}
					sprCG115AD_Sheet1.Cells[i, 0].Value = current2.ShareOnOrBefore;
					sprCG115AD_Sheet1.Cells[i, 2].Text = current2.ISINCode;
					sprCG115AD_Sheet1.Cells[i, 3].Text = current2.ShareUnitName;
					sprCG115AD_Sheet1.Cells[i, 4].Value = current2.NumSharesUnits;
					sprCG115AD_Sheet1.Cells[i, 5].Value = current2.SalePricePerShareUnit;
					sprCG115AD_Sheet1.Cells[i, 6].Value = current2.TotSaleValue;
					sprCG115AD_Sheet1.Cells[i, 7].Value = current2.CostAcqWithoutIndx;
					sprCG115AD_Sheet1.Cells[i, 8].Value = current2.AcquisitionCost;
					sprCG115AD_Sheet1.Cells[i, 9].Value = current2.LTCGBeforelower6and11;
					sprCG115AD_Sheet1.Cells[i, 10].Value = current2.FairMktValuePerShareunit;
					sprCG115AD_Sheet1.Cells[i, 11].Value = current2.TotFairMktValueCapAst;
					sprCG115AD_Sheet1.Cells[i, 12].Value = current2.ExpExclCnctTransfer;
					sprCG115AD_Sheet1.Cells[i, 13].Value = current2.TotalDeductions;
					sprCG115AD_Sheet1.Cells[i, 14].Value = current2.Balance;
					i++;
				}
			}
			finally
			{
				enumerator2.Dispose();
			}
			// Recalculates the 115AD sheet once all rows are filled, just as the missing-schedule
			// path does before returning.
			sprCG115AD_Change(null, null);
		}
	}
}
