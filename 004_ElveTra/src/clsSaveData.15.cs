/*
 * Replaces an assessee's tax-credit and tax-payment records for the current assessment year
 * (TPITRMod1.strAY) with the rows typed into the ITR-1 or ITR-4 entry forms' spreadsheet grids.
 * Each method first deletes the stored rows, then selects with the same filter to get an empty
 * DataTable that carries the table's schema. It copies each non-blank grid row into a new DataRow,
 * and hands that table and its select text to Connect.UpdateDataSet to write it back. ITRName
 * picks the form: "1" reads frmITR1_26 and "4" reads frmITR4_26. Any other value deletes the old
 * rows and saves nothing new.
 */
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class clsSaveData
{
/// <summary>
/// Rebuilds the TDSDetails rows for one assessee and year from the TDS and TCS grids. The stored
/// rows are fully replaced, not merged, so a grid row the user cleared simply disappears from the
/// database.
/// </summary>
private void SaveTDS_TCS2026(string ITRName, long lnAssNo)
{
	// The delete must run before the select below. That way the table starts with none of the old
	// rows for this filter, and what the grids contribute becomes the whole set.
	TPITRMod1.strsql = "delete from TDSDetails where AssesseeNo='" + lnAssNo + "' and AY='" + TPITRMod1.strAY + "' AND TDSfor='Other'";
	Connect.RunSql(TPITRMod1.strsql);
	// Reuses the shared strsql field, and the same text is later given to UpdateDataSet, so
	// nothing between here and the save may reassign TPITRMod1.strsql.
	TPITRMod1.strsql = "Select * from TDSDetails where AssesseeNo='" + lnAssNo + "' and AY='" + TPITRMod1.strAY + "' AND TDSfor='Other'";
	DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
	string sSheetName = ITRName;
	// CompareString with TextCompare false is a binary, case-sensitive compare that returns 0 on
	// equality. "1" takes the else branch, "4" the inner branch, and anything else adds no rows.
	if (Operators.CompareString(sSheetName, "1", TextCompare: false) != 0)
	{
		if (Operators.CompareString(sSheetName, "4", TextCompare: false) == 0)
		{
			// NonEmptyRowCount - 1 is the last row index to visit. An empty grid gives -1, so the
			// loop body never runs. Row and lastRow are checked, so overflow throws instead of
			// wrapping.
			for (int lastRow = checked(My.MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
			{
				// Column 0 (the TAN) decides whether a row is kept. A row with a blank TAN is
				// skipped even if its amounts are filled in.
				if (Operators.CompareString(My.MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
				{
					DataRow dataRow = dataTable.NewRow();
					dataRow["AssesseeNo"] = lnAssNo.ToString();
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["TDSfor"] = "";
					dataRow["Description"] = "from Salary";
					dataRow["TDSTCS"] = "TDS";
					dataRow["DeductorName"] = My.MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[row, 1].Text;
					dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[row, 0].Text;
					// Conversion.Val parses the leading number in the cell's text. For example,
					// "12.5" gives 12.5 and "abc" gives 0, so non-numeric amounts are saved as
					// zero rather than raising an error.
					dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[row, 2].Value));
					dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[row, 3].Value));
					// On this salary grid, claimed amount is read from the same column 3 as tax
					// deducted, so both fields get the same value and no carry-forward is stored.
					dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[row, 3].Value));
					dataTable.Rows.Add(dataRow);
				}
			}
			// This grid's column layout differs from the salary grid. Amount paid comes from
			// column 5, deducted from 3, claimed from 4 and carried forward from 7, and no
			// deductor name is stored.
			for (int lastRow = checked(My.MyProject.Forms.frmITR4_26.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
			{
				if (Operators.CompareString(My.MyProject.Forms.frmITR4_26.sprTDSOnOthThanSal_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
				{
					DataRow dataRow = dataTable.NewRow();
					dataRow["AssesseeNo"] = lnAssNo.ToString();
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["TDSfor"] = "";
					dataRow["Description"] = "from Other Sources";
					dataRow["TDSTCS"] = "TDS";
					dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR4_26.sprTDSOnOthThanSal_Sheet1.Cells[row, 0].Text;
					dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDSOnOthThanSal_Sheet1.Cells[row, 5].Value));
					dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDSOnOthThanSal_Sheet1.Cells[row, 3].Value));
					dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDSOnOthThanSal_Sheet1.Cells[row, 4].Value));
					// AmountCarryfd is set only on some grids. On the rest the column keeps
					// whatever default the DataTable schema gives a new row.
					dataRow["AmountCarryfd"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDSOnOthThanSal_Sheet1.Cells[row, 7].Value));
					dataTable.Rows.Add(dataRow);
				}
			}
			// Uses the same column layout as the ITR-1 26QC grid below: name 1, paid 2, year 3,
			// tax 4 (used for both deducted and claimed), carried forward 5.
			for (int lastRow = checked(My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
			{
				if (Operators.CompareString(My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
				{
					DataRow dataRow = dataTable.NewRow();
					dataRow["AssesseeNo"] = lnAssNo.ToString();
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["TDSfor"] = "";
					dataRow["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
					dataRow["TDSTCS"] = "TDS";
					dataRow["DeductorName"] = My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 1].Text;
					dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 0].Text;
					dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 2].Value));
					// DeductedYear is stored as the raw cell value without Val, so its type and
					// format depend on what the grid cell holds.
					dataRow["DeductedYear"] = RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 3].Value);
					dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 4].Value));
					dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 4].Value));
					dataRow["AmountCarryfd"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_26.sprTDS26QC_Sheet1.Cells[row, 5].Value));
					dataTable.Rows.Add(dataRow);
				}
			}
			// This loop reads frmITR1_26's TCS grid, not a grid on frmITR4_26, and uses columns 6,
			// 4, 5 and 8 for paid, deducted, claimed and carried forward.
			for (int lastRow = checked(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
			{
				if (Operators.CompareString(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
				{
					DataRow dataRow = dataTable.NewRow();
					dataRow["AssesseeNo"] = lnAssNo.ToString();
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["TDSfor"] = "";
					dataRow["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
					dataRow["TDSTCS"] = "TCS";
					dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 0].Text;
					dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 6].Value));
					dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 4].Value));
					dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 5].Value));
					dataRow["AmountCarryfd"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 8].Value));
					dataTable.Rows.Add(dataRow);
				}
			}
		}
	}
	else
	{
		// ITR-1 path: four grids (salary, other sources, 26QC, TCS) are appended in that order,
		// each row tagged with a Description and a TDSTCS value of "TDS" or "TCS".
		for (int lastRow = checked(My.MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
		{
			if (Operators.CompareString(My.MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
			{
				DataRow dataRow = dataTable.NewRow();
				dataRow["AssesseeNo"] = lnAssNo.ToString();
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["TDSfor"] = "";
				dataRow["Description"] = "from Salary";
				dataRow["TDSTCS"] = "TDS";
				dataRow["DeductorName"] = My.MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[row, 1].Text;
				dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[row, 0].Text;
				dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[row, 2].Value));
				dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[row, 3].Value));
				dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[row, 3].Value));
				dataTable.Rows.Add(dataRow);
			}
		}
		// Unlike the ITR-4 other-sources grid, this one stores the deductor name and the deducted
		// year, and takes tax from column 4 for both deducted and claimed.
		for (int lastRow = checked(My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
		{
			if (Operators.CompareString(My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
			{
				DataRow dataRow = dataTable.NewRow();
				dataRow["AssesseeNo"] = lnAssNo.ToString();
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["TDSfor"] = "";
				dataRow["Description"] = "from Other Sources";
				dataRow["TDSTCS"] = "TDS";
				dataRow["DeductorName"] = My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 1].Text;
				dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 0].Text;
				dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 2].Value));
				// Raw object again, as on the 26QC grids. Only the amount columns go through Val.
				dataRow["DeductedYear"] = RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 3].Value);
				dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 4].Value));
				dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 4].Value));
				dataRow["AmountCarryfd"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS16A_Sheet1.Cells[row, 5].Value));
				dataTable.Rows.Add(dataRow);
			}
		}
		for (int lastRow = checked(My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
		{
			if (Operators.CompareString(My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
			{
				DataRow dataRow = dataTable.NewRow();
				dataRow["AssesseeNo"] = lnAssNo.ToString();
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["TDSfor"] = "";
				dataRow["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
				dataRow["TDSTCS"] = "TDS";
				dataRow["DeductorName"] = My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 1].Text;
				dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 0].Text;
				dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 2].Value));
				dataRow["DeductedYear"] = RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 3].Value);
				dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 4].Value));
				dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 4].Value));
				dataRow["AmountCarryfd"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTDS26QC_Sheet1.Cells[row, 5].Value));
				dataTable.Rows.Add(dataRow);
			}
		}
		// The ITR-1 TCS grid uses the same column positions as the 26QC grid (1 to 5), unlike the
		// ITR-4 branch's reading of this same grid with columns 6, 4, 5 and 8.
		for (int lastRow = checked(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = checked(row + 1))
		{
			if (Operators.CompareString(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 0].Text, "", TextCompare: false) != 0)
			{
				DataRow dataRow = dataTable.NewRow();
				dataRow["AssesseeNo"] = lnAssNo.ToString();
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["TDSfor"] = "";
				dataRow["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
				dataRow["TDSTCS"] = "TCS";
				dataRow["DeductorName"] = My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 1].Text;
				dataRow["DeductorTAN"] = My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 0].Text;
				dataRow["AmountPaid"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 2].Value));
				dataRow["DeductedYear"] = RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 3].Value);
				dataRow["TaxDeducted"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 4].Value));
				dataRow["AmountClaimed"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 4].Value));
				dataRow["AmountCarryfd"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_26.sprTCS_Sheet1.Cells[row, 5].Value));
				dataTable.Rows.Add(dataRow);
			}
		}
	}
	// Writes the added rows back, using the select text that produced the table. This runs even
	// when no grid rows were added, so after an unrecognised ITRName the year's rows for this
	// filter end up deleted.
	Connect.UpdateDataSet(TPITRMod1.strsql, dataTable);
}

