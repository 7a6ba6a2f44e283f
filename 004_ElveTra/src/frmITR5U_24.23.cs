/*
 * Copies the ScheduleCG part of an ITR5 return object into the form's spreadsheet grids and a
 * total text box. Each deduction claim list (54D, 54EC, 54G, 54GA) goes into its own grid, one
 * item per row. Those grids grow as items arrive, and dates are rewritten as dd/MM/yyyy text. The
 * current-year loss set-off values and the date-range values under AccruOrRecOfCG are copied cell
 * by cell into fixed positions in two matrix grids. A section is skipped when its parent object is
 * null, but its nested members are read without checks. Once every grid is filled, the four
 * deduction grids' change handlers are called directly.
 */
using System.Resources;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

using System.Timers;

using Newtonsoft.Json;
using Word = Microsoft.Office.Interop.Word;


using static BriteRex.API21.ITR5U_24MainJson.ITRJson;
using ElvaTec;
using BriteRex.API21;
using Newtonsoft.Json.Linq;
using Microsoft.Win32;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills the CG grids from an already parsed ITR5 object and reads nothing back from the
        /// form. ITR5.ScheduleCG must be non-null, because it is dereferenced at the first check
        /// below. When a section is null, its grid cells keep whatever they held before this call.
        /// This method does not clear existing cells, so rows beyond the imported items keep their
        /// old text. The order is lists first, then the set-off matrix, then the date-range matrix,
        /// then the four change handlers.
        /// </summary>
        void ImportScheduleCG(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Row is shared by all four deduction loops as the target sheet row. Because it is a
            // short and each increment is checked, a list of more than 32767 items throws
            // OverflowException.
            short Row = 0;
            // A null DeducClaimInfo skips all four deduction grids and leaves txtTotalDeductClaim
            // unchanged.
            if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo))
            {
                Row = 0;
                // The 54D loop is the only one that has no reset of its own. It depends on the Row
                // = 0 just above.
                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D))
                {
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54DJson ItemVar in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                    {
                        // A row is added only when Row reaches the sheet's last row, so one blank
                        // row always follows the filled ones. For example, a 1-row sheet with 2
                        // items: at Row 0, 0 >= 0 grows it to 2. At Row 1, 1 >= 1 grows it to 3.
                        // Rows 0 and 1 are filled and row 2 stays blank. A 5-row sheet with 2
                        // items is not resized.
                        if (Row >= checked(sprCGDeduction54D_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView withBlock = sprCGDeduction54D_Sheet1;
                            withBlock.RowCount = checked(withBlock.RowCount + 1);
                        }

                        // A null date leaves the cell as it was. A non-null value goes straight to
                        // Conversions.ToDate, which throws if it cannot be read as a date. A date
                        // of 5 July 2023 becomes "05/07/2023".
                        if (!Information.IsNothing(ItemVar.DateofAcquisition))
                            sprCGDeduction54D_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofAcquisition), "dd/MM/yyyy");
                        // Amounts are converted with Conversions.ToString and no format string, so
                        // the cell gets the bare numeric text.
                        sprCGDeduction54D_Sheet1.Cells[Row, 1].Text = Conversions.ToString(ItemVar.CostofNewLandBuilding);
                        if (!Information.IsNothing(ItemVar.DateofPurchase))
                            sprCGDeduction54D_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54D_Sheet1.Cells[Row, 3].Text = Conversions.ToString(ItemVar.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[Row, 4].Text = Conversions.ToString(ItemVar.AmtDeducted);
                        // DepositDate is tested with IsDate instead of a null check. A value that
                        // cannot be parsed as a date leaves column 5 untouched instead of
                        // throwing.
                        if (Information.IsDate(ItemVar.DepositDate))
                            sprCGDeduction54D_Sheet1.Cells[Row, 5].Text = Strings.Format(Conversions.ToDate(ItemVar.DepositDate), "dd/MM/yyyy");
                        // Column 6 gets AccountNo and column 7 gets IFSC. Both are assigned as
                        // strings with no conversion.
                        sprCGDeduction54D_Sheet1.Cells[Row, 6].Text = ItemVar.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[Row, 7].Text = ItemVar.IFSC;
                        // Advancing Row after the writes keeps it equal to the number of items
                        // placed so far. The growth check on the next pass compares against that
                        // count.
                        Row = checked((short)(Row + 1));
                    }
                }

                // The 54EC grid has four columns: transfer date, amount invested, investment date
                // and amount deducted. It has no deposit or bank columns.
                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC))
                {
                    // The reset is needed because Row still holds the count left by the 54D loop.
                    // Without it, 54EC items would start below that many rows.
                    Row = 0;
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54ECJson ItemVar in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                    {
                        // The growth rule is the same as for 54D: grow only when Row reaches the
                        // last row, which keeps one trailing blank row.
                        if (Row >= checked(sprCGDeduction54EC_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView withBlock = sprCGDeduction54EC_Sheet1;
                            withBlock.RowCount = checked(withBlock.RowCount + 1);
                        }

                        // As with the other dates, only null is skipped. Any other value must
                        // convert with Conversions.ToDate.
                        if (!Information.IsNothing(ItemVar.DateofTransfer))
                            sprCGDeduction54EC_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54EC_Sheet1.Cells[Row, 1].Text = Conversions.ToString(ItemVar.AmtInvested);
                        if (!Information.IsNothing(ItemVar.DateofInvestment))
                            sprCGDeduction54EC_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofInvestment), "dd/MM/yyyy");
                        sprCGDeduction54EC_Sheet1.Cells[Row, 3].Text = Conversions.ToString(ItemVar.AmtDeducted);
                        Row = checked((short)(Row + 1));
                    }
                }

                // The 54G grid has the same eight-column layout as 54D, with CostofNewAsset in
                // column 1.
                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G))
                {
                    // The reset again discards the 54EC count, so 54G items start at row 0.
                    Row = 0;
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54GJson ItemVar in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                    {
                        // This test grows the sheet whenever Row is already inside it, so each
                        // item adds one row. For example, a sheet of 5 rows with 3 items: 0 <= 4
                        // gives 6, 1 <= 5 gives 7, 2 <= 6 gives 8. Rows 0–2 are filled and rows
                        // 3–7 keep their earlier content.
                        if (Row <= checked(sprCGDeduction54G_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54G_Sheet1.RowCount = checked(sprCGDeduction54G_Sheet1.RowCount + 1);
                        }

                        if (!Information.IsNothing(ItemVar.DateofTransfer))
                            sprCGDeduction54G_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[Row, 1].Text = Conversions.ToString(ItemVar.CostofNewAsset);
                        if (!Information.IsNothing(ItemVar.DateofPurchase))
                            sprCGDeduction54G_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[Row, 3].Text = Conversions.ToString(ItemVar.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[Row, 4].Text = Conversions.ToString(ItemVar.AmtDeducted);
                        // As with 54D, DepositDate is written only when IsDate accepts it. The
                        // other two dates need only be non-null.
                        if (Information.IsDate(ItemVar.DepositDate))
                            sprCGDeduction54G_Sheet1.Cells[Row, 5].Text = Strings.Format(Conversions.ToDate(ItemVar.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[Row, 6].Text = ItemVar.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[Row, 7].Text = ItemVar.IFSC;
                        Row = checked((short)(Row + 1));
                    }
                }

                // The 54GA grid follows the 54G layout and the 54G growth rule exactly.
                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA))
                {
                    Row = 0;
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54GAJson ItemVar in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                    {
                        // The sheet gains one row per item, so the final RowCount is the starting
                        // count plus the number of items, as traced for 54G.
                        if (Row <= checked(sprCGDeduction54GA_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54GA_Sheet1.RowCount = checked(sprCGDeduction54GA_Sheet1.RowCount + 1);
                        }

                        if (!Information.IsNothing(ItemVar.DateofTransfer))
                            sprCGDeduction54GA_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[Row, 1].Text = Conversions.ToString(ItemVar.CostofNewAsset);
                        if (!Information.IsNothing(ItemVar.DateofPurchase))
                            sprCGDeduction54GA_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(ItemVar.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[Row, 3].Text = Conversions.ToString(ItemVar.AmtDeposited);
                        sprCGDeduction54GA_Sheet1.Cells[Row, 4].Text = Conversions.ToString(ItemVar.AmtDeducted);
                        if (Information.IsDate(ItemVar.DepositDate))
                            sprCGDeduction54GA_Sheet1.Cells[Row, 5].Text = Strings.Format(Conversions.ToDate(ItemVar.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[Row, 6].Text = ItemVar.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[Row, 7].Text = ItemVar.IFSC;
                        Row = checked((short)(Row + 1));
                    }
                }

                // The total is taken from the JSON's TotDeductClaim as it stands. It is not summed
                // from the four grids, so it can disagree with them if the source does.
                txtTotalDeductClaim.Text = Conversions.ToString(ITR5.ScheduleCG.DeducClaimInfo.TotDeductClaim);
            }

            // Only CurrYrLosses is null-checked. InLossSetOff, the seven In* rows, TotLossSetOff
            // and LossRemainSetOff must all be non-null when it is present.
            if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses))
            {
                // Row 0 holds the losses available for set-off. Columns 3–6 are the four Stcl
                // columns (15Per, 30Per, AppRate, DTAARate) and columns 7–9 are the three Ltcl
                // columns (10Per, 20Per, DTAARate).
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                // Rows 1–7 are the gain categories. In each, column 2 is CurrYearIncome and column
                // 10 is CurrYrCapGain. The cell where a category meets its own set-off column is
                // never written: row 1 skips column 3, row 2 skips 4, and so on down to row 7
                // skipping 9.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);
                // Row 2 is the InStcg30Per category. Column 4 is skipped because it is its own
                // Stcl 30Per column.
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                // Short-term rows 1–4 fill only the Stcl columns 3–6. Columns 7–9 for these rows
                // are left as they were.
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                // Long-term rows 5–7 fill all four Stcl columns plus the two Ltcl columns other
                // than their own. Row 5, for example, writes columns 3–6, 8 and 9 but not 7.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                // Row 8 takes TotLossSetOff and row 9 takes LossRemainSetOff, both across columns
                // 3–9 only. Columns 2 and 10 of these rows are not written.
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }

            // Rows 0–7 of sprSetOffCY hold the eight categories. Columns 1–5 hold the five
            // DateRange buckets in the order Upto15Of6, Upto15Of9, Up16Of9To15Of12,
            // Up16Of12To15Of3, Up16Of3To31Of3. Column 0 is never written.
            if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG))
            {
                // Rows 0–5 are read without null checks, so each of these six categories and its
                // DateRange must be present whenever AccruOrRecOfCG is.
                sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                // LongTermUnderDTAARate may be absent. If it is, row 6 keeps its previous text
                // instead of throwing.
                if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate))
                {
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // VDATrnsfGainsUnder30Per is optional in the same way and fills row 7 when
                // present.
                if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                {
                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }

            // The change handlers run only after all grids above are filled, so anything they read
            // from the sheets sees the imported values. They are called directly with null sender
            // and arguments, since no event is being raised here.
            sprCGDeduction54EC_Change(null, null);
            sprCGDeduction54G_Change(null, null);
            sprCGDeduction54GA_Change(null, null);
            sprCGDeduction54D_Change(null, null);
        }
    }
}
