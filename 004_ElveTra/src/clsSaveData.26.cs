/*
 * Saves the balance sheet entered on the frmITR3_24 form into FinBSIndOrHUF by replacing the row
 * for one assessee and financial year. The method deletes any existing row for that key and year,
 * then reads back the same filter to get an empty table that carries the column schema. It fills
 * one new row from fixed rows of a single grid column and hands the table, with its select text,
 * to Connect.UpdateDataSet to write it. The year comes from the shared TPITRMod1.strFY, and each
 * SQL step overwrites the shared TPITRMod1.strsql in turn.
 */
using System.Data;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// lnAssNoNew is the assessee key, written as text to both the filter and the AssesseeNo
        /// column. Two calls for the same key and year still leave one row, since each call deletes
        /// before it inserts.
        /// </summary>
        public void SaveBSIndOrHUF23(string lnAssNoNew)
        {
            // Every value is read from grid column 6; only the row index changes from field to
            // field.
            int lnColNo = 6;

            // Doubling single quotes keeps a quote inside the key or year within the SQL literal,
            // so O'Neil becomes 'O''Neil'. The delete runs first so the insert below cannot add a
            // second row for the same key and year.
            TPITRMod1.strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" + lnAssNoNew.ToString().Replace("'", "''") + "' and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' ";
            Connect.RunSql(TPITRMod1.strsql);

            // This uses the same filter as the delete, so it returns no rows. It is run to get a
            // DataTable with the table's columns, and its text is reused by UpdateDataSet below.
            TPITRMod1.strsql = "Select * from FinBSIndOrHUF where AssesseeNo='" + lnAssNoNew.ToString().Replace("'", "''") + "' and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // NewRow builds a row with the table's schema but does not add it to the table yet.
            DataRow dr = dt.NewRow();

            dr["AssesseeNo"] = lnAssNoNew.ToString();
            dr["FY"] = TPITRMod1.strFY.ToString();
            // BusinessName is stored empty; no grid cell fills it.
            dr["BusinessName"] = "";
            // Conversion.Val reads the leading number from the cell text, so "1500" gives 1500,
            // and text with no leading digits gives 0. Such a cell is stored as zero, not skipped.
            // The row indexes are not consecutive, and the grid rows between them are not saved.
            dr["PropritorCapital"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[1, lnColNo].Value);
            dr["RevaluationReserve"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[3, lnColNo].Value);
            dr["CapitalReserve"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[4, lnColNo].Value);
            dr["StatutaryReserve"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[5, lnColNo].Value);
            dr["AnyOtherReserve"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[6, lnColNo].Value);
            dr["ForeginCurrencyLoan"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[11, lnColNo].Value);
            dr["SecLoanFromBank"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[13, lnColNo].Value);
            dr["SecLoanFromOther"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[14, lnColNo].Value);
            dr["UnSecLoanFromBank"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[18, lnColNo].Value);
            dr["UnSecLoanFromOther"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[19, lnColNo].Value);
            dr["DeferredtaxLiability"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[22, lnColNo].Value);
            dr["AdvITAct"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[24, lnColNo].Value);
            dr["AdvOther"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[25, lnColNo].Value);
            dr["GrossBlock"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[29, lnColNo].Value);
            dr["Depriciation"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[30, lnColNo].Value);
            dr["CapitalWorkInProgress"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[32, lnColNo].Value);
            dr["QuotedGovtOthSecurities"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[36, lnColNo].Value);
            dr["UnquotedGovtOthSecurities"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[37, lnColNo].Value);
            dr["EquityShare"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[40, lnColNo].Value);
            dr["PreferenceShare"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[41, lnColNo].Value);
            dr["Debenture"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[42, lnColNo].Value);
            dr["PackagingMaterial"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[48, lnColNo].Value);
            dr["RawMaterial"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[49, lnColNo].Value);
            dr["StockInProcess"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[50, lnColNo].Value);
            dr["FinishedGood"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[51, lnColNo].Value);
            dr["SundryDebtors"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[53, lnColNo].Value);
            dr["CashInHand"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[55, lnColNo].Value);
            dr["BalanceWithBank"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[56, lnColNo].Value);
            dr["OtherCurrentAsset"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[58, lnColNo].Value);
            dr["AdvanceRecoverable"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[61, lnColNo].Value);
            dr["Deposits"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[62, lnColNo].Value);
            dr["BalanceWithTaxAuthorities"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[63, lnColNo].Value);
            dr["SundryCreditors"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[68, lnColNo].Value);
            dr["LiabilityForLeasedAsset"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[69, lnColNo].Value);
            dr["InterestAccured"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[70, lnColNo].Value);
            dr["InterestAccuredDueOnLoan"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[71, lnColNo].Value);
            dr["ProvisionForIT"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[74, lnColNo].Value);
            dr["ProvisionForLeaveEncashment"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[75, lnColNo].Value);
            dr["OtherProvision"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[76, lnColNo].Value);
            dr["MiscExpend"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[80, lnColNo].Value);
            dr["DeferredTaxAsset"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[81, lnColNo].Value);
            dr["PLAccount"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[82, lnColNo].Value);
            // Rows 86 to 89 are copied like the others, and no value here is summed or checked
            // against the earlier rows.
            dr["AmtTotalSundryDebtors"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[86, lnColNo].Value);
            dr["AmtTotalSundryCreaditors"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[87, lnColNo].Value);
            dr["AmtTotalStockInTrade"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[88, lnColNo].Value);
            dr["AmtCashBalance"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.sprBalanceSheet_Sheet1.Cells[89, lnColNo].Value);

            // Adding the row gives it the Added row state, and the table now holds just this one
            // row.
            dt.Rows.Add(dr);
            // The table is passed with the text in strsql, which at this point is still the select
            // above and not the delete.
            Connect.UpdateDataSet(TPITRMod1.strsql, dt);

            // The table is disposed after the write. Nothing is returned, so callers see the
            // result only in the database.
            dt.Dispose();
        }
    }
}
