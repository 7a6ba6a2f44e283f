/*
 * Moves the VDA schedule between the sprVDA grid and the ITR6 JSON object, in both directions.
 * GenerateScheduleVDA turns each non-empty grid row into a ScheduleVDADtlsJson entry, writing
 * dates as yyyy-MM-dd and amounts as rounded longs, then copies the two total text boxes.
 * ImportScheduleVDA does the reverse: it grows the grid as needed, writes dates as dd/MM/yyyy and
 * then calls sprVDA_Change. Both methods use the same column order: acquisition date, transfer
 * date, head, cost, consideration, income.
 */
using BriteRex.API21;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

partial class frmITR6_24
{
	public void GenerateScheduleVDA(ref ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
	{
		// A new schedule and an empty list are always created, so an empty grid gives a schedule
		// with no rows and unset totals.
		ITR6.ScheduleVDA = new ScheduleVDAJson();
		ITR6.ScheduleVDA.ScheduleVDADtls = new List<ScheduleVDAJson.ScheduleVDADtlsJson>();
		if (sprVDA_Sheet1.NonEmptyRowCount > 0)
		{
			// Reads rows 0 to NonEmptyRowCount-1, which assumes the filled rows run without gaps
			// from the top; the checked cast throws above 32767 rows.
			short i = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1));
			for (int j = 0; j <= i; j += 1)
			{
				var sch_VDA = new ScheduleVDAJson.ScheduleVDADtlsJson();
				// Conversions.ToDate throws if the cell text cannot be read as a date.
				sch_VDA.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[(int)j, 0].Text).ToString("yyyy-MM-dd");
				sch_VDA.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[(int)j, 1].Text).ToString("yyyy-MM-dd");
				// Any other head text leaves HeadUndIncTaxed unset.
				if (Operators.CompareString(sprVDA_Sheet1.Cells[(int)j, 2].Text, "BI : Business Income", TextCompare: false) == 0)
				{
					sch_VDA.HeadUndIncTaxed = "BI";
				}
				else if (Operators.CompareString(sprVDA_Sheet1.Cells[(int)j, 2].Text, "CG : Capital Gain", TextCompare: false) == 0)
				{
					sch_VDA.HeadUndIncTaxed = "CG";
				}
				// Conversion.Val gives 0 for a blank cell, and Math.Round rounds halves to even,
				// so 2.5 becomes 2.
				sch_VDA.AcquisitionCost = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[(int)j, 3].Value))));
				sch_VDA.ConsidReceived = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[(int)j, 4].Value))));
				sch_VDA.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[(int)j, 5].Value))));
				ITR6.ScheduleVDA.ScheduleVDADtls.Add(sch_VDA);
			}
			ITR6.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(txtTotalVDABP.Text)));
			ITR6.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txtTotalVDACG.Text)));
		}
	}

	private void ImportScheduleVDA(ref ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
	{
		short num = 0;
		if (!(Information.IsNothing(ITR6.ScheduleVDA) || Information.IsNothing(ITR6.ScheduleVDA.ScheduleVDADtls)))
		{
			foreach (ScheduleVDAJson.ScheduleVDADtlsJson sch_VDA in ITR6.ScheduleVDA.ScheduleVDADtls)
			{
				// Rows are filled in order, and one row is added only when the index reaches
				// RowCount.
				if (num >= sprVDA_Sheet1.RowCount)
				{
					FarPoint.Win.Spread.SheetView sheetView = sprVDA_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
					sheetView.RowCount = checked(sheetView2.RowCount + 1);
				}
				// A missing or invalid date leaves the cell as it was.
				if (Information.IsDate(sch_VDA.DateofAcquisition))
				{
					sprVDA_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(sch_VDA.DateofAcquisition), "dd/MM/yyyy");
				}
				if (Information.IsDate(sch_VDA.DateofTransfer))
				{
					sprVDA_Sheet1.Cells[(int)num, 1].Text = Strings.Format(Conversions.ToDate(sch_VDA.DateofTransfer), "dd/MM/yyyy");
				}
				if (Operators.CompareString(sch_VDA.HeadUndIncTaxed, "BI", TextCompare: false) == 0)
				{
					sprVDA_Sheet1.Cells[(int)num, 2].Text = "BI : Business Income";
				}
				else if (Operators.CompareString(sch_VDA.HeadUndIncTaxed, "CG", TextCompare: false) == 0)
				{
					sprVDA_Sheet1.Cells[(int)num, 2].Text = "CG : Capital Gain";
				}
				sprVDA_Sheet1.Cells[(int)num, 3].Value = sch_VDA.AcquisitionCost;
				sprVDA_Sheet1.Cells[(int)num, 4].Value = sch_VDA.ConsidReceived;
				sprVDA_Sheet1.Cells[(int)num, 5].Value = sch_VDA.IncomeFromVDA;
				num = checked((short)(num + 1));
			}
			txtTotalVDABP.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncBusiness);
			txtTotalVDACG.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncCapGain);
		}
		// Runs even when nothing was imported, with a null sender and null arguments.
		sprVDA_Change(null, null);
	}
}
