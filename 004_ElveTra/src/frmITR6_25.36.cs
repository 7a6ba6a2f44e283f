/*
 * Moves the virtual digital asset schedule between the sprVDA grid and the ITR6 JSON model in both
 * directions. GenerateScheduleVDA reads each filled grid row into a detail entry and copies the
 * two totals from their text boxes. ImportScheduleVDA does the reverse: it writes each detail into
 * the grid, adding rows as needed, and then fills the total boxes. Both directions use the same
 * six-column layout: acquisition date, transfer date, income head, cost, consideration and income.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR6_25 : Form
{
	public void GenerateScheduleVDA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
	{
		// The schedule is always replaced, so any earlier entries in ITR6 are discarded.
		ITR6.ScheduleVDA = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVDAJson();
		ITR6.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();
		// With no filled rows, the detail list stays empty and both totals keep their default
		// values.
		if (this.sprVDA_Sheet1.NonEmptyRowCount > 0)
		{
			checked
			{
				// The checked short cast limits the row count to 32767; above that it throws
				// OverflowException.
				int num = (short)(this.sprVDA_Sheet1.NonEmptyRowCount - 1);
				BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVDADtlsJson = default(BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson);
				for (short num2 = 0; num2 <= num; num2 = (short)unchecked(num2 + 1))
				{
					scheduleVDADtlsJson = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();
					// Grid dates are parsed and rewritten as yyyy-MM-dd for the JSON.
					scheduleVDADtlsJson.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[num2, 0].Text).ToString("yyyy-MM-dd");
					scheduleVDADtlsJson.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[num2, 1].Text).ToString("yyyy-MM-dd");
					// Any head text other than these two exact labels leaves HeadUndIncTaxed
					// unset.
					if (Operators.CompareString(sprVDA_Sheet1.Cells[num2, 2].Text, "BI : Business Income", TextCompare: false) == 0)
					{
						scheduleVDADtlsJson.HeadUndIncTaxed = "BI";
					}
					else if (Operators.CompareString(sprVDA_Sheet1.Cells[num2, 2].Text, "CG : Capital Gain", TextCompare: false) == 0)
					{
						scheduleVDADtlsJson.HeadUndIncTaxed = "CG";
					}
					// Val parses the leading number, and Math.Round uses banker's rounding by
					// default, so 1234.5 becomes 1234 and 1235.5 becomes 1236.
					scheduleVDADtlsJson.AcquisitionCost = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[num2, 3].Value)));
					scheduleVDADtlsJson.ConsidReceived = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[num2, 4].Value)));
					scheduleVDADtlsJson.IncomeFromVDA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[num2, 5].Value)));
					ITR6.ScheduleVDA.ScheduleVDADtls.Add(scheduleVDADtlsJson);
				}
				ITR6.ScheduleVDA.TotIncBusiness = (long)Math.Round(Conversion.Val(txtTotalVDABP.Text));
				ITR6.ScheduleVDA.TotIncCapGain = (long)Math.Round(Conversion.Val(txtTotalVDACG.Text));
			}
		}
	}

	private void ImportScheduleVDA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
	{
		short num = 0;
		if (!Information.IsNothing(ITR6.ScheduleVDA) && !Information.IsNothing(ITR6.ScheduleVDA.ScheduleVDADtls))
		{
			List<BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>.Enumerator enumerator = ITR6.ScheduleVDA.ScheduleVDADtls.GetEnumerator();
			try
			{
				while (enumerator.MoveNext())
				{
					checked
					{
						BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson current = enumerator.Current;
						// Rows are added one at a time, so the grid can hold every imported entry.
						if (num >= sprVDA_Sheet1.RowCount)
						{
							SheetView sheetView = sprVDA_Sheet1;
							sheetView.RowCount = sheetView.RowCount + 1;
						}
						// Dates that do not parse leave the cell unchanged rather than throwing.
						if (Information.IsDate(current.DateofAcquisition))
						{
							sprVDA_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(current.DateofAcquisition), "dd/MM/yyyy");
						}
						if (Information.IsDate(current.DateofTransfer))
						{
							sprVDA_Sheet1.Cells[num, 1].Text = Strings.Format(Conversions.ToDate(current.DateofTransfer), "dd/MM/yyyy");
						}
						if (Operators.CompareString(current.HeadUndIncTaxed, "BI", TextCompare: false) == 0)
						{
							sprVDA_Sheet1.Cells[num, 2].Text = "BI : Business Income";
						}
						else if (Operators.CompareString(current.HeadUndIncTaxed, "CG", TextCompare: false) == 0)
						{
							sprVDA_Sheet1.Cells[num, 2].Text = "CG : Capital Gain";
						}
						sprVDA_Sheet1.Cells[num, 3].Value = current.AcquisitionCost;
						sprVDA_Sheet1.Cells[num, 4].Value = current.ConsidReceived;
						sprVDA_Sheet1.Cells[num, 5].Value = current.IncomeFromVDA;
						// The short row index overflows under checked arithmetic after 32767
						// entries.
						num = (short)(num + 1);
					}
				}
			}
			finally
			{
				enumerator.Dispose();
			}
			txtTotalVDABP.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncBusiness);
			txtTotalVDACG.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncCapGain);
		}
		// This runs even when no schedule was imported, with null sender and arguments.
		sprVDA_Change(null, null);
	}
}
