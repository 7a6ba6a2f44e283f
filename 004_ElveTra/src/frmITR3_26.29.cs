/*
 * Fills column 6 of the balance-sheet grid for the current assessee from two tables. Rows 86 to 89
 * are zeroed first. Amounts from BussBSDetails rows whose liability or asset description matches
 * one of four exact headings are then added into them. If FinBSIndOrHUF has records for the
 * financial year, one aggregate query sums every balance-sheet field and writes each total to a
 * fixed row. Its four summary totals are added on top of the rows 86 to 89 already built.
 * TPITRMod1.strsql is shared and overwritten by each query in turn, and the assessee number and
 * years are read from TPITRMod1.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Loads the balance-sheet schedule into sprBalanceSheet_Sheet1. It reads the assessee
        /// number, assessment year and financial year from TPITRMod1 and has no return value.
        /// </summary>
        private void FillScheduleBS()
        {
            // The four summary cells are reset because both passes below add to their current
            // value. Without the reset, calling this again would pile new totals onto old ones.
            sprBalanceSheet_Sheet1.Cells[86, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[87, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[88, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[89, 6].Value = 0;
            // The detail table is filtered by assessment year (strAY), while the later query uses
            // financial year (strFY). Single quotes in the year are doubled so the literal stays
            // well formed, and the numeric assessee number goes in unquoted.
            TPITRMod1.strsql = "select * from BussBSDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + (TPITRMod1.strAY + "").Replace("'", "''") + "'";
            int n;
            System.Data.DataTable rsBS = Connect.GetTable(TPITRMod1.strsql);
            object LiaHead, AssHead;
            // If no detail rows come back, the loop does nothing and rows 86 to 89 stay at 0.
            for (int i = 0, loopTo = rsBS.Rows.Count - 1; i <= loopTo; i++)
            {
                // Concatenating with "" turns a DBNull or null column into an empty string, so the
                // comparison below gets a string rather than failing on a null.
                LiaHead = rsBS.Rows[i]["LiaDescriptions"] + "";
                // Passing false to CompareString makes it a binary, case-sensitive exact match.
                // "sundry creditors" or a value with a trailing space adds nothing.
                if (Operators.CompareString(Conversions.ToString(LiaHead), "Sundry Creditors", false) == 0)
                {
                    // Conversion.Val reads the leading number and gives 0 for empty text. For
                    // example, cell 0 plus "2500" gives 2500, and a later row with "1000" makes it
                    // 3500.
                    sprBalanceSheet_Sheet1.Cells[87, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) + Conversion.Val(rsBS.Rows[i]["LiaAmount"] + "");
                }

                // The asset check is separate from the liability check, so one record can feed
                // both row 87 and one asset row.
                AssHead = rsBS.Rows[i]["AssDescriptions"] + "";
                // The else-if chain sends a matching asset amount to exactly one row: debtors to
                // 86, inventories to 88, or cash to 89.
                if (Operators.CompareString(Conversions.ToString(AssHead), "Sundry Debtors", false) == 0)
                {
                    sprBalanceSheet_Sheet1.Cells[86, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) + Conversion.Val(rsBS.Rows[i]["AssAmount"] + "");
                }
                else if (Operators.CompareString(Conversions.ToString(AssHead), "Inventories", false) == 0)
                {
                    sprBalanceSheet_Sheet1.Cells[88, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) + Conversion.Val(rsBS.Rows[i]["AssAmount"] + "");
                }
                else if (Operators.CompareString(Conversions.ToString(AssHead), "Cash-in-Hand", false) == 0)
                {
                    sprBalanceSheet_Sheet1.Cells[89, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) + Conversion.Val(rsBS.Rows[i]["AssAmount"] + "");
                }
            }

            // This query only tests whether any FinBSIndOrHUF record exists for the assessee and
            // financial year. Its rows are not read beyond the count.
            TPITRMod1.strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + (TPITRMod1.strFY + "").Replace("'", "''") + "'";
            rsBS.Clear();
            rsBS = new System.Data.DataTable();
            rsBS = Connect.GetTable(TPITRMod1.strsql);
            // With no records, every row except 86 to 89 is left untouched, and 86 to 89 keep only
            // the detail sums.
            if (rsBS.Rows.Count > 0)
            {
                // A SUM query with no GROUP BY returns a single row summing all matching records.
                // A column that is NULL in every record sums to NULL.
                TPITRMod1.strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther,sum(DeferredtaxLiability) as DeferredtaxLiability,sum(AdvITAct) as AdvITAct,sum(AdvOther) as AdvOther,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision,sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + (TPITRMod1.strFY + "").Replace("'", "''") + "'";
                rsBS = Connect.GetTable(TPITRMod1.strsql);
                if (rsBS.Rows.Count > 0)
                {
                    // Column 6 is the same column the detail pass filled, so the summary rows
                    // below combine both sources.
                    n = 6;
                    // The aggregate returns one row, so this loop runs once.
                    for (int i = 0, loopTo1 = rsBS.Rows.Count - 1; i <= loopTo1; i++)
                    {
                        // Each total is written as text. A NULL sum becomes empty text, and grid
                        // rows not listed here keep whatever they held before.
                        sprBalanceSheet_Sheet1.Cells[1, n].Text = rsBS.Rows[i]["PropritorCapital"] + "";
                        sprBalanceSheet_Sheet1.Cells[3, n].Text = rsBS.Rows[i]["RevaluationReserve"] + "";
                        sprBalanceSheet_Sheet1.Cells[4, n].Text = rsBS.Rows[i]["CapitalReserve"] + "";
                        sprBalanceSheet_Sheet1.Cells[5, n].Text = rsBS.Rows[i]["StatutaryReserve"] + "";
                        sprBalanceSheet_Sheet1.Cells[6, n].Text = rsBS.Rows[i]["AnyOtherReserve"] + "";
                        sprBalanceSheet_Sheet1.Cells[11, n].Text = rsBS.Rows[i]["ForeginCurrencyLoan"] + "";
                        sprBalanceSheet_Sheet1.Cells[13, n].Text = rsBS.Rows[i]["SecLoanFromBank"] + "";
                        sprBalanceSheet_Sheet1.Cells[14, n].Text = rsBS.Rows[i]["SecLoanFromOther"] + "";
                        sprBalanceSheet_Sheet1.Cells[18, n].Text = rsBS.Rows[i]["UnSecLoanFromBank"] + "";
                        sprBalanceSheet_Sheet1.Cells[19, n].Text = rsBS.Rows[i]["UnSecLoanFromOther"] + "";
                        sprBalanceSheet_Sheet1.Cells[22, n].Text = rsBS.Rows[i]["DeferredtaxLiability"] + "";
                        sprBalanceSheet_Sheet1.Cells[24, n].Text = rsBS.Rows[i]["AdvITAct"] + "";
                        sprBalanceSheet_Sheet1.Cells[25, n].Text = rsBS.Rows[i]["AdvOther"] + "";
                        sprBalanceSheet_Sheet1.Cells[29, n].Text = rsBS.Rows[i]["GrossBlock"] + "";
                        sprBalanceSheet_Sheet1.Cells[30, n].Text = rsBS.Rows[i]["Depriciation"] + "";
                        sprBalanceSheet_Sheet1.Cells[32, n].Text = rsBS.Rows[i]["CapitalWorkInProgress"] + "";
                        sprBalanceSheet_Sheet1.Cells[36, n].Text = rsBS.Rows[i]["QuotedGovtOthSecurities"] + "";
                        sprBalanceSheet_Sheet1.Cells[37, n].Text = rsBS.Rows[i]["UnquotedGovtOthSecurities"] + "";
                        sprBalanceSheet_Sheet1.Cells[40, n].Text = rsBS.Rows[i]["EquityShare"] + "";
                        sprBalanceSheet_Sheet1.Cells[41, n].Text = rsBS.Rows[i]["PreferenceShare"] + "";
                        sprBalanceSheet_Sheet1.Cells[42, n].Text = rsBS.Rows[i]["Debenture"] + "";
                        sprBalanceSheet_Sheet1.Cells[48, n].Text = rsBS.Rows[i]["PackagingMaterial"] + "";
                        sprBalanceSheet_Sheet1.Cells[49, n].Text = rsBS.Rows[i]["RawMaterial"] + "";
                        sprBalanceSheet_Sheet1.Cells[50, n].Text = rsBS.Rows[i]["StockInProcess"] + "";
                        sprBalanceSheet_Sheet1.Cells[51, n].Text = rsBS.Rows[i]["FinishedGood"] + "";
                        sprBalanceSheet_Sheet1.Cells[53, n].Text = rsBS.Rows[i]["SundryDebtors"] + "";
                        sprBalanceSheet_Sheet1.Cells[55, n].Text = rsBS.Rows[i]["CashInHand"] + "";
                        sprBalanceSheet_Sheet1.Cells[56, n].Text = rsBS.Rows[i]["BalanceWithBank"] + "";
                        sprBalanceSheet_Sheet1.Cells[58, n].Text = rsBS.Rows[i]["OtherCurrentAsset"] + "";
                        sprBalanceSheet_Sheet1.Cells[61, n].Text = rsBS.Rows[i]["AdvanceRecoverable"] + "";
                        sprBalanceSheet_Sheet1.Cells[62, n].Text = rsBS.Rows[i]["Deposits"] + "";
                        sprBalanceSheet_Sheet1.Cells[63, n].Text = rsBS.Rows[i]["BalanceWithTaxAuthorities"] + "";
                        sprBalanceSheet_Sheet1.Cells[68, n].Text = rsBS.Rows[i]["SundryCreditors"] + "";
                        sprBalanceSheet_Sheet1.Cells[69, n].Text = rsBS.Rows[i]["LiabilityForLeasedAsset"] + "";
                        sprBalanceSheet_Sheet1.Cells[70, n].Text = rsBS.Rows[i]["InterestAccured"] + "";
                        sprBalanceSheet_Sheet1.Cells[71, n].Text = rsBS.Rows[i]["InterestAccuredDueOnLoan"] + "";
                        // Row 74 holds the income-tax provision total, and row 75 follows it with
                        // leave encashment.
                        sprBalanceSheet_Sheet1.Cells[74, n].Text = rsBS.Rows[i]["ProvisionForIT"] + "";
                        sprBalanceSheet_Sheet1.Cells[75, n].Text = rsBS.Rows[i]["ProvisionForLeaveEncashment"] + "";
                        sprBalanceSheet_Sheet1.Cells[76, n].Text = rsBS.Rows[i]["OtherProvision"] + "";
                        // Rows 80 to 82 take miscellaneous expenditure, deferred tax asset and the
                        // profit-and-loss account.
                        sprBalanceSheet_Sheet1.Cells[80, n].Text = rsBS.Rows[i]["MiscExpend"] + "";
                        sprBalanceSheet_Sheet1.Cells[81, n].Text = rsBS.Rows[i]["DeferredTaxAsset"] + "";
                        sprBalanceSheet_Sheet1.Cells[82, n].Text = rsBS.Rows[i]["PLAccount"] + "";
                        // The existing cell value, which is the detail sum from the first pass, is
                        // added to the table's total. For example, 3500 from detail plus 1200 for
                        // AmtTotalSundryDebtors writes "4700". This is why the detail loop must
                        // run first.
                        sprBalanceSheet_Sheet1.Cells[86, n].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, n].Value) + Conversion.Val(rsBS.Rows[i]["AmtTotalSundryDebtors"] + ""));
                        // Sundry creditors use row 87, matching the "Sundry Creditors" liability
                        // sum from the detail pass.
                        sprBalanceSheet_Sheet1.Cells[87, n].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, n].Value) + Conversion.Val(rsBS.Rows[i]["AmtTotalSundryCreaditors"] + ""));
                        // Stock in trade is added to row 88, which the detail pass filled from
                        // "Inventories" assets.
                        sprBalanceSheet_Sheet1.Cells[88, n].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, n].Value) + Conversion.Val(rsBS.Rows[i]["AmtTotalStockInTrade"] + ""));
                        // Cash balance is added to row 89, which the detail pass filled from
                        // "Cash-in-Hand" assets.
                        sprBalanceSheet_Sheet1.Cells[89, n].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, n].Value) + Conversion.Val(rsBS.Rows[i]["AmtCashBalance"] + ""));
                    }
                }
            }
        }
    }
}
