/*
 * Copies the PARTA_BSIndAS section of an ITR6JSon model into FarPoint Spread sheets. Scalar
 * amounts go into fixed rows of column 6 on sprBSLiability_Sheet1 and sprBSAsset_Sheet1, and each
 * list of "others" entries is appended as rows on sprIASDetails_Sheet1. One running row index is
 * shared by all fourteen list loops, so their entries follow one another in the order the code
 * visits them. Each detail row carries the column-5 Tag of the grid row whose total is written
 * just after its loop. The method ends by calling the asset and liability change handlers.
 */
#pragma warning disable 0219
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS;

namespace ElveTra;

public partial class frmITR6_26 : Form
{
    /// <summary>
    /// Every nested section object on each access path is dereferenced without a null test, so the
    /// caller must pass a model whose section objects all exist. Otherwise a NullReferenceException
    /// stops the import part-way, and the cells written before it keep their new values. Only the
    /// fourteen list properties are tested with Information.IsNothing. Grid cells are overwritten,
    /// but detail rows are appended, so importing the same model twice lists each detail entry
    /// twice on sprIASDetails_Sheet1.
    /// </summary>
    private void ImportPARTA_IndBS(ref ITR6JSon ITR6)
    {
        // Column index 6 receives every scalar amount on both grids. Column 5 of the same rows is
        // read only for its Tag, which the detail loops copy.
        int valueColumn = 6;
        // NonEmptyRowCount is used as the first row to write, so entries already on the details
        // sheet stay and this import appends after them; on an empty sheet it is 0 and writing
        // starts at row 0. This one counter is advanced by every loop below and never reset, which
        // keeps the sections from overwriting each other.
        int detailRow = sprIASDetails_Sheet1.NonEmptyRowCount;
        // Each scalar goes through Conversion.Val, which yields a Double. When the property holds
        // text, Val reads only the leading number, so "12,500" becomes 12 because the comma ends
        // the scan, and an empty string becomes 0. GetObjectValue passes the boxed Double on to
        // the cell's Value.
        sprBSLiability_Sheet1.Cells[2, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised));
        sprBSLiability_Sheet1.Cells[3, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp));
        sprBSLiability_Sheet1.Cells[4, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid));
        sprBSLiability_Sheet1.Cells[5, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital));
        // Rows 6 and 7 get no value from this method: the EquityShareCapital amounts end at row 5
        // and the OtherEquityReserv amounts resume at row 8. Rows skipped like this keep whatever
        // the grid already shows.
        sprBSLiability_Sheet1.Cells[8, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr));
        sprBSLiability_Sheet1.Cells[9, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr));
        sprBSLiability_Sheet1.Cells[10, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount));
        // A null OtherResrvDtls list skips the loop entirely, and an empty one adds no rows. In
        // both cases detailRow is unchanged and row 11 still receives OthersTotal below.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls))
        {
            // Each entry becomes one row on the details sheet, in list order. Duplicate entries
            // are written as separate rows, since nothing here compares them. Each element is
            // dereferenced without a test, so elements must be non-null.
            foreach (OtherResrvDtlsJson otherResrvDtl in ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls)
            {
                // Grows the details sheet by one row when the write position reaches its last row,
                // so one empty row stays after the newest entry. Example: with RowCount 10 and
                // detailRow 9, the test 9 >= 9 adds row 10 and the entry goes to row 9; with
                // detailRow 5 nothing changes. If NonEmptyRowCount equals RowCount, the first pass
                // grows the sheet so the index becomes valid.
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    // The local alias only shortens the read-modify-write of RowCount; it refers
                    // to the same sheet object as sprIASDetails_Sheet1.
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    // checked makes an int overflow of the row count throw OverflowException
                    // instead of wrapping to a negative count.
                    sheetView.RowCount = checked(rowCount + 1);
                }
                // Column 0 holds the entry's description text as supplied by the model.
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherResrvDtl.OthersDesc;
                // The amount is stored as cell text, not as a numeric Value. Val parses it to a
                // Double and Conversions.ToString turns it back, so a property holding "2500.00"
                // ends up as "2500".
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(otherResrvDtl.OthersAmount));
                // Column 2 copies the Tag of row 11, column 5 on the liability grid, which is the
                // row that receives OthersTotal just below. Each entry therefore carries the same
                // Tag value as the grid row it details.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[11, 5].Tag);
                // Column 3 receives the same literal in every loop of this method, so all rows it
                // appends share that value.
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                // Advancing after the write, inside checked arithmetic, leaves the index on the
                // next free row for whichever loop runs next.
                detailRow = checked(detailRow + 1);
            }
        }
        // The total comes straight from the model's OthersTotal and is written after the detail
        // rows; it is not recomputed from them. Example: entries of 100 and 250 with OthersTotal
        // 400 leave 400 in row 11, while the details sheet lists 100 and 250.
        sprBSLiability_Sheet1.Cells[11, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal));
        sprBSLiability_Sheet1.Cells[12, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv));
        sprBSLiability_Sheet1.Cells[13, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs));
        sprBSLiability_Sheet1.Cells[14, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar));
        sprBSLiability_Sheet1.Cells[15, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity));
        // Rows 16 to 20 are skipped. The non-current financial liability amounts start at row 21,
        // with the BondsDebentures figures in rows 21 to 23.
        sprBSLiability_Sheet1.Cells[21, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency));
        sprBSLiability_Sheet1.Cells[22, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee));
        sprBSLiability_Sheet1.Cells[23, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total));
        // Rows 24 and 26 receive nothing. The TermLoans foreign currency amount goes to row 25,
        // and the RupeeLoans pair and its total go to rows 27 to 29.
        sprBSLiability_Sheet1.Cells[25, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency));
        sprBSLiability_Sheet1.Cells[27, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks));
        sprBSLiability_Sheet1.Cells[28, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers));
        sprBSLiability_Sheet1.Cells[29, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total));
        sprBSLiability_Sheet1.Cells[30, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans));
        sprBSLiability_Sheet1.Cells[31, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities));
        sprBSLiability_Sheet1.Cells[32, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits));
        sprBSLiability_Sheet1.Cells[33, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties));
        sprBSLiability_Sheet1.Cells[34, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties));
        sprBSLiability_Sheet1.Cells[35, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp));
        sprBSLiability_Sheet1.Cells[36, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans));
        sprBSLiability_Sheet1.Cells[37, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings));
        sprBSLiability_Sheet1.Cells[38, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables));
        sprBSLiability_Sheet1.Cells[39, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab));
        // Non-current provisions take rows 41 to 43, and row 40 is left untouched by this method.
        sprBSLiability_Sheet1.Cells[41, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits));
        // This second list loop continues from wherever the reserve loop left detailRow, so its
        // entries follow the reserve entries. Example: starting at 3 with two reserve entries and
        // one provision entry, the reserves take rows 3 and 4 and the provision takes row 5.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions))
        {
            foreach (OthersProvisionsJson othersProvision in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othersProvision.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(othersProvision.OthersAmount));
                // The Tag comes from liability row 42, the row whose OthersTotal is written after
                // this loop.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[42, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSLiability_Sheet1.Cells[42, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal));
        sprBSLiability_Sheet1.Cells[43, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions));
        // Row 44 takes DefrdTaxCurrLiabilites directly from NonCurrLiabilities, outside the
        // Provisions group used for rows 41 to 43.
        sprBSLiability_Sheet1.Cells[44, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites));
        sprBSLiability_Sheet1.Cells[46, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances));
        // A null or empty OthersNonCurrLiab writes no rows and leaves detailRow where the
        // provisions loop stopped.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab))
        {
            foreach (OthersNonCurrLiabIAS othersNonCurrLiab in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othersNonCurrLiab.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(othersNonCurrLiab.OthersAmount));
                // The Tag comes from liability row 47, matching the OthersTotal assignment that
                // follows. Row 47 on the asset grid is a different row.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[47, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSLiability_Sheet1.Cells[47, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal));
        sprBSLiability_Sheet1.Cells[48, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab));
        // Row 49 closes the non-current part with the model's TotalNonCurrLiab. Rows 50 to 53 get
        // nothing, and current liabilities begin at row 54.
        sprBSLiability_Sheet1.Cells[49, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab));
        sprBSLiability_Sheet1.Cells[54, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks));
        sprBSLiability_Sheet1.Cells[55, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties));
        sprBSLiability_Sheet1.Cells[56, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand));
        sprBSLiability_Sheet1.Cells[57, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties));
        sprBSLiability_Sheet1.Cells[58, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits));
        // BrwngOtherLoans entries are appended under current financial borrowings. As with every
        // list here, only the list reference is tested, so each element inside it must be non-null
        // before its OthersDesc is read.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans))
        {
            foreach (BrwngOtherLoansIAS brwngOtherLoan in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = brwngOtherLoan.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(brwngOtherLoan.OthersAmount));
                // The Tag comes from liability row 59, the row that receives this group's
                // OthersTotal.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[59, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSLiability_Sheet1.Cells[59, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal));
        sprBSLiability_Sheet1.Cells[60, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings));
        sprBSLiability_Sheet1.Cells[61, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables));
        // Rows 63 to 69 take the named OthFinancialLiabilities amounts, and row 62 is skipped.
        sprBSLiability_Sheet1.Cells[63, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt));
        sprBSLiability_Sheet1.Cells[64, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg));
        sprBSLiability_Sheet1.Cells[65, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest));
        sprBSLiability_Sheet1.Cells[66, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend));
        sprBSLiability_Sheet1.Cells[67, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities));
        sprBSLiability_Sheet1.Cells[68, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits));
        sprBSLiability_Sheet1.Cells[69, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture));
        // OthPayables entries go to the details sheet before rows 70 and 71 receive the group's
        // totals.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables))
        {
            foreach (OthPayablesIAS othPayable in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othPayable.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(othPayable.OthersAmount));
                // The Tag comes from liability row 70, so these entries share it with the
                // OthersTotal cell written next.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[70, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSLiability_Sheet1.Cells[70, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal));
        sprBSLiability_Sheet1.Cells[71, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab));
        // Row 72 takes TottalFinancialLiab from CurrentLiabilities itself, one level above the
        // OthFinancialLiabilities group used for rows 63 to 71.
        sprBSLiability_Sheet1.Cells[72, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab));
        sprBSLiability_Sheet1.Cells[74, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance));
        // OtherCuurLiabilities has two separate lists, OtherAdvance here and Others below. Each
        // gets its own loop, Tag row and total row (75 and 76), and both append to the same
        // running detailRow.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance))
        {
            foreach (OtherAdvanceIAS otherAdvance in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherAdvance.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(otherAdvance.OthersAmount));
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[75, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        // OthersAdvTotal fills row 75, the row whose Tag the OtherAdvance entries carry.
        sprBSLiability_Sheet1.Cells[75, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal));
        // This is the second list of OtherCuurLiabilities. Its entries follow the OtherAdvance
        // entries directly on the details sheet.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others))
        {
            foreach (OthersIAS others in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = others.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(others.OthersAmount));
                // The Tag comes from liability row 76, not row 75, so the two lists of the same
                // group stay tied to different grid rows.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[76, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSLiability_Sheet1.Cells[76, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal));
        sprBSLiability_Sheet1.Cells[77, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab));
        // Row 78 is skipped; current provisions use rows 79 to 81.
        sprBSLiability_Sheet1.Cells[79, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft));
        // The current provisions list has the type OthersProvisionsIAS, which differs from the
        // OthersProvisionsJson used for the non-current provisions list above.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions))
        {
            foreach (OthersProvisionsIAS othersProvision in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othersProvision.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(othersProvision.OthersAmount));
                // The Tag comes from liability row 80, matching the OthersTotal written next.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[80, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSLiability_Sheet1.Cells[80, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal));
        sprBSLiability_Sheet1.Cells[81, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions));
        // Rows 82 to 84 finish the liability grid. TotalEquityLiab is read from
        // CurrentLiabilities, where the model holds it.
        sprBSLiability_Sheet1.Cells[82, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities));
        sprBSLiability_Sheet1.Cells[83, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab));
        sprBSLiability_Sheet1.Cells[84, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab));
        // Asset amounts start here on sprBSAsset_Sheet1 at row 2, using the same column 6 and the
        // same Val conversion. Row indices now refer to the asset grid, so row numbers that also
        // appear on the liability grid, such as 47, are unrelated.
        sprBSAsset_Sheet1.Cells[2, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock));
        sprBSAsset_Sheet1.Cells[3, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation));
        sprBSAsset_Sheet1.Cells[4, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses));
        // Net values are read as supplied, not computed from gross and reductions. Example:
        // GrossBlock 1000 and Depreciation 200 with NetBlock 750 leave 750 in row 5.
        sprBSAsset_Sheet1.Cells[5, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock));
        sprBSAsset_Sheet1.Cells[6, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg));
        sprBSAsset_Sheet1.Cells[8, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock));
        sprBSAsset_Sheet1.Cells[9, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation));
        sprBSAsset_Sheet1.Cells[10, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses));
        sprBSAsset_Sheet1.Cells[11, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock));
        sprBSAsset_Sheet1.Cells[13, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock));
        sprBSAsset_Sheet1.Cells[14, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses));
        sprBSAsset_Sheet1.Cells[15, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock));
        sprBSAsset_Sheet1.Cells[17, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock));
        sprBSAsset_Sheet1.Cells[18, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation));
        sprBSAsset_Sheet1.Cells[19, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses));
        sprBSAsset_Sheet1.Cells[20, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock));
        sprBSAsset_Sheet1.Cells[21, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt));
        sprBSAsset_Sheet1.Cells[23, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock));
        sprBSAsset_Sheet1.Cells[24, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses));
        sprBSAsset_Sheet1.Cells[25, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock));
        // Non-current investments are read from the FinancialAssets nested under
        // PropertyPlantEquip and fill rows 29 to 38. Rows 26 to 28 are skipped.
        sprBSAsset_Sheet1.Cells[29, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities));
        sprBSAsset_Sheet1.Cells[30, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities));
        sprBSAsset_Sheet1.Cells[31, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total));
        sprBSAsset_Sheet1.Cells[32, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares));
        sprBSAsset_Sheet1.Cells[33, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust));
        sprBSAsset_Sheet1.Cells[34, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture));
        sprBSAsset_Sheet1.Cells[35, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds));
        sprBSAsset_Sheet1.Cells[36, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm));
        // In this block OtherInvestment is a list of OtherInvestmentIAS entries and is appended to
        // the details sheet. The current-assets OtherInvestment further down is written as a
        // single cell instead.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment))
        {
            foreach (OtherInvestmentIAS otherInvestment in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherInvestment.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(otherInvestment.OthersAmount));
                // The Tag comes from asset row 37, matching the non-current investments
                // OthersTotal below.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[37, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSAsset_Sheet1.Cells[37, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal));
        sprBSAsset_Sheet1.Cells[38, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst));
        // Trade receivables fill rows 40 to 43, and row 39 is skipped.
        sprBSAsset_Sheet1.Cells[40, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods));
        sprBSAsset_Sheet1.Cells[41, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods));
        sprBSAsset_Sheet1.Cells[42, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful));
        sprBSAsset_Sheet1.Cells[43, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls));
        sprBSAsset_Sheet1.Cells[45, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts));
        sprBSAsset_Sheet1.Cells[46, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties));
        // The non-current OtherLoans list; its entries are tied to asset row 47.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans))
        {
            // The element type is written in full because two types named OtherLoansIAS exist, one
            // under NonCurrAssetsIAS and one under CurrentAssetsIAS, and neither is brought in by
            // the static usings.
            foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS otherLoan in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherLoan.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(otherLoan.OthersAmount));
                // The Tag comes from asset row 47, whose OthersTotal is set right after the loop.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[47, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSAsset_Sheet1.Cells[47, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal));
        sprBSAsset_Sheet1.Cells[48, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans));
        // Rows 50 to 52 take the LoansBPPurpose, LoansNotBPPurpose and LoansToShrHolders amounts,
        // and row 49 is skipped.
        sprBSAsset_Sheet1.Cells[50, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose));
        sprBSAsset_Sheet1.Cells[51, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose));
        sprBSAsset_Sheet1.Cells[52, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders));
        // OtherFinacialAssets amounts and DefrdTaxAsst fill rows 54 to 57, and row 53 is skipped.
        sprBSAsset_Sheet1.Cells[54, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits));
        sprBSAsset_Sheet1.Cells[55, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits));
        sprBSAsset_Sheet1.Cells[56, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst));
        sprBSAsset_Sheet1.Cells[57, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst));
        sprBSAsset_Sheet1.Cells[59, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc));
        sprBSAsset_Sheet1.Cells[60, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital));
        // OtherNonCurrAsst entries are appended before row 61 receives OthersTotal.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst))
        {
            foreach (OtherNonCurrAsstIAS otherNonCurrAsst in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherNonCurrAsst.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(otherNonCurrAsst.OthersAmount));
                // The Tag comes from asset row 61.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[61, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSAsset_Sheet1.Cells[61, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal));
        sprBSAsset_Sheet1.Cells[62, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst));
        sprBSAsset_Sheet1.Cells[63, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr));
        sprBSAsset_Sheet1.Cells[64, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst));
        // Current assets start here. Inventories fill rows 67 to 74, and rows 65 and 66 get
        // nothing.
        sprBSAsset_Sheet1.Cells[67, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials));
        sprBSAsset_Sheet1.Cells[68, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress));
        sprBSAsset_Sheet1.Cells[69, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods));
        sprBSAsset_Sheet1.Cells[70, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade));
        sprBSAsset_Sheet1.Cells[71, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares));
        sprBSAsset_Sheet1.Cells[72, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools));
        sprBSAsset_Sheet1.Cells[73, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others));
        sprBSAsset_Sheet1.Cells[74, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories));
        // Current investments fill rows 78 to 87. They use the same field names as the non-current
        // block but are read from CurrentAssets.FinancialAssets.
        sprBSAsset_Sheet1.Cells[78, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities));
        sprBSAsset_Sheet1.Cells[79, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities));
        sprBSAsset_Sheet1.Cells[80, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total));
        sprBSAsset_Sheet1.Cells[81, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares));
        sprBSAsset_Sheet1.Cells[82, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust));
        sprBSAsset_Sheet1.Cells[83, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture));
        sprBSAsset_Sheet1.Cells[84, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds));
        sprBSAsset_Sheet1.Cells[85, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm));
        // In this block OtherInvestment is passed through Conversion.Val and written to row 86 as
        // one amount, and no detail rows are produced for it.
        sprBSAsset_Sheet1.Cells[86, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment));
        sprBSAsset_Sheet1.Cells[87, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst));
        sprBSAsset_Sheet1.Cells[89, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods));
        sprBSAsset_Sheet1.Cells[90, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods));
        sprBSAsset_Sheet1.Cells[91, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful));
        sprBSAsset_Sheet1.Cells[92, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls));
        // Cash and equivalents take rows 94 to 99, with the OtherCashDtls entries appended to the
        // details sheet in between.
        sprBSAsset_Sheet1.Cells[94, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks));
        sprBSAsset_Sheet1.Cells[95, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand));
        sprBSAsset_Sheet1.Cells[96, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand));
        // A null or empty OtherCashDtls leaves detailRow where the non-current asset loops
        // stopped.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls))
        {
            foreach (OtherCashDtlsIAS otherCashDtl in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherCashDtl.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(otherCashDtl.OthersAmount));
                // The Tag comes from asset row 97.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[97, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        // From here to row 108 the model value is assigned to Value as is, without Conversion.Val
        // or GetObjectValue. These cells hold whatever type the property carries rather than a
        // Double parsed by Val, so text stays text and a null property leaves a null Value.
        sprBSAsset_Sheet1.Cells[97, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal;
        sprBSAsset_Sheet1.Cells[98, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents;
        sprBSAsset_Sheet1.Cells[99, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther;
        sprBSAsset_Sheet1.Cells[101, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts;
        sprBSAsset_Sheet1.Cells[102, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties;
        // The current OtherLoans list is tied to asset row 103 and uses the CurrentAssetsIAS
        // variant of OtherLoansIAS.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans))
        {
            foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS currentOtherLoan in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = currentOtherLoan.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(currentOtherLoan.OthersAmount));
                // The Tag comes from asset row 103, the row that receives this list's OthersTotal
                // directly below.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[103, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        sprBSAsset_Sheet1.Cells[103, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal;
        sprBSAsset_Sheet1.Cells[104, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans;
        sprBSAsset_Sheet1.Cells[106, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose;
        sprBSAsset_Sheet1.Cells[107, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose;
        sprBSAsset_Sheet1.Cells[108, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders;
        // Conversion.Val is used again for rows 109 to 113, so these cells hold Doubles.
        sprBSAsset_Sheet1.Cells[109, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst));
        sprBSAsset_Sheet1.Cells[110, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst));
        sprBSAsset_Sheet1.Cells[111, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst));
        sprBSAsset_Sheet1.Cells[113, valueColumn].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital));
        // This is the last list loop. OthersCurrentAssts entries are appended after all earlier
        // lists and tied to asset row 114.
        if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts))
        {
            foreach (OthersCurrentAsstsIAS othersCurrentAsst in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts)
            {
                if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
                {
                    SheetView sheetView = sprIASDetails_Sheet1;
                    int rowCount = sheetView.RowCount;
                    sheetView.RowCount = checked(rowCount + 1);
                }
                sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othersCurrentAsst.OthersDesc;
                sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString(Conversion.Val(othersCurrentAsst.OthersAmount));
                // The Tag comes from asset row 114.
                sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[114, 5].Tag);
                sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
                detailRow = checked(detailRow + 1);
            }
        }
        // Rows 114 to 116 are again assigned directly without Val. Row 116 receives TotalCurrAsst,
        // the last cell this method writes.
        sprBSAsset_Sheet1.Cells[114, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal;
        sprBSAsset_Sheet1.Cells[115, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst;
        sprBSAsset_Sheet1.Cells[116, valueColumn].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst;
        // Both change handlers are called directly with null sender and event arguments, after
        // every cell is filled. Calling them earlier would run them against a partly imported
        // grid, and code reached through these calls cannot use either argument here.
        sprBSAsset_Change(null, null);
        // The liability handler runs second, after the asset handler has returned.
        sprBSLiability_Change(null, null);
    }
}
