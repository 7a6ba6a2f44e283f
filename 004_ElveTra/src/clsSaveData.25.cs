/*
 * Replaces the stored balance sheet of one assessee for the current financial year with the
 * figures shown in the balance-sheet grid of frmITR3_25. The method deletes any rows keyed by
 * AssesseeNo and TPITRMod1.strFY. It then re-selects that now-empty set to get a table with the
 * right columns and fills one new row from fixed grid rows in a single value column. Finally it
 * writes the row back through Connect.UpdateDataSet. It uses shared state: TPITRMod1.strFY
 * supplies the year, TPITRMod1.strsql carries the SQL text between calls, and the form's grid
 * supplies every amount.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;

namespace ElveTra
{
    public partial class clsSaveData
	{
		/// <summary>
		/// Saving works as delete-then-insert rather than an update, so repeated saves leave one
		/// freshly built row for the assessee and year instead of adding more.
		/// </summary>
		public void SaveBSIndOrHUF25(string lnAssNoNew)
		{
			// Every amount is read from grid column index 6; the string "6" is converted back to
			// the integer 6 on each cell read, so changing this one value moves all fields
			// together.
			string valueColumn = Conversions.ToString(6);
			// Single quotes are doubled so the number stays inside the SQL string literal, e.g.
			// A'1 becomes A''1; only the SQL text uses this escaped form.
			string assesseeNoSql = lnAssNoNew.ToString().Replace("'", "''");
			// Clearing the old row first is what lets the insert below succeed on a second save of
			// the same assessee and year.
			TPITRMod1.strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" + assesseeNoSql + "' and FY='" + TPITRMod1.strFY.ToString() + "' ";
			Connect.RunSql(TPITRMod1.strsql);
			// Because the delete has just run, this select returns an empty table that still
			// carries the column schema. The same text stays in strsql and is passed to
			// Connect.UpdateDataSet, so strsql must not be reassigned in between.
			TPITRMod1.strsql = "Select * from FinBSIndOrHUF where AssesseeNo='" + assesseeNoSql + "' and FY='" + TPITRMod1.strFY.ToString() + "'";
			DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			DataRow dataRow = dataTable.NewRow();
			// The unescaped value is stored here, since a DataRow field is not SQL text and needs
			// no quote doubling.
			dataRow["AssesseeNo"] = lnAssNoNew.ToString();
			dataRow["FY"] = TPITRMod1.strFY.ToString();
			// No business name is read from the grid; an empty string is stored.
			dataRow["BusinessName"] = "";
			// Conversion.Val takes the leading numeric part of the cell's text, so "1200abc" gives
			// 1200 and blank or non-numeric text gives 0. Grid row indexes are fixed positions,
			// and grid rows between them, such as 2 and 7 to 10, are not stored.
			dataRow["PropritorCapital"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[1, Conversions.ToInteger(valueColumn)].Value);
			dataRow["RevaluationReserve"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[3, Conversions.ToInteger(valueColumn)].Value);
			dataRow["CapitalReserve"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[4, Conversions.ToInteger(valueColumn)].Value);
			dataRow["StatutaryReserve"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[5, Conversions.ToInteger(valueColumn)].Value);
			dataRow["AnyOtherReserve"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[6, Conversions.ToInteger(valueColumn)].Value);
			dataRow["ForeginCurrencyLoan"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[11, Conversions.ToInteger(valueColumn)].Value);
			dataRow["SecLoanFromBank"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[13, Conversions.ToInteger(valueColumn)].Value);
			dataRow["SecLoanFromOther"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[14, Conversions.ToInteger(valueColumn)].Value);
			dataRow["UnSecLoanFromBank"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[18, Conversions.ToInteger(valueColumn)].Value);
			dataRow["UnSecLoanFromOther"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[19, Conversions.ToInteger(valueColumn)].Value);
			dataRow["DeferredtaxLiability"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[22, Conversions.ToInteger(valueColumn)].Value);
			dataRow["AdvITAct"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[24, Conversions.ToInteger(valueColumn)].Value);
			dataRow["AdvOther"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[25, Conversions.ToInteger(valueColumn)].Value);
			// Gross block and depreciation come from rows 29 and 30 and are stored as separate
			// fields; row 31 is skipped and no net figure is saved.
			dataRow["GrossBlock"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[29, Conversions.ToInteger(valueColumn)].Value);
			dataRow["Depriciation"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[30, Conversions.ToInteger(valueColumn)].Value);
			dataRow["CapitalWorkInProgress"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[32, Conversions.ToInteger(valueColumn)].Value);
			dataRow["QuotedGovtOthSecurities"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[36, Conversions.ToInteger(valueColumn)].Value);
			dataRow["UnquotedGovtOthSecurities"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[37, Conversions.ToInteger(valueColumn)].Value);
			dataRow["EquityShare"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[40, Conversions.ToInteger(valueColumn)].Value);
			dataRow["PreferenceShare"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[41, Conversions.ToInteger(valueColumn)].Value);
			dataRow["Debenture"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[42, Conversions.ToInteger(valueColumn)].Value);
			// Rows 48 to 51 map one-to-one to the four inventory fields, and row 52 is skipped.
			dataRow["PackagingMaterial"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[48, Conversions.ToInteger(valueColumn)].Value);
			dataRow["RawMaterial"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[49, Conversions.ToInteger(valueColumn)].Value);
			dataRow["StockInProcess"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[50, Conversions.ToInteger(valueColumn)].Value);
			dataRow["FinishedGood"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[51, Conversions.ToInteger(valueColumn)].Value);
			dataRow["SundryDebtors"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[53, Conversions.ToInteger(valueColumn)].Value);
			dataRow["CashInHand"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[55, Conversions.ToInteger(valueColumn)].Value);
			dataRow["BalanceWithBank"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[56, Conversions.ToInteger(valueColumn)].Value);
			dataRow["OtherCurrentAsset"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[58, Conversions.ToInteger(valueColumn)].Value);
			// Rows 61 to 63 are read in sequence; 59 and 60 are skipped.
			dataRow["AdvanceRecoverable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[61, Conversions.ToInteger(valueColumn)].Value);
			dataRow["Deposits"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[62, Conversions.ToInteger(valueColumn)].Value);
			dataRow["BalanceWithTaxAuthorities"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[63, Conversions.ToInteger(valueColumn)].Value);
			dataRow["SundryCreditors"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[68, Conversions.ToInteger(valueColumn)].Value);
			dataRow["LiabilityForLeasedAsset"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[69, Conversions.ToInteger(valueColumn)].Value);
			dataRow["InterestAccured"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[70, Conversions.ToInteger(valueColumn)].Value);
			dataRow["InterestAccuredDueOnLoan"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[71, Conversions.ToInteger(valueColumn)].Value);
			// Provisions come from rows 74 to 76, after a gap following row 71.
			dataRow["ProvisionForIT"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[74, Conversions.ToInteger(valueColumn)].Value);
			dataRow["ProvisionForLeaveEncashment"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[75, Conversions.ToInteger(valueColumn)].Value);
			dataRow["OtherProvision"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[76, Conversions.ToInteger(valueColumn)].Value);
			dataRow["MiscExpend"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[80, Conversions.ToInteger(valueColumn)].Value);
			dataRow["DeferredTaxAsset"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[81, Conversions.ToInteger(valueColumn)].Value);
			dataRow["PLAccount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[82, Conversions.ToInteger(valueColumn)].Value);
			// Rows 86 to 89 are stored as separate amount fields alongside the detailed figures
			// read above.
			dataRow["AmtTotalSundryDebtors"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[86, Conversions.ToInteger(valueColumn)].Value);
			dataRow["AmtTotalSundryCreaditors"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[87, Conversions.ToInteger(valueColumn)].Value);
			dataRow["AmtTotalStockInTrade"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[88, Conversions.ToInteger(valueColumn)].Value);
			dataRow["AmtCashBalance"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_25.sprBalanceSheet_Sheet1.Cells[89, Conversions.ToInteger(valueColumn)].Value);
			// The row must be added to the table before the write-back, otherwise the table has no
			// pending insert to save.
			dataTable.Rows.Add(dataRow);
			// The table and the same select text are handed over to persist the single added row.
			Connect.UpdateDataSet(TPITRMod1.strsql, dataTable);
			// The table is released once the save call returns, since nothing else in the method
			// uses it.
			dataTable.Dispose();
		}
	}
}
