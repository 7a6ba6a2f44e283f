/*
 * Copies capital-gains schedule rows from a deserialized ITR2 JSON object into the form's
 * spreadsheet grids, then calls each grid's change handler. Each import walks one detail list and
 * writes one grid row per entry, starting at row 0. When the entry index reaches the sheet's
 * current row count, the sheet grows by one row. Each import then invokes the matching Change
 * handler with a null sender and null args. A null section leaves its grid untouched, but that
 * grid's handler still runs.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2_24
	{
		/// <summary>
		/// Fills the 112A and 115AD grids with the same fourteen-column layout, columns 0 through
		/// 13 in order. Existing rows past the last imported entry are not cleared.
		/// </summary>
		private void ImportSchedule112A_115AD(ref ITR2_24MainJson objJSon)
		{
			short i = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule112A) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls))
			{
				foreach (var Sch112AData in objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls)
				{
					// A row is added only when needed. A sheet that starts with 3 rows and
					// receives 5 entries ends with 5 rows, while a sheet with more rows than
					// entries keeps its extra rows.
					if (i >= (int)sprCG112A_Sheet1.RowCount)
					{
						sprCG112A_Sheet1.RowCount = sprCG112A_Sheet1.RowCount + 1;
					}

					sprCG112A_Sheet1.Cells[i, 0].Value = Sch112AData.ShareOnOrBefore;
					sprCG112A_Sheet1.Cells[i, 1].Text = Sch112AData.ISINCode;
					sprCG112A_Sheet1.Cells[i, 2].Text = Sch112AData.ShareUnitName;
					sprCG112A_Sheet1.Cells[i, 3].Value = Sch112AData.NumSharesUnits;
					sprCG112A_Sheet1.Cells[i, 4].Value = Sch112AData.SalePricePerShareUnit;
					sprCG112A_Sheet1.Cells[i, 5].Value = Sch112AData.TotSaleValue;
					sprCG112A_Sheet1.Cells[i, 6].Value = Sch112AData.CostAcqWithoutIndx;
					sprCG112A_Sheet1.Cells[i, 7].Value = Sch112AData.AcquisitionCost;
					sprCG112A_Sheet1.Cells[i, 8].Value = Sch112AData.LTCGBeforelowerB1B2;
					sprCG112A_Sheet1.Cells[i, 9].Value = Sch112AData.FairMktValuePerShareunit;
					sprCG112A_Sheet1.Cells[i, 10].Value = Sch112AData.TotFairMktValueCapAst;
					sprCG112A_Sheet1.Cells[i, 11].Value = Sch112AData.ExpExclCnctTransfer;
					sprCG112A_Sheet1.Cells[i, 12].Value = Sch112AData.TotalDeductions;
					sprCG112A_Sheet1.Cells[i, 13].Value = Sch112AData.Balance;

					// Checked arithmetic throws OverflowException after 32767 entries instead of
					// wrapping to a negative row index.
					i = checked((short)(i + 1));
				}
			}

			// Runs even when no 112A data was imported.
			sprCG112A_Change(null, null);

			// Reset so the 115AD grid also fills from row 0.
			i = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls))
			{
				foreach (var Sch115ADData in objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls)
				{
					if (i >= (int)sprCG115AD_Sheet1.RowCount)
					{
						sprCG115AD_Sheet1.RowCount = sprCG115AD_Sheet1.RowCount + 1;
					}
					sprCG115AD_Sheet1.Cells[i, 0].Value = Sch115ADData.ShareOnOrBefore;
					sprCG115AD_Sheet1.Cells[i, 1].Text = Sch115ADData.ISINCode;
					sprCG115AD_Sheet1.Cells[i, 2].Text = Sch115ADData.ShareUnitName;
					sprCG115AD_Sheet1.Cells[i, 3].Value = Sch115ADData.NumSharesUnits;
					sprCG115AD_Sheet1.Cells[i, 4].Value = Sch115ADData.SalePricePerShareUnit;
					sprCG115AD_Sheet1.Cells[i, 5].Value = Sch115ADData.TotSaleValue;
					sprCG115AD_Sheet1.Cells[i, 6].Value = Sch115ADData.CostAcqWithoutIndx;
					sprCG115AD_Sheet1.Cells[i, 7].Value = Sch115ADData.AcquisitionCost;
					sprCG115AD_Sheet1.Cells[i, 8].Value = Sch115ADData.LTCGBeforelowerB1B2;
					sprCG115AD_Sheet1.Cells[i, 9].Value = Sch115ADData.FairMktValuePerShareunit;
					sprCG115AD_Sheet1.Cells[i, 10].Value = Sch115ADData.TotFairMktValueCapAst;
					sprCG115AD_Sheet1.Cells[i, 11].Value = Sch115ADData.ExpExclCnctTransfer;
					sprCG115AD_Sheet1.Cells[i, 12].Value = Sch115ADData.TotalDeductions;
					sprCG115AD_Sheet1.Cells[i, 13].Value = Sch115ADData.Balance;

					i = checked((short)(i + 1));
				}
			}
			sprCG115AD_Change(null, null);
		}

		private void ImportScheduleVDA(ref ITR2_24MainJson objJSon)
		{
			short i = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls))
			{
				foreach (var SchVDAData in objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls)
				{
					if (i >= (int)sprVDA_Sheet1.RowCount)
					{
						sprVDA_Sheet1.RowCount = sprVDA_Sheet1.RowCount + 1;
					}

					// A date is written only when it parses, reformatted as day/month/year text.
					// An unparseable date leaves the cell's previous text.
					if (Information.IsDate(SchVDAData.DateofAcquisition))
						sprVDA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(SchVDAData.DateofAcquisition), "dd/MM/yyyy");
					if (Information.IsDate(SchVDAData.DateofTransfer))
						sprVDA_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(SchVDAData.DateofTransfer), "dd/MM/yyyy");

					// Only the exact, case-sensitive code "CG" gets a label, because the
					// comparison is binary. Any other head leaves column 2 as it was.
					if (Operators.CompareString(SchVDAData.HeadUndIncTaxed, "CG", false) == 0)
						sprVDA_Sheet1.Cells[i, 2].Text = "CG:Capital Gain";

					sprVDA_Sheet1.Cells[i, 3].Value = SchVDAData.AcquisitionCost;
					sprVDA_Sheet1.Cells[i, 4].Value = SchVDAData.ConsidReceived;
					sprVDA_Sheet1.Cells[i, 5].Value = SchVDAData.IncomeFromVDA;

					i = checked((short)(i + 1));
				}
				// The total is set only when the VDA section and its detail list exist. Otherwise
				// the textbox keeps its previous text.
				txttotVDA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleVDA.TotIncCapGain);
			}
			sprVDA_Change(null, null);
		}
	}
}