/// <summary>
/// Replaces the assessee's advance-tax and self-assessment payment rows for the year. Each dated
/// row in the payment grid is sent to one of two tables, depending on whether InstallmentNo
/// recognises its date.
/// </summary>
private void SaveAdv_SATaxDetails2026(string ITRName, long lnAssNo)
{
	// Both tables are cleared before either is selected, so each DataTable starts empty and the
	// grid becomes the complete replacement for both.
	TPITRMod1.strsql = "Delete From AdvTaxDetails where AssesseeNo='" + lnAssNo + "'  and AY='" + TPITRMod1.strAY + "'";
	Connect.RunSql(TPITRMod1.strsql);
	// AssesseeNo is compared here as an unquoted number, while AdvTaxDetails above compares it to
	// a quoted string.
	TPITRMod1.strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + lnAssNo + " AND AY = '" + TPITRMod1.strAY + "'";
	Connect.RunSql(TPITRMod1.strsql);
	// Local sSql and sSql2 hold the selects, so the later UpdateDataSet calls do not depend on
	// TPITRMod1.strsql, which is left holding the second delete.
	string sSql = "Select * From AdvTaxDetails where AssesseeNo='" + lnAssNo + "'  and AY='" + TPITRMod1.strAY + "'";
	DataTable dataTable = Connect.GetTable(sSql);
	string sSql2 = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + lnAssNo + " AND AY = '" + TPITRMod1.strAY + "'";
	DataTable dataTable2 = Connect.GetTable(sSql2);
	string sSheetName = ITRName;
	if (Operators.CompareString(sSheetName, "1", TextCompare: false) != 0)
	{
		if (Operators.CompareString(sSheetName, "4", TextCompare: false) == 0)
		{
			checked
			{
				// The row bound is cast to short inside a checked block. A grid with more than
				// 32768 non-empty rows would throw OverflowException here rather than wrap.
				short lastRow = (short)(My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.NonEmptyRowCount - 1);
				for (short row = 0; row <= lastRow; row = (short)(row + 1))
				{
					// Rows whose date cell is not a date per Information.IsDate are skipped
					// entirely and land in neither table. That includes rows with a blank date.
					if (!Information.IsDate(My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 2].Text))
					{
						continue;
					}
					// The date is sent to AdvTaxDetails when InstallmentNo returns a positive
					// number and to TaxPaidbeforeSelfAssessment otherwise. InstallmentNo is called
					// again on the next branch for the same date, so it must return the same
					// result for the same input.
					if (InstallmentNo(Conversions.ToDate(My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 2].Text)) > 0)
					{
						DataRow dataRow = dataTable.NewRow();
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["AssesseeNo"] = lnAssNo;
						dataRow["InstallmentNo"] = InstallmentNo(Conversions.ToDate(My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 2].Text));
						dataRow["BSRCode"] = My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 1].Text;
						// ChallanDate stores the cell's text as typed, not the parsed DateTime, so
						// the stored format follows the grid's display.
						dataRow["ChallanDate"] = My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 2].Text;
						dataRow["ChallanNo"] = My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 3].Text;
						dataRow["ChallanAmount"] = Conversion.Val(My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 4].Text);
						dataTable.Rows.Add(dataRow);
					}
					else
					{
						// A non-installment payment uses different column names (DateOfPayment,
						// ChallanSrNo, Amount) but reads the same grid columns 1 to 4 as the
						// installment branch.
						DataRow dataRow = dataTable2.NewRow();
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["AssesseeNo"] = lnAssNo;
						dataRow["BSRCode"] = My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 1].Text;
						dataRow["DateOfPayment"] = My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 2].Text;
						dataRow["ChallanSrNo"] = My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 3].Text;
						dataRow["Amount"] = Conversion.Val(My.MyProject.Forms.frmITR4_26.sprTaxPayment_Sheet1.Cells[row, 4].Text);
						dataTable2.Rows.Add(dataRow);
					}
				}
			}
		}
	}
	else
	{
		checked
		{
			// The ITR-1 form's grid is named sprTxPayment_Sheet1, while ITR-4 uses
			// sprTaxPayment_Sheet1, and both are read with the same column layout.
			short lastRow = (short)(My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.NonEmptyRowCount - 1);
			for (short row = 0; row <= lastRow; row = (short)(row + 1))
			{
				if (!Information.IsDate(My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 2].Text))
				{
					continue;
				}
				// Same split as the ITR-4 branch: a positive installment number goes to dataTable,
				// and zero or negative goes to dataTable2.
				if (InstallmentNo(Conversions.ToDate(My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 2].Text)) > 0)
				{
					DataRow dataRow = dataTable.NewRow();
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["AssesseeNo"] = lnAssNo;
					dataRow["InstallmentNo"] = InstallmentNo(Conversions.ToDate(My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 2].Text));
					dataRow["BSRCode"] = My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 1].Text;
					dataRow["ChallanDate"] = My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 2].Text;
					dataRow["ChallanNo"] = My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 3].Text;
					dataRow["ChallanAmount"] = Conversion.Val(My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 4].Text);
					dataTable.Rows.Add(dataRow);
				}
				else
				{
					// BSR code comes from column 1, date from 2, challan serial from 3 and amount
					// from 4. Val turns a blank or non-numeric amount into 0.
					DataRow dataRow = dataTable2.NewRow();
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["AssesseeNo"] = lnAssNo;
					dataRow["BSRCode"] = My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 1].Text;
					dataRow["DateOfPayment"] = My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 2].Text;
					dataRow["ChallanSrNo"] = My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 3].Text;
					dataRow["Amount"] = Conversion.Val(My.MyProject.Forms.frmITR1_26.sprTxPayment_Sheet1.Cells[row, 4].Text);
					dataTable2.Rows.Add(dataRow);
				}
			}
		}
	}
	// Each table is saved with the select that loaded it. The two saves are separate calls, so if
	// the second fails, the first table's rows are already written.
	Connect.UpdateDataSet(sSql, dataTable);
	// Runs even when dataTable2 received no rows, in which case the year's self-assessment rows
	// stay deleted.
	Connect.UpdateDataSet(sSql2, dataTable2);
}
}
