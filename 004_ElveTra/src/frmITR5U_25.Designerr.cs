/*
 * Loads the current assessee's saved schedule data for one assessment year and copies it into this
 * form's spreadsheet sheets and text boxes. FillOtherSchedule runs a series of queries, one per
 * schedule table. Each query is built in the shared TPITRMod1.strsql from TPITRMod1.intAssesseeNo
 * and TPITRMod1.strAY, and each result is fetched through Connect.GetTable. Every multi-row table
 * goes into its own sheet, one result row per sheet row starting at row 0, adding sheet rows as
 * needed. The single-record tables fill text boxes from their first row only. After the TR, PTI
 * and 115TD payment sheets are filled, their change handlers are called directly.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Each block works the same way: overwrite strsql, fetch a DataTable, then copy columns by
        /// name into fixed column positions. Reordering columns in a sheet means changing the
        /// matching index here. A column name that is missing from a result table makes the DataRow
        /// indexer throw, which stops every block after it. Sheet rows past the number of loaded
        /// rows are neither cleared nor removed, so they keep whatever they held before this call.
        /// </summary>
        private void FillOtherSchedule()
        {
            // One counter is shared by every loop below, and each for statement resets it to 0.
            int index;
            // This first table is never read; the first GetTable result replaces it.
            global::System.Data.DataTable dt = new global::System.Data.DataTable();
            // A null strAY becomes an empty string. Each single quote is doubled so the value
            // stays one SQL string literal, so O'X is sent as O''X. Every query below reuses this
            // escaped value.
            string assessmentYear = (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''");
            // strsql is shared module state and is overwritten before every query. Only the most
            // recent statement is left in it when this method returns.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFSI where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            // The loop runs from 0 to Rows.Count - 1. An empty result skips the body and leaves
            // the sheet untouched.
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                // The sheet grows by one row per pass while it has fewer rows than the result. For
                // example, a 2-row sheet with 5 results grows to 3, 4 and then 5 during the first
                // three passes and stays at 5. That is enough for every index written.
                if (sprITR2SchdFSI_Sheet1.Rows.Count < dt.Rows.Count)
                    sprITR2SchdFSI_Sheet1.RowCount += 1;
                // A database NULL goes through DBNull.ToString() and becomes an empty cell text.
                sprITR2SchdFSI_Sheet1.Cells[index, 0].Text = dt.Rows[index]["CountryName"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 2].Text = dt.Rows[index]["TIN"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 3].Text = dt.Rows[index]["IncomeHead"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 4].Text = dt.Rows[index]["IncomeOutsideIndia"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 5].Text = dt.Rows[index]["TaxPaid"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 6].Text = dt.Rows[index]["TaxPayable"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 7].Text = dt.Rows[index]["TaxRelief"].ToString();
                sprITR2SchdFSI_Sheet1.Cells[index, 8].Text = dt.Rows[index]["RelevantArticle"].ToString();
            }

            ElveTra.TPITRMod1.strsql = "select * from ScheduleTR where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                // A row is added only when the row about to be written does not exist yet.
                // Starting from 0 rows with 3 results, the sheet grows to 1, 2 and 3 rows as index
                // goes 0, 1, 2.
                if (sprITR2SchdTR_Sheet1.Rows.Count <= index)
                    sprITR2SchdTR_Sheet1.RowCount += 1;
                sprITR2SchdTR_Sheet1.Cells[index, 0].Text = dt.Rows[index]["CountryName"].ToString();
                sprITR2SchdTR_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchdTR_Sheet1.Cells[index, 2].Text = dt.Rows[index]["TIN"].ToString();
                sprITR2SchdTR_Sheet1.Cells[index, 3].Text = dt.Rows[index]["TotalTaxPaid"].ToString();
                // The two relief columns are added together as numbers. Val reads a leading number
                // and yields 0 for blank or non-numeric text, so "100" plus "" shows "100", and
                // "100" plus "50" shows "150".
                sprITR2SchdTR_Sheet1.Cells[index, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[index]["TaxReliefClaimed90"].ToString()) + Conversion.Val(dt.Rows[index]["TaxReliefClaimed91"].ToString()));
                sprITR2SchdTR_Sheet1.Cells[index, 5].Text = dt.Rows[index]["TaxRelevantArticle"].ToString();
            }
            // The TR sheet's change handler runs once, after every TR row is in place, so it sees
            // the complete loaded data. Both arguments are null, so that handler must not
            // dereference its sender or event arguments.
            sprITR2SchdTR_Change(null, null);

            ElveTra.TPITRMod1.strsql = "select * from ScheduleFAA where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            // The new table is immediately replaced by the GetTable result. Only the returned
            // table is used.
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            // country holds the trimmed country name for the current row. It is declared once and
            // reused by the FAA, FAB, FAC, FAD, FAF and FAG loops.
            string country = "";
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprSchITR2FAA_Sheet1.Rows.Count <= index)
                    sprSchITR2FAA_Sheet1.RowCount += 1;
                // The reset keeps a blank CountryName from inheriting the previous row's value.
                country = "";
                // CompareString with false is a binary, case-sensitive comparison. Here it only
                // tests whether CountryName is non-empty before splitting.
                if (Operators.CompareString(dt.Rows[index]["CountryName"].ToString(), "", false) != 0)
                    country = dt.Rows[index]["CountryName"].ToString().Split(new char[] { '-' })[0];
                sprSchITR2FAA_Sheet1.Cells[index, 0].Text = country;
                sprSchITR2FAA_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 2].Text = dt.Rows[index]["NameOfBank"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 3].Text = dt.Rows[index]["AddressOfBank"].ToString();
                // This cell and the other .Value assignments in this block receive the column's
                // string form. They do not receive a parsed number.
                sprSchITR2FAA_Sheet1.Cells[index, 4].Value = dt.Rows[index]["ZipCode"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 5].Text = dt.Rows[index]["AccountNo"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 6].Text = dt.Rows[index]["OwnerStatus"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 7].Text = dt.Rows[index]["AccountDate"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 8].Value = dt.Rows[index]["PeakBalance"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 9].Value = dt.Rows[index]["InterestAccrued"].ToString();
                sprSchITR2FAA_Sheet1.Cells[index, 10].Value = dt.Rows[index]["SwiftCode"].ToString();
            }

            // FAB follows the FAA pattern: grow the sheet, trim the country at the first hyphen,
            // then copy fourteen columns.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFAB where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprITR2SchFAB_Sheet1.Rows.Count <= index)
                    sprITR2SchFAB_Sheet1.RowCount += 1;
                country = "";
                if (Operators.CompareString(dt.Rows[index]["CountryName"].ToString(), "", false) != 0)
                    country = dt.Rows[index]["CountryName"].ToString().Split(new char[] { '-' })[0];
                sprITR2SchFAB_Sheet1.Cells[index, 0].Text = country;
                sprITR2SchFAB_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 2].Text = dt.Rows[index]["NatureOfEntity"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 3].Text = dt.Rows[index]["NameOfEntity"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 4].Text = dt.Rows[index]["AddressOfEntity"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 5].Text = dt.Rows[index]["NatureInterest"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 6].Text = dt.Rows[index]["DateSince"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 7].Value = dt.Rows[index]["TotalInvestment"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 8].Value = dt.Rows[index]["IncomeAccrued"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 9].Value = dt.Rows[index]["NatureOfIncome"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 10].Value = dt.Rows[index]["InterestAmount"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 11].Text = dt.Rows[index]["Schedule"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 12].Value = dt.Rows[index]["ItemNumber"].ToString();
                sprITR2SchFAB_Sheet1.Cells[index, 13].Value = dt.Rows[index]["ZipCode"].ToString();
            }

            // FAC rows fill twelve columns. Apart from the country, the only column changed on the
            // way in is Ownership.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFAC where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprITR2SchFAC_Sheet1.Rows.Count <= index)
                    sprITR2SchFAC_Sheet1.RowCount += 1;
                country = "";
                if (Operators.CompareString(dt.Rows[index]["CountryName"].ToString(), "", false) != 0)
                    country = dt.Rows[index]["CountryName"].ToString().Split(new char[] { '-' })[0];
                sprITR2SchFAC_Sheet1.Cells[index, 0].Text = country;
                sprITR2SchFAC_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 2].Text = dt.Rows[index]["ProAddress"].ToString();
                // Ownership is upper-cased before display, so "joint" shows as "JOINT".
                sprITR2SchFAC_Sheet1.Cells[index, 3].Text = Strings.UCase(dt.Rows[index]["Ownership"].ToString());
                sprITR2SchFAC_Sheet1.Cells[index, 4].Text = dt.Rows[index]["DateAquisition"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 5].Text = dt.Rows[index]["TotalInvestment"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 6].Text = dt.Rows[index]["IncomeDerivedFrom"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 7].Text = dt.Rows[index]["NatureOfIncome"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 8].Text = dt.Rows[index]["InterestAmount"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 9].Text = dt.Rows[index]["Schedule"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 10].Text = dt.Rows[index]["ItemNumber"].ToString();
                sprITR2SchFAC_Sheet1.Cells[index, 11].Text = dt.Rows[index]["ZipCode"].ToString();
            }

            // FAD copies columns in the same positions as FAC, except that column 2 holds
            // NatureOfAsset and Ownership is copied as stored.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFAD where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprITR2SchFAD_Sheet1.Rows.Count <= index)
                    sprITR2SchFAD_Sheet1.RowCount += 1;
                country = "";
                if (Operators.CompareString(dt.Rows[index]["CountryName"].ToString(), "", false) != 0)
                    country = dt.Rows[index]["CountryName"].ToString().Split(new char[] { '-' })[0];
                sprITR2SchFAD_Sheet1.Cells[index, 0].Text = country;
                sprITR2SchFAD_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 2].Text = dt.Rows[index]["NatureOfAsset"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 3].Text = dt.Rows[index]["Ownership"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 4].Text = dt.Rows[index]["DateAquisition"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 5].Text = dt.Rows[index]["TotalInvestment"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 6].Text = dt.Rows[index]["IncomeDerivedFrom"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 7].Text = dt.Rows[index]["NatureOfIncome"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 8].Text = dt.Rows[index]["InterestAmount"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 9].Text = dt.Rows[index]["Schedule"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 10].Text = dt.Rows[index]["ItemNumber"].ToString();
                sprITR2SchFAD_Sheet1.Cells[index, 11].Text = dt.Rows[index]["ZipCode"].ToString();
            }

            // FAE does not trim the country. It shows the full CountryName in column 10, after the
            // institution and amount columns, not in column 0.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFAE where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprITR2SchFAE_Sheet1.Rows.Count <= index)
                    sprITR2SchFAE_Sheet1.RowCount += 1;
                // Column names such as IntitutionName and PeakBanlance are read exactly as
                // spelled, so they must match the ScheduleFAE columns character for character.
                sprITR2SchFAE_Sheet1.Cells[index, 0].Text = dt.Rows[index]["IntitutionName"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 1].Text = dt.Rows[index]["IntitutionAdd"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 2].Text = dt.Rows[index]["AccountHolderName"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 3].Text = dt.Rows[index]["AccountNo"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 4].Text = dt.Rows[index]["PeakBanlance"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 5].Text = dt.Rows[index]["IncomeAccrued"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 6].Text = dt.Rows[index]["IncomeAccruedAmt"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 7].Text = dt.Rows[index]["InterestAmount"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 8].Text = dt.Rows[index]["Schedule"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 9].Text = dt.Rows[index]["ItemNumber"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 10].Text = dt.Rows[index]["CountryName"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 11].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchFAE_Sheet1.Cells[index, 12].Text = dt.Rows[index]["ZipCode"].ToString();
            }

            // Schedule-FA  Sr. no. 7 ,8, 9 and 10
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            // The previous table's rows are cleared, and then dt is pointed at a fresh table,
            // which GetTable replaces in turn.
            dt.Clear();
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprSchITR2FA2_Sheet1.Rows.Count <= index)
                    sprSchITR2FA2_Sheet1.RowCount += 1;
                // The FA2, FA3 and FA4 sheets show CountryName exactly as stored, with no split at
                // a hyphen.
                sprSchITR2FA2_Sheet1.Cells[index, 0].Text = dt.Rows[index]["CountryName"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 2].Text = dt.Rows[index]["FinancialInstName"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 3].Text = dt.Rows[index]["FinancialInstAddress"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 4].Text = dt.Rows[index]["ZipCode"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 5].Text = dt.Rows[index]["AccountNumber"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 6].Text = dt.Rows[index]["FinStatus"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 7].Text = dt.Rows[index]["AccOpenDate"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 8].Text = dt.Rows[index]["PeakBalanceDuringPeriod"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 9].Text = dt.Rows[index]["ClosingBalance"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 10].Text = dt.Rows[index]["GrossAmtPaidCredited"].ToString();
                sprSchITR2FA2_Sheet1.Cells[index, 11].Text = dt.Rows[index]["NatureOfAmount"].ToString();
            }
            // Equity and debt interest rows go into the FA3 sheet's twelve columns, following the
            // same growth rule as above.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt.Clear();
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprSchITR2FA3_Sheet1.Rows.Count <= index)
                    sprSchITR2FA3_Sheet1.RowCount += 1;
                sprSchITR2FA3_Sheet1.Cells[index, 0].Text = dt.Rows[index]["CountryName"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 2].Text = dt.Rows[index]["NameOfEntity"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 3].Text = dt.Rows[index]["AddressOfEntity"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 4].Text = dt.Rows[index]["ZipCode"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 5].Text = dt.Rows[index]["NatureOfEntity"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 6].Text = dt.Rows[index]["InterestAcquiringDate"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 7].Text = dt.Rows[index]["InitialValOfInvstmnt"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 8].Text = dt.Rows[index]["PeakBalanceDuringPeriod"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 9].Text = dt.Rows[index]["ClosingBalance"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 10].Text = dt.Rows[index]["TotGrossAmtPaidCredited"].ToString();
                sprSchITR2FA3_Sheet1.Cells[index, 11].Text = dt.Rows[index]["TotGrossProceeds"].ToString();
            }
            // This clears the FA3 result before dt is reassigned to the cash-value insurance
            // query.
            dt.Clear();
            // Cash-value insurance rows fill the eight columns of the FA4 sheet.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprSchITR2FA4_Sheet1.Rows.Count <= index)
                    sprSchITR2FA4_Sheet1.RowCount += 1;
                sprSchITR2FA4_Sheet1.Cells[index, 0].Text = dt.Rows[index]["CountryName"].ToString();
                sprSchITR2FA4_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprSchITR2FA4_Sheet1.Cells[index, 2].Text = dt.Rows[index]["FinancialInstName"].ToString();
                sprSchITR2FA4_Sheet1.Cells[index, 3].Text = dt.Rows[index]["FinancialInstAddress"].ToString();
                sprSchITR2FA4_Sheet1.Cells[index, 4].Text = dt.Rows[index]["ZipCode"].ToString();
                sprSchITR2FA4_Sheet1.Cells[index, 5].Text = dt.Rows[index]["ContractDate"].ToString();
                sprSchITR2FA4_Sheet1.Cells[index, 6].Text = dt.Rows[index]["CashValOrSurrenderVal"].ToString();
                sprSchITR2FA4_Sheet1.Cells[index, 7].Text = dt.Rows[index]["TotGrossAmtPaidCredited"].ToString();
            }

            // FAF trims the country at the first hyphen again and fills seventeen columns of
            // trust, trustee, settlor and beneficiary details.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFAF where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprITR2SchFAF_Sheet1.Rows.Count <= index)
                    sprITR2SchFAF_Sheet1.RowCount += 1;
                country = "";
                if (Operators.CompareString(dt.Rows[index]["CountryName"].ToString(), "", false) != 0)
                    country = dt.Rows[index]["CountryName"].ToString().Split(new char[] { '-' })[0];
                sprITR2SchFAF_Sheet1.Cells[index, 0].Text = country;
                sprITR2SchFAF_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 2].Text = dt.Rows[index]["TrustName"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 3].Text = dt.Rows[index]["TrustAddress"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 4].Text = dt.Rows[index]["TrusteeName"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 5].Text = dt.Rows[index]["TrusteeAddress"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 6].Text = dt.Rows[index]["SettlorName"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 7].Text = dt.Rows[index]["SettlorAddress"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 8].Text = dt.Rows[index]["BeneficiaryName"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 9].Text = dt.Rows[index]["BeneficiaryAdd"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 10].Text = dt.Rows[index]["DateSince"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 11].Text = dt.Rows[index]["IncomeDerived"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 12].Text = dt.Rows[index]["IncomeDerivedAmt"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 13].Text = dt.Rows[index]["InterestAmount"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 14].Text = dt.Rows[index]["Schedule"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 15].Text = dt.Rows[index]["ItemNumber"].ToString();
                sprITR2SchFAF_Sheet1.Cells[index, 16].Text = dt.Rows[index]["ZipCode"].ToString();
            }

            // FAG follows the same pattern over eleven columns, covering the person's details, the
            // income and whether it is taxable.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleFAG where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (sprITR2SchFAG_Sheet1.Rows.Count <= index)
                    sprITR2SchFAG_Sheet1.RowCount += 1;
                country = "";
                if (Operators.CompareString(dt.Rows[index]["CountryName"].ToString(), "", false) != 0)
                    country = dt.Rows[index]["CountryName"].ToString().Split(new char[] { '-' })[0];
                sprITR2SchFAG_Sheet1.Cells[index, 0].Text = country;
                sprITR2SchFAG_Sheet1.Cells[index, 1].Text = dt.Rows[index]["CountryCode"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 2].Text = dt.Rows[index]["PersonName"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 3].Text = dt.Rows[index]["PersonAddress"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 4].Text = dt.Rows[index]["IncomeDerived"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 5].Text = dt.Rows[index]["NatureOfIncome"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 6].Text = dt.Rows[index]["WhetherTaxable"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 7].Text = dt.Rows[index]["InterestAmount"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 8].Text = dt.Rows[index]["Schedule"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 9].Text = dt.Rows[index]["ItemNumber"].ToString();
                sprITR2SchFAG_Sheet1.Cells[index, 10].Text = dt.Rows[index]["ZipCode"].ToString();
            }

            // -----PTI
            ElveTra.TPITRMod1.strsql = "select * from SchedulePTI where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                // A row is added whenever index reaches the last existing row, so an empty row
                // always trails the data. Starting at RowCount 1 with 2 results, the sheet grows
                // to 2 at index 0 and to 3 at index 1. Rows 0 and 1 hold data and row 2 stays
                // empty.
                if (index >= sprPTI_Sheet1.RowCount - 1)
                    sprPTI_Sheet1.RowCount += 1;
                sprPTI_Sheet1.Cells[index, 0].Text = dt.Rows[index]["InvstmntCvrdUs115UA115UB"].ToString();
                sprPTI_Sheet1.Cells[index, 1].Text = dt.Rows[index]["BusinessName"].ToString();
                sprPTI_Sheet1.Cells[index, 2].Text = dt.Rows[index]["BusinessPAN"].ToString();
                sprPTI_Sheet1.Cells[index, 3].Text = dt.Rows[index]["IncomeHead"].ToString();
                sprPTI_Sheet1.Cells[index, 4].Text = dt.Rows[index]["SecCode"].ToString();
                sprPTI_Sheet1.Cells[index, 5].Text = dt.Rows[index]["IncomeAmt"].ToString();
                sprPTI_Sheet1.Cells[index, 6].Text = dt.Rows[index]["IncInvestFnd"].ToString();
                sprPTI_Sheet1.Cells[index, 7].Text = dt.Rows[index]["NetIncomeLoss"].ToString();
                sprPTI_Sheet1.Cells[index, 8].Text = dt.Rows[index]["TDSAmt"].ToString();
            }
            // The PTI change handler runs after all PTI rows are written, with null for both
            // arguments.
            sprPTI_Change(null, null);
            // ------ SP Details ------
            ElveTra.TPITRMod1.strsql = "Select * from ScheduleTSPADtls where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "' ";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                // Each amount passes through Val and back to a string, which normalises its
                // display. For example, "" becomes "0" and "1500.50" becomes "1500.5". Val stops
                // at the first character it cannot read as part of a number, so "1,500" becomes
                // "1".
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPrimaryAdjUs92CE_2A"].ToString()));
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AdditionalIncTax18PercAbove"].ToString()));
                txtSurcharge12Perc.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Surcharge12Perc"].ToString()));
                txtHealthEducationCess.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["HealthEducationCess"].ToString()));
                txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TotalAdditionalTax"].ToString()));
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TaxesPaid"].ToString()));
                txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["NetTaxPayable"].ToString()));
            }
            // TSPA payment rows use the spare-trailing-row growth rule, the same as PTI.
            ElveTra.TPITRMod1.strsql = "select * from ScheduleTSPA where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "' ";
            dt = new global::System.Data.DataTable();
            dt = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            for (index = 0; index <= dt.Rows.Count - 1; index++)
            {
                if (index >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
                    sprTPSAPaymentDetails_Sheet1.RowCount += 1;
                sprTPSAPaymentDetails_Sheet1.Cells[index, 0].Text = dt.Rows[index]["BSRCode"].ToString();
                // Bank and branch are joined with no separator. Trim removes only the outer
                // spaces, so "Bank " and "Main" give "Bank Main", while "Bank" and "Main" give
                // "BankMain".
                sprTPSAPaymentDetails_Sheet1.Cells[index, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(dt.Rows[index]["BankName"].ToString() + dt.Rows[index]["BranchName"].ToString());
                sprTPSAPaymentDetails_Sheet1.Cells[index, 2].Text = dt.Rows[index]["DepositDate"].ToString();
                sprTPSAPaymentDetails_Sheet1.Cells[index, 3].Text = dt.Rows[index]["ChallanSrNo"].ToString();
                // The amount is stored as its string form in the cell's Value, without Val
                // parsing.
                sprTPSAPaymentDetails_Sheet1.Cells[index, 4].Value = dt.Rows[index]["Amount"].ToString();
            }
            // This releases the last table dt pointed to. The earlier tables were only replaced,
            // not disposed.
            dt.Dispose();


            // --------- Schedule 115TD -------
            global::System.Data.DataTable dt115TD = new System.Data.DataTable();

            // The table created on the declaration line is replaced here, and again by the
            // GetTable result.
            dt115TD = new global::System.Data.DataTable();
            ElveTra.TPITRMod1.strsql = "select * from Schedule115TD where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt115TD = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            // As with TSPA, only row 0 is used. If no row exists, the fifteen 115TD boxes are left
            // as they were.
            if (dt115TD.Rows.Count > 0)
            {
                // All numeric 115TD values are normalised through Val. A blank or unreadable value
                // shows as "0".
                txt115TD_1.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AggregateFMV"].ToString()));
                txt115TD_2.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["LessTotLiable"].ToString()));
                txt115TD_3.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AssetsNetValue"].ToString()));
                txt115TD_4i.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMVSec10"].ToString()));
                txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMV12AB"].ToString()));
                txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMV115TD"].ToString()));
                txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMVTot"].ToString()));
                txt115TD_5.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AssestLiable"].ToString()));
                txt115TD_6.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AccretedIncome"].ToString()));
                txt115TD_7.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AdditionalIncome"].ToString()));
                txt115TD_8.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["Interest115TE"].ToString()));
                // The date goes in as raw text. Passing it through Val would keep only its leading
                // digits.
                txt115TD_9.Text = dt115TD.Rows[0]["SpecifyDate115TD"].ToString();
                txt115TD_10.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AdditionalTAXandINT"].ToString()));
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["PaidTAXandINT"].ToString()));
                txt115TD_12.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["NetPayable"].ToString()));
            }
            dt115TD.Dispose();
            // There is no initializer because GetTable supplies the table directly.
            global::System.Data.DataTable dt115TDPayment;
            ElveTra.TPITRMod1.strsql = "select * from Schedule115TDPaymentDetails where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + assessmentYear + "'";
            dt115TDPayment = Connect.GetTable(ElveTra.TPITRMod1.strsql);
            // This loop uses the same spare-trailing-row growth as the PTI and TSPA payment
            // sheets.
            for (index = 0; index <= dt115TDPayment.Rows.Count - 1; index++)
            {
                if (index >= spr115TDPaymentDetails_Sheet1.RowCount - 1)
                    spr115TDPaymentDetails_Sheet1.RowCount += 1;
                spr115TDPaymentDetails_Sheet1.Cells[index, 0].Text = dt115TDPayment.Rows[index]["BSRCode"].ToString();
                spr115TDPaymentDetails_Sheet1.Cells[index, 1].Text = dt115TDPayment.Rows[index]["BankName"].ToString();
                spr115TDPaymentDetails_Sheet1.Cells[index, 2].Text = dt115TDPayment.Rows[index]["DateofDeposit"].ToString();
                spr115TDPaymentDetails_Sheet1.Cells[index, 3].Text = dt115TDPayment.Rows[index]["ChallanSrNo"].ToString();
                // Unlike the TSPA amount, this cell's Value receives the number returned by Val,
                // so a blank paidAmount is stored as 0.
                spr115TDPaymentDetails_Sheet1.Cells[index, 4].Value = Conversion.Val(dt115TDPayment.Rows[index]["paidAmount"].ToString());
            }
            // The 115TD payment handler runs once, after every payment row is written, with null
            // arguments. Any total it produces therefore reflects the full loaded list.
            spr115TDPaymentDetails_Change(null, null);
            // The payment table is released last. The sheets keep their own copies of the text and
            // values set above.
            dt115TDPayment.Dispose();
        }

    }
}
