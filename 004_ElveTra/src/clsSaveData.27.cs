/*
 * Saves one balance sheet record for an assessee and financial year from a single column of the
 * balance sheet grid on frmITR3_24. Any stored record for that key is deleted first. The method
 * then selects the now-empty set to get a DataTable shaped like FinBSIndOrHUF, fills one new row
 * from fixed grid row positions, and hands it to Connect.UpdateDataSet. TPITRMod1.strsql is shared
 * state, and it must still hold the select text when UpdateDataSet is called, so the order of the
 * assignments matters.
 */
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Replaces rather than merges: after a call, the assessee and year have exactly the values
        /// currently in the grid column, and fields with no mapped cell are not carried over from
        /// the earlier record.
        /// </summary>
        public void SaveBSIndOrHUF24(string lnAssNoNew)
        {
            int x;
            DataTable tdbl;
            DataRow tRow;
            // Every field below is read from grid column index x; Conversion.Val("6") evaluates to
            // 6.
            x = (int)Conversion.Val("6");
            // The escaped copies are used only inside the SQL text; the rows at 27 and 28 store
            // the unescaped values directly in the DataRow.
            string lsAssNo = MySqlHelper.EscapeString(lnAssNoNew.ToString());
            string lsFY = MySqlHelper.EscapeString(TPITRMod1.strFY.ToString());
            // Deleting first keeps the key unique, so saving the same assessee and year twice
            // leaves one record, not two.
            TPITRMod1.strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" + lsAssNo + "' and FY='" + lsFY + "' ";
            Connect.RunSql(TPITRMod1.strsql);
            // Run after the delete, this select returns no rows; it serves to give NewRow the
            // table's columns, and its text stays in strsql for the update call at 81.
            TPITRMod1.strsql = "Select * from FinBSIndOrHUF where AssesseeNo='" + lsAssNo + "' and FY='" + lsFY + "'";
            tdbl = Connect.GetTable(TPITRMod1.strsql);
            tRow = tdbl.NewRow();
            tRow["AssesseeNo"] = lnAssNoNew.ToString();
            tRow["FY"] = TPITRMod1.strFY.ToString();
            // BusinessName is always written as an empty string here, whatever the form shows.
            tRow["BusinessName"] = "";
            // Conversion.Val parses leading numeric text and stops at the first character it
            // cannot use, so "1500" gives 1500, "12abc" gives 12 and a blank cell gives 0.
            tRow["PropritorCapital"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[1, x].Value);
            tRow["RevaluationReserve"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[3, x].Value);
            tRow["CapitalReserve"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[4, x].Value);
            tRow["StatutaryReserve"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[5, x].Value);
            tRow["AnyOtherReserve"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[6, x].Value);
            tRow["ForeginCurrencyLoan"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[11, x].Value);

            // Row indices are fixed positions in the grid, and rows between them, such as 12 and
            // 15 to 17, are not stored; inserting or removing grid rows shifts every mapping below
            // that point.
            tRow["SecLoanFromBank"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[13, x].Value);
            tRow["SecLoanFromOther"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[14, x].Value);
            tRow["UnSecLoanFromBank"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[18, x].Value);
            tRow["UnSecLoanFromOther"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[19, x].Value);

            tRow["DeferredtaxLiability"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[22, x].Value);
            tRow["AdvITAct"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[24, x].Value);
            tRow["AdvOther"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[25, x].Value);

            // GrossBlock and Depriciation are stored as separate values from rows 29 and 30; no
            // net figure is computed here.
            tRow["GrossBlock"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[29, x].Value);
            tRow["Depriciation"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[30, x].Value);
            tRow["CapitalWorkInProgress"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[32, x].Value);
            tRow["QuotedGovtOthSecurities"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[36, x].Value);
            tRow["UnquotedGovtOthSecurities"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[37, x].Value);
            tRow["EquityShare"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[40, x].Value);
            tRow["PreferenceShare"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[41, x].Value);
            tRow["Debenture"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[42, x].Value);
            tRow["PackagingMaterial"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[48, x].Value);
            tRow["RawMaterial"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[49, x].Value);
            tRow["StockInProcess"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[50, x].Value);
            tRow["FinishedGood"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[51, x].Value);
            tRow["SundryDebtors"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[53, x].Value);
            tRow["CashInHand"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[55, x].Value);
            tRow["BalanceWithBank"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[56, x].Value);
            tRow["OtherCurrentAsset"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[58, x].Value);
            tRow["AdvanceRecoverable"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[61, x].Value);
            tRow["Deposits"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[62, x].Value);
            tRow["BalanceWithTaxAuthorities"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[63, x].Value);
            tRow["SundryCreditors"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[68, x].Value);
            tRow["LiabilityForLeasedAsset"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[69, x].Value);
            tRow["InterestAccured"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[70, x].Value);
            tRow["InterestAccuredDueOnLoan"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[71, x].Value);
            tRow["ProvisionForIT"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[74, x].Value);
            tRow["ProvisionForLeaveEncashment"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[75, x].Value);
            tRow["OtherProvision"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[76, x].Value);
            tRow["MiscExpend"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[80, x].Value);
            tRow["DeferredTaxAsset"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[81, x].Value);
            tRow["PLAccount"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[82, x].Value);
            // Rows 86 to 89 are stored as read from the grid, with no check against the individual
            // debtor, creditor, stock and cash rows above.
            tRow["AmtTotalSundryDebtors"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[86, x].Value);
            tRow["AmtTotalSundryCreaditors"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[87, x].Value);
            tRow["AmtTotalStockInTrade"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[88, x].Value);
            tRow["AmtCashBalance"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[89, x].Value);

            // Only this single new row is in the table, so the update writes one record.
            tdbl.Rows.Add(tRow);
            // Receives the select from 24, which names the same table and key the row was built
            // for.
            Connect.UpdateDataSet(TPITRMod1.strsql, tdbl);
            tdbl.Dispose();
        }
    }
}
