/*
 * Builds the Ind AS balance-sheet section of an ITR6 return object from the figures on the form.
 * Most leaf amounts come from fixed cells in column 6 of the liability and asset spread sheets.
 * Each cell value is parsed with Conversion.Val, rounded and stored as a whole long. At fourteen
 * "others" rows, the DataTable of detail lines is scanned for rows whose Header equals the Tag in
 * column 5 of that sheet row and whose AccountType is "IASBS", and each match becomes a
 * description/amount entry. The sheets, the table and txtTotalAssets must already hold the
 * figures, and one scan borrows the form's field i as its counter.
 */
namespace ElveTra {
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security.Cryptography.X509Certificates;
    using System.Windows.Forms;
    using System.Xml.Serialization;
    using FarPoint.CalcEngine;
    using FarPoint.Win;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using FarPoint.Win.Spread.Model;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using MySql.Data.MySqlClient;
    using Syncfusion.DocIO;
    using Syncfusion.DocIO.DLS;
    using Syncfusion.DocIO.DLS.XML;
    using Syncfusion.DocToPDFConverter;
    using Syncfusion.Pdf;
    using Syncfusion.Pdf.Parsing;
    using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
    
    
    public partial class frmITR6U_24 : System.Windows.Forms.Form {
        
        /// <summary>
        /// Fills ITR6.PARTA_BSIndAS in a single pass: equity and liabilities from
        /// sprBSLiability_Sheet1 first, then assets from sprBSAsset_Sheet1, then the grand total
        /// from a text box. dtBSIAS must be non-null and must have the columns Header, AccountType,
        /// Discription and Amount. A missing column makes the first row lookup throw, and an empty
        /// table only leaves every detail list unbuilt. Rows whose AccountType is not "IASBS" are
        /// ignored, so the table may also carry lines meant for other statements. The return object
        /// arrives by ref and is changed in place.
        /// </summary>
        private void GeneratePARTA_BS_IAS(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6, System.Data.DataTable dtBSIAS) {
            // A fresh PARTA_BSIndAS replaces whatever the object held before, so calling this
            // twice rebuilds the section from the current inputs instead of appending a second
            // copy of every detail entry.
            ITR6.PARTA_BSIndAS = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon();
            // Every intermediate node is created here before anything is assigned beneath it. A
            // leaf assignment moved above its parent's construction would rely on the parent
            // already being set by some other means, and otherwise throws NullReferenceException.
            ITR6.PARTA_BSIndAS.EquityAndLiablities = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.EquityShareCapitalIAS();
            // The conversion used for every figure works the same way. Conversion.Val reads the
            // leading number of the cell value and yields 0 for blank or non-numeric text.
            // Math.Round on a double uses banker's rounding, and Convert.ToInt64 turns the result
            // into a long. For example, "2500.5" gives 2500, "2501.5" gives 2502, "1 000" gives
            // 1000 because Val skips spaces, and "12,500" gives 12 because Val stops at the comma.
            // A value outside the long range makes Convert.ToInt64 throw OverflowException. Cell
            // indices are zero-based row then column, and column 6 holds the amounts.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[2, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[3, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[4, 6].Value)));
            // The share capital total is read from its own cell rather than added up from rows 2
            // to 4. Whatever row 5 shows is what the return carries, even if it differs from the
            // sum of the three figures above it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[5, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS();
            // Rows 6 and 7 of the liability sheet are not read. Every mapping in this method uses
            // an absolute row index, so inserting or removing a row in the grid layout shifts
            // every later figure into the wrong JSON field.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[8, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[9, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[10, 6].Value)));
            // One flag serves all fourteen detail scans and is reset before each of them. It makes
            // each detail list get created lazily, on the first matching table row only.
            bool IsAssigned = false;
            short k;
            // The upper bound is computed once, before the loop starts. An empty table gives -1,
            // so the body never runs. A table with more than 32,768 rows makes Convert.ToInt16
            // throw OverflowException before any row is read.
            short loopTo = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (k = 0; (k <= loopTo); k = (short)((k + 1))) {
                // A table row belongs to the "other reserves" list when its Header equals the Tag
                // stored in column 5 of liability row 11, the same row whose column 6 holds the
                // total. Both comparisons are binary and case-sensitive, so an AccountType of
                // "iasbs" or "IASBS " with a trailing space is skipped. For example, two matching
                // rows with amounts "1500.4" and "300" produce two entries, 1500 and 300.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[k]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[11, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[k]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        // The list is created only when a first match is found. When no row
                        // matches, this method never assigns OtherResrvDtls, so it keeps whatever
                        // the newly built OtherEquityReservIAS gives it.
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson Other1 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson();
                    // A DBNull description turns into an empty string here, because DBNull's
                    // ToString returns "".
                    Other1.OthersDesc = dtBSIAS.Rows[k]["Discription"].ToString();
                    // The amount goes through ToString and then Val, so a DBNull amount becomes 0,
                    // and "1,200" becomes 1 because Val stops at the comma. The same banker's
                    // rounding as the sheet figures applies: "99.5" gives 100.
                    Other1.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[k]["Amount"].ToString())));
                    // Entries are appended in table row order. Two identical table rows produce
                    // two identical entries, because nothing here removes duplicates.
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls.Add(Other1);
                }
            }
            // OthersTotal comes from the sheet cell at row 11, not from the entries just added.
            // For example, entries of 1500 and 300 next to a cell showing 1900 store 1900 while
            // the list sums to 1800. No check ties the two together.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[11, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[12, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[13, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[14, 6].Value)));
            // TotalEquity is read from row 15 and stored on the OtherEquityReserv node, following
            // the shape of the JSON types rather than sitting beside EquityShareCapital.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[15, 6].Value)));
            // The liabilities branch starts at row 21 of the same sheet, and rows 16 to 20 are not
            // read. Its node chain is built top-down in the same way as the equity branch.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.BondsDebenturesIAS();
            // Rows 21 to 23 hold the foreign currency, rupee and total amounts for bonds and
            // debentures. The total is again taken as shown, not computed from the two rows above
            // it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[21, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[22, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[23, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[25, 6].Value)));
            // RupeeLoans is a sub-node of TermLoans and must exist before rows 27 to 29 are stored
            // in it. Row 26 between the foreign currency term loan and the bank loan figure is not
            // read.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS.RupeeLoansIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[27, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[28, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[29, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[30, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[31, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[32, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[33, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LongTermMaturities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[34, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[35, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[36, 6].Value)));
            // TotalLTBorrowings is taken from row 37 as shown on the sheet. TradePayables and
            // OtherFinancialLiab follow it on the same FinancialLiabilities node, so they sit
            // outside that total as far as this mapping is concerned.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[37, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[38, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[39, 6].Value)));
            // Non-current provisions get their own node. Its fixed employee-benefit figure is row
            // 41, and its "others" list and totals follow from rows 42 and 43.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[41, 6].Value)));
            // The flag must be reset at this point. If it were left true after the previous scan,
            // a match here would skip creating OthersProvisions and then call Add on a list this
            // method never built, throwing NullReferenceException.
            IsAssigned = false;
            short m;
            // Each scan recomputes the same bound from the same table. The table is only read in
            // this method, so every scan walks an identical set of rows.
            short loopTo1 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (m = 0; (m <= loopTo1); m = (short)((m + 1))) {
                // The key for non-current other provisions is the Tag in column 5 of liability row
                // 42. Only rows whose Header equals that Tag, with AccountType "IASBS", are
                // collected.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[m]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[42, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[m]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson Other2 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson();
                    Other2.OthersDesc = dtBSIAS.Rows[m]["Discription"].ToString();
                    Other2.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[m]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions.Add(Other2);
                }
            }
            // As in every detail block, the key Tag and the total share one sheet row: column 5 of
            // row 42 selects the table lines and column 6 of row 42 supplies OthersTotal.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[42, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[43, 6].Value)));
            // Deferred tax liabilities come from row 44, and row 45 is not read. The next node,
            // other non-current liabilities, starts at row 46.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[44, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[46, 6].Value)));
            // This scan differs from the others: its counter is the form's int field i, not a
            // local short. After the loop, i holds Rows.Count, which replaces any value other
            // methods of the form may have stored there. The Int16 row limit does not apply to
            // this scan.
            IsAssigned = false;
            int loopTo2 = (dtBSIAS.Rows.Count - 1);
            for (this.i = 0; (this.i <= loopTo2); this.i++) {
                // The match uses the Tag of liability row 47. The matching lines become
                // OthersNonCurrLiab entries under OtherNonCurLiabilites, next to the fixed
                // Advances figure from row 46.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[this.i]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[47, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[this.i]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS Other3 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS();
                    Other3.OthersDesc = dtBSIAS.Rows[this.i]["Discription"].ToString();
                    Other3.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[this.i]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab.Add(Other3);
                }
            }
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[47, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[48, 6].Value)));
            // TotalNonCurrLiab is read from row 49, directly after the subtotal of other
            // non-current liabilities at row 48.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[49, 6].Value)));
            // The current-liabilities branch begins here. Rows 50 to 53 are not read, and the
            // first figure comes from row 54.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.LoansRepaybleOnDemandIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[54, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[55, 6].Value)));
            // The total of loans repayable on demand is read from row 56 rather than added up from
            // rows 54 and 55.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[56, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[57, 6].Value)));
            // Deposits and loans from related parties are single fixed figures. The only
            // table-driven part of current borrowings is the "other loans" list that follows.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[58, 6].Value)));
            IsAssigned = false;
            short p;
            short loopTo3 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (p = 0; (p <= loopTo3); p = (short)((p + 1))) {
                // Current borrowings use the Tag of liability row 59 as the key. The matching
                // lines go into BrwngOtherLoans, and row 59's column 6 becomes OthersTotal.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[p]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[59, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[p]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS Other4 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS();
                    Other4.OthersDesc = dtBSIAS.Rows[p]["Discription"].ToString();
                    Other4.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[p]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans.Add(Other4);
                }
            }
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[59, 6].Value)));
            // TotalBorrowings comes from row 60. Trade payables from row 61 is stored on the same
            // borrowings node, but this mapping does not make it part of that total.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[60, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[61, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS();
            // Rows 63 to 69 fill the fixed fields of the other current financial liabilities, one
            // row per field in this order. Row 62 is not read.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[63, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[64, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[65, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[66, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[67, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[68, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[69, 6].Value)));
            IsAssigned = false;
            short q;
            short loopTo4 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (q = 0; (q <= loopTo4); q = (short)((q + 1))) {
                // The Tag of liability row 70 selects the table lines stored as OthPayables.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[q]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[70, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[q]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS Other5 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS();
                    Other5.OthersDesc = dtBSIAS.Rows[q]["Discription"].ToString();
                    Other5.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[q]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables.Add(Other5);
                }
            }
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[70, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[71, 6].Value)));
            // TottalFinancialLiab is read from row 72 and stored on the CurrentLiabilities node
            // itself, one level above the OthFinancialLiabilities subtotal at row 71.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[72, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS();
            // Other current liabilities start with the fixed revenue-received-in-advance figure at
            // row 74. Row 73 is not read.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[74, 6].Value)));
            IsAssigned = false;
            short r;
            short loopTo5 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (r = 0; (r <= loopTo5); r = (short)((r + 1))) {
                // Rows 75 and 76 each drive a separate list under the same parent node. This first
                // one matches the Tag of row 75 and fills OtherAdvance.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[r]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[75, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[r]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS Other6 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS();
                    Other6.OthersDesc = dtBSIAS.Rows[r]["Discription"].ToString();
                    Other6.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[r]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance.Add(Other6);
                }
            }
            // The total for this list goes into OthersAdvTotal, not OthersTotal. OthersTotal on
            // the same node is filled from row 76 by the next scan, so the two totals stay
            // separate.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[75, 6].Value)));
            IsAssigned = false;
            short s;
            short loopTo6 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (s = 0; (s <= loopTo6); s = (short)((s + 1))) {
                // The second list on this node matches the Tag of row 76 and fills Others. A table
                // row whose Header equals both the row 75 and the row 76 Tags would appear in both
                // lists.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[s]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[76, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[s]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS Other7 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS();
                    Other7.OthersDesc = dtBSIAS.Rows[s]["Discription"].ToString();
                    Other7.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[s]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others.Add(Other7);
                }
            }
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[76, 6].Value)));
            // TotalOthCurrLiab at row 77 closes this node. Current provisions begin at row 79, and
            // row 78 is not read.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[77, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[79, 6].Value)));
            IsAssigned = false;
            short t;
            short loopTo7 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (t = 0; (t <= loopTo7); t = (short)((t + 1))) {
                // Current provisions use the Tag of liability row 80. Their fixed employee-benefit
                // figure comes from row 79 just above.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[t]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[80, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[t]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS Other8 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS();
                    Other8.OthersDesc = dtBSIAS.Rows[t]["Discription"].ToString();
                    Other8.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[t]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions.Add(Other8);
                }
            }
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[80, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[81, 6].Value)));
            // Current tax liabilities come from row 82, after the provisions subtotal at row 81.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[82, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[83, 6].Value)));
            // The grand total of equity and liabilities is read from row 84 and stored on the
            // CurrentLiabilities node, where the JSON types place it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSLiability_Sheet1.Cells[84, 6].Value)));
            // From here on, figures come from the asset sheet, and row indices start again from
            // that sheet's own layout. The liability sheet is not touched again.
            ITR6.PARTA_BSIndAS.Assets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[2, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[3, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[4, 6].Value)));
            // NetBlock is read, not derived. For example, gross 1000, depreciation 300 and
            // impairment 50 would be expected to give 650, but whatever row 5 shows is stored.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[5, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[6, 6].Value)));
            // Investment property takes rows 8 to 11, goodwill rows 13 to 15, other intangibles
            // rows 17 to 21, and biological assets rows 23 to 25. The single rows between these
            // groups are not read.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[8, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[9, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[10, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[11, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[13, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[14, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[15, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[17, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[18, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[19, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[20, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[21, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[23, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[24, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[25, 6].Value)));
            // In this object tree, the non-current financial assets, the other non-current assets
            // and the non-current total all hang under PropertyPlantEquip. Later changes must keep
            // that nesting, or the JSON shape changes.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[29, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[30, 6].Value)));
            // Investments.Total at row 31 covers the listed and unlisted equity rows above it. The
            // investment rows 32 to 36 that follow are separate fields.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[31, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[32, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[33, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[34, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[35, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[36, 6].Value)));
            IsAssigned = false;
            short u;
            short loopTo8 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (u = 0; (u <= loopTo8); u = (short)((u + 1))) {
                // Non-current "other investments" is a table-driven list keyed by the Tag in
                // column 5 of asset row 37. It is not a single figure.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[u]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[37, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[u]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS Other9 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS();
                    Other9.OthersDesc = dtBSIAS.Rows[u]["Discription"].ToString();
                    Other9.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[u]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment.Add(Other9);
                }
            }
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[37, 6].Value)));
            // The non-current investments total at row 38 is read from the sheet and does not
            // depend on how many entries the scan above produced.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[38, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.TradeReceivablesIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[40, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[41, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[42, 6].Value)));
            // Non-current trade receivables use rows 40 to 43, with the total read directly from
            // row 43.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[43, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[45, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[46, 6].Value)));
            IsAssigned = false;
            short l;
            short loopTo9 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (l = 0; (l <= loopTo9); l = (short)((l + 1))) {
                // The non-current "other loans" list is keyed by the Tag of asset row 47. A table
                // row whose Header also equals the Tag of row 103 is also added to the
                // current-assets OtherLoans list built later.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[l]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[47, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[l]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS Other10 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
                    Other10.OthersDesc = dtBSIAS.Rows[l]["Discription"].ToString();
                    Other10.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[l]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans.Add(Other10);
                }
            }
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[47, 6].Value)));
            // TotalLoans comes from row 48. Row 49 is not read, and rows 50 to 52 give the loan
            // breakdown fields that follow.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[48, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[50, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[51, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[52, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherFinacialAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[54, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[55, 6].Value)));
            // TotalOthFinancialAsst at row 56 follows the two deposit rows. Deferred tax assets
            // from row 57 are stored on the same node.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[56, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[57, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[59, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[60, 6].Value)));
            IsAssigned = false;
            short v;
            short loopTo10 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (v = 0; (v <= loopTo10); v = (short)((v + 1))) {
                // Other non-current assets match the Tag of asset row 61. Capital advances from
                // rows 59 and 60 stay fixed fields beside this list.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[v]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[61, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[v]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS Other11 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS();
                    Other11.OthersDesc = dtBSIAS.Rows[v]["Discription"].ToString();
                    Other11.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[v]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst.Add(Other11);
                }
            }
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[61, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[62, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[63, 6].Value)));
            // The total of all non-current assets comes from row 64, after the amount due from
            // shareholders at row 63.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TotalNonCurrntAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[64, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.InventoriesIAS();
            // Current assets begin with inventories at rows 67 to 74, and rows 65 and 66 are not
            // read. TotalInventories at row 74 is read, not summed.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[67, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[68, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[69, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[70, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[71, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[72, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[73, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[74, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.InvestmentsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[78, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[79, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[80, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[81, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[82, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[83, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[84, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[85, 6].Value)));
            // For current investments, OtherInvestment is a single figure from row 86. For
            // non-current investments, the same name holds a list built from the table, so
            // changing one does not affect the other.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[86, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[87, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.TradeReceivablesIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[89, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[90, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[91, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[92, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[94, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[95, 6].Value)));
            // Cash and cash equivalents use rows 94 to 96 for fixed figures. The table-driven
            // "other cash" list is keyed on row 97.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[96, 6].Value)));
            IsAssigned = false;
            short w;
            short loopTo11 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (w = 0; (w <= loopTo11); w = (short)((w + 1))) {
                // The Tag of asset row 97 selects the OtherCashDtls lines, and the same row's
                // column 6 becomes OthersTotal.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[w]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[97, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[w]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS Other12 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS();
                    Other12.OthersDesc = dtBSIAS.Rows[w]["Discription"].ToString();
                    Other12.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[w]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls.Add(Other12);
                }
            }
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[97, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[98, 6].Value)));
            // BankBalanceOther comes from row 99, after the cash total at row 98, and is stored on
            // the CashEquivalents node.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[99, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[101, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[102, 6].Value)));
            IsAssigned = false;
            short x;
            short loopTo12 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (x = 0; (x <= loopTo12); x = (short)((x + 1))) {
                // Current "other loans" match the Tag of asset row 103, so they are filled
                // independently of the non-current list keyed on row 47.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[x]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[103, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[x]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS Other13 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
                    Other13.OthersDesc = dtBSIAS.Rows[x]["Discription"].ToString();
                    Other13.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[x]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans.Add(Other13);
                }
            }
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[103, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[104, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[106, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[107, 6].Value)));
            // Rows 106 to 108 hold the loan breakdown fields, and row 105 is not read. The fixed
            // financial-asset figures at rows 109 to 111 follow.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[108, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[109, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[110, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[111, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[113, 6].Value)));
            IsAssigned = false;
            short y;
            short loopTo13 = System.Convert.ToInt16((dtBSIAS.Rows.Count - 1));
            for (y = 0; (y <= loopTo13); y = (short)((y + 1))) {
                // The last scan matches the Tag of asset row 114 and fills OthersCurrentAssts. It
                // sits next to the fixed advance figure at row 113.
                if ((Operators.ConditionalCompareObjectEqual(dtBSIAS.Rows[y]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[114, 5].Tag, false) && (Operators.CompareString(dtBSIAS.Rows[y]["AccountType"].ToString(), "IASBS", false) == 0))) {
                    if ((IsAssigned == false)) {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS>();
                        IsAssigned = true;
                    }
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS Other14 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS();
                    Other14.OthersDesc = dtBSIAS.Rows[y]["Discription"].ToString();
                    Other14.OthersAmount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(dtBSIAS.Rows[y]["Amount"].ToString())));
                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts.Add(Other14);
                }
            }
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[114, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[115, 6].Value)));
            // TotalCurrAsst at row 116 is stored on the OtherCurrentAssets node, alongside that
            // node's own subtotal at row 115.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.sprBSAsset_Sheet1.Cells[116, 6].Value)));
            // The grand total of assets comes from the txtTotalAssets text box, not from a sheet
            // cell. Its text goes through the same Val conversion, so a blank box gives 0, and
            // text with grouping commas is read only up to the first comma.
            ITR6.PARTA_BSIndAS.TotalAssets = System.Convert.ToInt64(System.Math.Round(Conversion.Val(this.txtTotalAssets.Text)));
        }
    }
}
