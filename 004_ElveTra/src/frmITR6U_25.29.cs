/*
 * Copies the balance sheet typed into two spreadsheet grids on this form into the PARTA_BSIndAS
 * branch of an ITR6JSon object, one amount per property. Fixed values come from column 6 of
 * sprBSLiability_Sheet1 and sprBSAsset_Sheet1 at hard-coded row indexes. Itemised "other" entries
 * come from the dtBSIAS table: for each such group, the rows kept are those whose Header equals
 * the Tag in column 5 of the grid row that also holds the group's total. Every amount goes through
 * Conversion.Val, Math.Round and Convert.ToInt64, so fractions are dropped with banker's rounding
 * before they reach the JSON model. The grid and text-box fields are form state shared with the
 * rest of the partial class, so the grids must already hold their final values when this runs.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;
using Newtonsoft.Json;
using System.Web;
using Microsoft.Win32;
using Microsoft.Office.Interop.Word;
using BriteRex.API21;
using OpenQA.Selenium;
using OpenQA.Selenium.Remote;
using OpenQA.Selenium.Support.UI;
using SWT = System.Windows;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Fills ITR6.PARTA_BSIndAS from top to bottom: equity, non-current liabilities, current
        /// liabilities, then assets, and finally the grand total of assets. Each nested object is
        /// created just before the lines that write through it. Leaf amounts are read from fixed
        /// grid cells. Twelve "others" lists are built by scanning dtBSIAS once per list. The
        /// method returns nothing: all of its output is the object tree hung on ITR6. Moving a grid
        /// row, or inserting one, shifts every index below it, so the row numbers here must be kept
        /// in step with the grid layout.
        /// </summary>
        private void GeneratePARTA_BS_IAS(ref ITR6JSon ITR6, DataTable dtBSIAS)
        {
            // Assigning a fresh root drops anything an earlier call left in PARTA_BSIndAS. Calling
            // the method twice therefore rebuilds the section from scratch rather than merging
            // into it, and list entries are never carried over or doubled.
            ITR6.PARTA_BSIndAS = new PARTA_BSIndASJSon();

            // The equity-and-liabilities half is created first, because every assignment down to
            // the end of the liabilities side reaches through this object.
            ITR6.PARTA_BSIndAS.EquityAndLiablities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS();

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS();

            // Share capital is a fixed block of four cells, at row indexes 2 to 5 of the liability
            // grid, each taken from column 6.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.EquityShareCapitalIAS();

            // Each amount goes through three steps. Conversion.Val turns the cell value into a
            // double, and empty or non-numeric text yields 0. Math.Round then rounds half to even.
            // Convert.ToInt64 stores the result as a whole number. For example, a cell holding
            // 1234.5 becomes 1234 and 1235.5 becomes 1236. Text such as "1,234" becomes 1, because
            // Val stops at the comma. A value beyond the Int64 range makes Convert.ToInt64 throw,
            // which aborts the whole method.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[2, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[3, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[4, 6].Value)));
            // The share capital total is read from its own cell (row index 5). It is not summed
            // from the three cells above, so the JSON carries whatever the grid shows.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[5, 6].Value)));

            // The reserves object must exist before the loop below, because that loop may attach a
            // list of detail entries to it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS();

            // Row indexes 8 to 10 hold the three named reserves. The itemised "others" reserves
            // follow at row 11.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[8, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[9, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[10, 6].Value)));

            // IsAvl records whether the current group's list has been created yet. It is set back
            // to false before each later loop, so that every group creates its own list on its
            // first match.
            bool IsAvl = default;
            // The counter and its bound are shorts. With an empty table the bound is -1 and the
            // body never runs. In that case no list is created and the group keeps only its total.
            for (short sr = default, loopTo = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo; sr += 1)
            {
                // A row belongs to this group only if both tests hold. Its Header text must equal
                // the Tag stored in column 5 of liability row 11, and its AccountType must be
                // exactly "IASBS". Both comparisons are binary, so case matters. Both are
                // evaluated for every row, since AndObject does not short-circuit.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSLiability_Sheet1.Cells[11, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    // The list is created only on the first match. If no row matches, this method
                    // never assigns OtherResrvDtls, and the property keeps whatever value the new
                    // reserves object gave it.
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson>();
                        IsAvl = true;
                    }

                    // A new entry object is made for each matching row, so adding it cannot alter
                    // entries already in the list.
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson();

                    // The description comes from the column named "Discription", as spelled in the
                    // table. A DBNull value turns into an empty string through ToString.
                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    // The entry amount is rounded on its own, in the same way as the grid cells.
                    // Two entries of 0.5 therefore each become 0, while a grid total of 1.0 stays
                    // 1.
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    // Entries keep the order of the rows in dtBSIAS. Duplicate rows are not
                    // merged, so each one adds its own entry.
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls.Add(T);
                }
            }

            // OthersTotal is read from column 6 of row 11, the same row whose column-5 Tag chose
            // the detail entries above. The total is taken from the grid and is not summed from
            // the list.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[11, 6].Value)));
            // Rows 12 to 15 hold the running totals for reserves, retained earnings and total
            // equity. Each is copied as shown in the grid, not recomputed here.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[12, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[13, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[14, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[15, 6].Value)));

            // The liabilities branch splits into a non-current part and a current part. Both are
            // created under this object before any amount is written into them.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS();

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS();

            // The financial liabilities container has to exist before the bond and term-loan
            // sub-objects are attached to it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS();

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.BondsDebenturesIAS();

            // Bonds and debentures take row indexes 21 to 23: the foreign currency amount, the
            // rupee amount, and their total as typed in the grid.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[21, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[22, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[23, 6].Value)));

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS();

            // The foreign currency term loans are a single cell (row 25). The rupee loans form
            // their own sub-object, built next from rows 27 to 29.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[25, 6].Value)));

            // RupeeLoans has to be created before FromBanks, FromOthers and Total can be set
            // through it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS.RupeeLoansIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[27, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[28, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[29, 6].Value)));
            // The overall term-loan total sits at row 30, after the rupee sub-block, and is copied
            // as displayed.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[30, 6].Value)));

            // Rows 31 to 39 are plain single-value fields on the financial liabilities object,
            // read one after another. TotalLTBorrowings (row 37) is taken from the grid, not
            // computed.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[31, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[32, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[33, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LongTermMaturities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[34, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[35, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[36, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[37, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[38, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[39, 6].Value)));

            // The provisions object is created here because the list loop after it attaches
            // OthersProvisions to this instance.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS();

            // The employee-benefit provision is row 41. The itemised other provisions are tied to
            // row 42.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[41, 6].Value)));

            // IsAvl is cleared so that the provisions group below creates its own list. Without
            // this reset, the reserves loop's true value would remain, and this method would never
            // create OthersProvisions.
            IsAvl = false;
            for (short sr = default, loopTo1 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo1; sr += 1)
            {
                // Detail rows for the non-current provisions are chosen by the Tag in column 5 of
                // liability row 42. The AccountType must again be "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSLiability_Sheet1.Cells[42, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        // This list belongs to the non-current provisions object only. It stays
                        // unassigned by this method when no row carries row 42's tag.
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions.Add(T);
                }
            }

            // The other-provisions total (row 42) and the total provisions (row 43) come straight
            // from the grid.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[42, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[43, 6].Value)));
            // The deferred tax field sits directly on the non-current liabilities object, not
            // under Provisions, and is read from row 44.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[44, 6].Value)));

            // The object for other non-current liabilities must exist before Advances is set and
            // before the list loop attaches OthersNonCurrLiab.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS();

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[46, 6].Value)));

            // This scan follows the same rule as the other groups, with an int bound instead of a
            // short one. When the table is empty the bound is -1 and the body does not run.
            IsAvl = false;
            int loopToNonCurr = dtBSIAS.Rows.Count - 1;
            for (i = 0; i <= loopToNonCurr; i++)
            {
                // Matching rows are those tagged like column 5 of liability row 47 and marked
                // "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[i]["Header"].ToString(), sprBSLiability_Sheet1.Cells[47, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[i]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        // The list is created on the first matching row only. Later matches append
                        // to this same instance.
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS();

                    T.OthersDesc = dtBSIAS.Rows[i]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[i]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab.Add(T);
                }
            }

            // Row 47 holds the total of the itemised entries, and row 48 the total of other
            // non-current liabilities.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[47, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[48, 6].Value)));

            // The non-current liabilities total (row 49) is copied from the grid, like every
            // subtotal in this method.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[49, 6].Value)));

            // The current liabilities part starts a new object chain. The next amount is read from
            // row index 54, skipping the rows in between.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS();

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS();

            // Loans repayable on demand need their own object, created before rows 54 to 56 are
            // written into it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.LoansRepaybleOnDemandIAS();

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[54, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[55, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[56, 6].Value)));

            // Rows 57 and 58 are single values held directly on the borrowings object.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[57, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[58, 6].Value)));

            // IsAvl is cleared again so that this current-borrowings group builds its own
            // BrwngOtherLoans list.
            IsAvl = false;
            for (short sr = default, loopToBorrow = (short)(dtBSIAS.Rows.Count - 1); sr <= loopToBorrow; sr += 1)
            {
                // Selection uses the Tag of liability row 59, column 5, together with AccountType
                // "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSLiability_Sheet1.Cells[59, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        // This list is assigned only when at least one row matches. Otherwise the
                        // property is left as the new borrowings object set it.
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans.Add(T);
                }
            }

            // Row 59 gives the total of these other loans. It is the same row whose tag picked the
            // detail entries.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[59, 6].Value)));

            // Total borrowings (row 60) and trade payables (row 61) are copied as displayed.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[60, 6].Value)));

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[61, 6].Value)));

            // The other financial liabilities object must be in place before rows 63 to 69 and the
            // OthPayables list are written into it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS();

            // Rows 63 to 69 are seven single-value fields, copied in order into this object.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[63, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[64, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[65, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[66, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[67, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[68, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[69, 6].Value)));

            // IsAvl is reset for the other-payables group, so that its list is created by its own
            // first match.
            IsAvl = false;
            for (short sr = default, loopTo2 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo2; sr += 1)
            {
                // The rows kept are those tagged like column 5 of liability row 70 with
                // AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSLiability_Sheet1.Cells[70, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        // OthPayables is created only once a matching row appears. Any further
                        // matches reuse it.
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables.Add(T);
                }
            }


            // The other-payables total comes from row 70 of the grid, not from adding up the list.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[70, 6].Value)));

            // Rows 71 and 72 hold the totals of other financial liabilities and of all current
            // financial liabilities.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[71, 6].Value)));

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[72, 6].Value)));

            // The other current liabilities object holds two independent lists, OtherAdvance and
            // Others, so it must exist before both loops below.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS();

            // Revenue received in advance is the single fixed value at row 74.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[74, 6].Value)));

            // IsAvl is cleared so that the OtherAdvance list is created fresh for this group.
            IsAvl = false;
            for (short sr = default, loopTo3 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo3; sr += 1)
            {
                // The detail rows for advances are those matching the Tag of liability row 75,
                // column 5, with AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSLiability_Sheet1.Cells[75, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance.Add(T);
                }
            }

            // OthersAdvTotal reads row 75, the tag row of the group just built.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[75, 6].Value)));

            // A second reset is needed because the same object now gets its Others list. The
            // advances loop may have left IsAvl true.
            IsAvl = false;
            for (short sr = default, loopTo4 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo4; sr += 1)
            {
                // This group is chosen by the Tag of liability row 76. A row can only land in this
                // list, rather than in OtherAdvance, if its Header matches row 76's tag and not
                // row 75's.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSLiability_Sheet1.Cells[76, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others.Add(T);
                }
            }

            // Row 76 holds the total of the other entries, and row 77 the total of other current
            // liabilities.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[76, 6].Value)));

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[77, 6].Value)));

            // The current provisions object has to exist before row 79 and the OthersProvisions
            // list are written into it.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS();

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[79, 6].Value)));

            // IsAvl is cleared so that the current provisions group creates its own list on its
            // first match.
            IsAvl = false;
            for (short sr = default, loopTo5 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo5; sr += 1)
            {
                // The kept rows match the Tag of liability row 80, column 5, and AccountType
                // "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSLiability_Sheet1.Cells[80, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS T = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions.Add(T);
                }
            }

            // Rows 80 to 84 close the liabilities side. The overall equity-and-liabilities total
            // (row 84) is stored on the current liabilities object, not on a higher level.
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[80, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[81, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[82, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[83, 6].Value)));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[84, 6].Value)));

            // The assets side reads from sprBSAsset_Sheet1, and its row indexes start again at 2.
            // Numbers from here on refer to the asset grid, not the liability grid.
            ITR6.PARTA_BSIndAS.Assets = new PARTA_BSIndASJSon.AssetsIAS();

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS();

            // In this object tree, the financial assets and other non-current assets hang below
            // PropertyPlantEquip. Later chains therefore all run through this object.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS();

            // Rows 2 to 6 give the gross block, depreciation, impairment, net block and capital
            // work in progress. The net block is read from the grid, not derived from the rows
            // above it.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[2, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[3, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[4, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[5, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[6, 6].Value)));

            // The investment property amounts are read from rows 8 to 11.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[8, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[9, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[10, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[11, 6].Value)));

            // Goodwill has no depreciation cell, so only rows 13 to 15 are read for it.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[13, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[14, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[15, 6].Value)));

            // Other intangible assets take rows 17 to 20, and row 21 follows them as a single
            // value.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[17, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[18, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[19, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[20, 6].Value)));

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[21, 6].Value)));

            // The biological asset amounts come from rows 23 to 25.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[23, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[24, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[25, 6].Value)));

            // The financial assets container is attached to PropertyPlantEquip. The Investments
            // object must be created below it before rows 29 onward are written.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS();

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS();

            // Rows 29 to 36 hold the non-current investment amounts. The Total at row 31 covers
            // only the lines above it in the grid, and is copied as shown.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[29, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[30, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[31, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[32, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[33, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[34, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[35, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[36, 6].Value)));

            // IsAvl is cleared before the first list on the assets side, so that OtherInvestment
            // is created by this group.
            IsAvl = false;
            for (short sr = default, loopTo6 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo6; sr += 1)
            {
                // Here the Tag is read from the asset grid (row 37, column 5), not the liability
                // grid. The rows kept must still carry AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSAsset_Sheet1.Cells[37, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        // For non-current investments, OtherInvestment is a list of entries,
                        // created only when a row matches.
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS T = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment.Add(T);
                }
            }

            // Row 37 gives the total of the other investments, and row 38 the total of non-current
            // investments.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[37, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[38, 6].Value)));

            // The non-current trade receivables take rows 40 to 43, including the doubtful amount
            // and the total.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.TradeReceivablesIAS();

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[40, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[41, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[42, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[43, 6].Value)));

            // The loans object needs to exist before rows 45 and 46 and the OtherLoans list are
            // filled.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS();

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[45, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[46, 6].Value)));

            // IsAvl is reset so that the non-current OtherLoans list is created by this group.
            IsAvl = false;
            for (short sr = default, loopTo7 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo7; sr += 1)
            {
                // Matches use the Tag of asset row 47, column 5, with AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSAsset_Sheet1.Cells[47, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS T = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans.Add(T);
                }
            }

            // Row 47 holds the total of the other loans, and row 48 the total loans, both copied
            // from the grid.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[47, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[48, 6].Value)));

            // Rows 50 to 52 are stored on the same loans object, after the totals, as three
            // independent values.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[50, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[51, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[52, 6].Value)));

            // The other financial assets take rows 54 to 56. The deferred tax asset at row 57 is
            // stored on the same object.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherFinacialAssetsIAS();

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[54, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[55, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[56, 6].Value)));

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[57, 6].Value)));

            // The other non-current assets object must exist before rows 59 and 60 and its list
            // are written.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS();

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[59, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[60, 6].Value)));

            // IsAvl is cleared so that OtherNonCurrAsst gets its own list.
            IsAvl = false;
            for (short sr = default, loopTo8 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo8; sr += 1)
            {
                // The kept rows match the Tag of asset row 61, column 5, and AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSAsset_Sheet1.Cells[61, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS T = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst.Add(T);
                }
            }


            // Row 61 holds the total of the other entries and row 62 the total of other
            // non-current assets. Row 63 is a separate value.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[61, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[62, 6].Value)));

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[63, 6].Value)));

            // The total of non-current assets (row 64) is stored on the FinancialAssets object and
            // copied as displayed.
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TotalNonCurrntAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[64, 6].Value)));

            // Current assets start a second chain under Assets. Inventories come first, from row
            // 67 onward.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS();

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.InventoriesIAS();

            // Rows 67 to 74 are the inventory lines and their total. The total is not checked
            // against the lines.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[67, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[68, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[69, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[70, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[71, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[72, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[73, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[74, 6].Value)));

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS();

            // Current investments are read from rows 78 to 87.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.InvestmentsIAS();

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[78, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[79, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[80, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[81, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[82, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[83, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[84, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[85, 6].Value)));
            // Unlike the non-current group, OtherInvestment here is a single number from row 86.
            // No dtBSIAS rows are read for current investments.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[86, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[87, 6].Value)));

            // Current trade receivables take rows 89 to 92.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.TradeReceivablesIAS();

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[89, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[90, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[91, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[92, 6].Value)));

            // The cash object must exist before rows 94 to 96 and the OtherCashDtls list are
            // written.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS();

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[94, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[95, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[96, 6].Value)));

            // IsAvl is cleared so that the cash group creates its own list on its first match.
            IsAvl = false;
            for (short sr = default, loopTo9 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo9; sr += 1)
            {
                // The kept rows match the Tag of asset row 97, column 5, and AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSAsset_Sheet1.Cells[97, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS T = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls.Add(T);
                }
            }

            // Row 97 gives the total of other cash items, and row 98 the total of cash and cash
            // equivalents. Row 99 holds the other bank balances.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[97, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[98, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[99, 6].Value)));

            // The current loans object must exist before rows 101 and 102 and its OtherLoans list
            // are filled.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS();

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[101, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[102, 6].Value)));

            // IsAvl is reset so that the current OtherLoans list is created by this group, apart
            // from the non-current one.
            IsAvl = false;
            for (short sr = default, loopTo10 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo10; sr += 1)
            {
                // Matches use the Tag of asset row 103, column 5, with AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSAsset_Sheet1.Cells[103, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS T = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans.Add(T);
                }
            }

            // Row 103 holds the total of other loans and row 104 the total loans. Rows 106 to 108
            // follow as separate values.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[103, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[104, 6].Value)));

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[106, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[107, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[108, 6].Value)));

            // Rows 109 to 111 are stored directly on the current FinancialAssets object.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[109, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[110, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[111, 6].Value)));

            // The other current assets object must exist before row 113 and the final list are
            // written.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS();

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[113, 6].Value)));

            // IsAvl is cleared for the last list group, OthersCurrentAssts.
            IsAvl = false;
            for (short sr = default, loopTo11 = (short)(dtBSIAS.Rows.Count - 1); sr <= loopTo11; sr += 1)
            {
                // The kept rows match the Tag of asset row 114, column 5, and AccountType "IASBS".
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[sr]["Header"].ToString(), sprBSAsset_Sheet1.Cells[114, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[sr]["AccountType"].ToString(), "IASBS", false) == 0)))
                {
                    if (!IsAvl)
                    {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS>();
                        IsAvl = true;
                    }

                    PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS T = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS();

                    T.OthersDesc = dtBSIAS.Rows[sr]["Discription"].ToString();
                    T.OthersAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(dtBSIAS.Rows[sr]["Amount"].ToString())));

                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts.Add(T);
                }
            }

            // Row 114 holds the total of the other current entries, and row 115 the total of other
            // current assets.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[114, 6].Value)));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[115, 6].Value)));

            // The total of current assets (row 116) is stored on the OtherCurrentAssets object, as
            // the class nesting requires.
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[116, 6].Value)));

            // The grand total is the only value taken from a text box instead of a grid cell. It
            // goes through the same Val, round and Int64 steps, so empty text gives 0.
            ITR6.PARTA_BSIndAS.TotalAssets = System.Convert.ToInt64(Math.Round(Conversion.Val(txtTotalAssets.Text)));
        }
    }
}
