/*
 * Copies the capital-gains schedule of a parsed ITR7 return into the form's controls. The
 * short-term and long-term parts go through ImportSTCG and ImportLTCG. The rest fills a total text
 * box, four deduction grids, the current-year loss set-off grid and a grid of gains split into
 * five date columns. Data flows one way, from the parameter into cell text and values, and this
 * method writes nothing back into the object itself. A single short counter is reused as the row
 * index for each deduction list, and some loops add sheet rows as they go. Two deduction change
 * handlers run once every deduction row is in place, and CalculateTotalCG runs last.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Linq;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Takes the return by ref and hands that same ref to ImportSTCG and ImportLTCG.
        /// ITR7.ScheduleCG is dereferenced with no null check, so a return without that section
        /// throws NullReferenceException at the first test and nothing is imported.
        /// </summary>
        private void ImportScheduleCG(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // Both sections are optional. When one is null its import is skipped, and the controls
            // it would fill keep whatever they already showed.
            if (ITR7.ScheduleCG.ShortTermCapGain != null)
            {
                // The callee gets the same ref, so if it replaces ITR7, every later read in this
                // method sees the replacement.
                ImportSTCG(ref ITR7);
            }

            if (ITR7.ScheduleCG.LongTermCapGain != null)
            {
                ImportLTCG(ref ITR7);
            }

            // The chargeable total is copied as text straight from the return before any grid is
            // filled. It is not summed from the grids here.
            txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);
            // One counter serves as the row index for each deduction loop below. It is reset to
            // zero before each list, so each grid is filled from its first row.
            short i = 0;

            i = 0;
            // When DeducClaimInfo or its 54D list is null, the fallback yields an empty sequence.
            // The body then never runs and the grid stays untouched.
            foreach (var Table54DInfo in ITR7.ScheduleCG.DeducClaimInfo?.DeducClaimDtlsUs54D ?? Enumerable.Empty<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54DJson>())
            {
                // Adds at most one row per item while the list size is at least RowCount minus
                // one. With 3 items and RowCount 2 the tests are 3>=1, 3>=2 and 3>=3, ending at
                // RowCount 5. With RowCount 10 no row is added. Inside the loop the list is
                // non-null, so reading Count cannot fail.
                if ((ITR7.ScheduleCG.DeducClaimInfo?.DeducClaimDtlsUs54D.Count ?? 0) >= sprCGDeduction54D_Sheet1.RowCount - 1)
                {
                    sprCGDeduction54D_Sheet1.RowCount += 1;
                }

                // A value that IsDate rejects, such as null or an empty string, leaves the cell as
                // it was instead of clearing it. Accepted values are parsed by ToDate and shown as
                // day/month/year.
                if (Information.IsDate(Table54DInfo.DateofAcquisition))
                {
                    sprCGDeduction54D_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Table54DInfo.DateofAcquisition), "dd/MM/yyyy");
                }

                // The layout is: column 0 acquisition date, 1 cost of new land or building, 2
                // purchase date, 3 deposited, 4 deducted, 5 deposit date, 6 account number, 7
                // IFSC. Amounts are written as the text form of the field.
                sprCGDeduction54D_Sheet1.Cells[i, 1].Text = Conversions.ToString(Table54DInfo.CostofNewLandBuilding);
                if (Information.IsDate(Table54DInfo.DateofPurchase))
                {
                    sprCGDeduction54D_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(Table54DInfo.DateofPurchase), "dd/MM/yyyy");
                }

                sprCGDeduction54D_Sheet1.Cells[i, 3].Text = Conversions.ToString(Table54DInfo.AmtDeposited);
                sprCGDeduction54D_Sheet1.Cells[i, 4].Text = Conversions.ToString(Table54DInfo.AmtDeducted);
                if (Information.IsDate(Table54DInfo.DepositDate))
                {
                    sprCGDeduction54D_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(Table54DInfo.DepositDate), "dd/MM/yyyy");
                }

                sprCGDeduction54D_Sheet1.Cells[i, 6].Text = Table54DInfo.AccountNo;
                sprCGDeduction54D_Sheet1.Cells[i, 7].Text = Table54DInfo.IFSC;
                // The cast back to short is needed because short plus int yields int in C#.
                i = (short)(i + 1);
            }

            i = 0;
            // This uses the same empty-sequence fallback as the 54D loop, but with the 54EC/115F
            // detail type as element type.
            foreach (var Table54ECInfo in ITR7.ScheduleCG.DeducClaimInfo?.DeducClaimDtlsUs54EC ?? Enumerable.Empty<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson>())
            {
                // Same count-based growth as the 54D loop.
                if ((ITR7.ScheduleCG.DeducClaimInfo?.DeducClaimDtlsUs54EC.Count ?? 0) >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                {
                    sprCGDeduction54EC_Sheet1.RowCount += 1;
                }

                // A second test keyed on the current index. After it, RowCount minus one exceeds
                // i, so row i exists with at least one row after it. With 2 items and RowCount 1,
                // item 0 grows the sheet to 2 by the count test and passes the index test (0<1).
                // Item 1 grows it to 3 (2>=1) and passes (1<2).
                if (i >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                {
                    sprCGDeduction54EC_Sheet1.RowCount += 1;
                }

                // As in the 54D loop, a transfer or investment value that fails IsDate leaves
                // column 0 or 2 unchanged.
                if (Information.IsDate(Table54ECInfo.DateofTransfer))
                {
                    sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Table54ECInfo.DateofTransfer), "dd/MM/yyyy");
                }

                // AmtDeducted fills this column and is written again to column 3 below. This grid
                // has four columns: transfer date, amount, investment date, amount.
                sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Table54ECInfo.AmtDeducted);
                if (Information.IsDate(Table54ECInfo.DateofInvestment))
                {
                    sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(Table54ECInfo.DateofInvestment), "dd/MM/yyyy");
                }

                sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Table54ECInfo.AmtDeducted);
                i = (short)(i + 1);
            }

            i = 0;
            // The 54G list shares DeducClaimDtls54GJson with the 54GA list below. Both grids use
            // the same eight columns: transfer date, cost of new asset, purchase date, deposited,
            // deducted, deposit date, account number and IFSC.
            foreach (var Table54GInfo in ITR7.ScheduleCG.DeducClaimInfo?.DeducClaimDtlsUs54G ?? Enumerable.Empty<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54GJson>())
            {
                // The count-based growth and the index test that follows work as in the 54EC loop.
                if ((ITR7.ScheduleCG.DeducClaimInfo?.DeducClaimDtlsUs54G.Count ?? 0) >= sprCGDeduction54G_Sheet1.RowCount - 1)
                {
                    sprCGDeduction54G_Sheet1.RowCount += 1;
                }

                // After this test, row i exists with at least one spare row after it.
                if (i >= sprCGDeduction54G_Sheet1.RowCount - 1)
                {
                    sprCGDeduction54G_Sheet1.RowCount += 1;
                }

                if (Information.IsDate(Table54GInfo.DateofTransfer))
                {
                    sprCGDeduction54G_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Table54GInfo.DateofTransfer), "dd/MM/yyyy");
                }

                // Amounts go in as text, unlike the 54GA loop, which assigns the raw values.
                sprCGDeduction54G_Sheet1.Cells[i, 1].Text = Conversions.ToString(Table54GInfo.CostofNewAsset);
                if (Information.IsDate(Table54GInfo.DateofPurchase))
                {
                    sprCGDeduction54G_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(Table54GInfo.DateofPurchase), "dd/MM/yyyy");
                }

                sprCGDeduction54G_Sheet1.Cells[i, 3].Text = Conversions.ToString(Table54GInfo.AmtDeposited);
                sprCGDeduction54G_Sheet1.Cells[i, 4].Text = Conversions.ToString(Table54GInfo.AmtDeducted);
                if (Information.IsDate(Table54GInfo.DepositDate))
                {
                    sprCGDeduction54G_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(Table54GInfo.DepositDate), "dd/MM/yyyy");
                }

                sprCGDeduction54G_Sheet1.Cells[i, 6].Text = Table54GInfo.AccountNo;
                sprCGDeduction54G_Sheet1.Cells[i, 7].Text = Table54GInfo.IFSC;
                i = (short)(i + 1);
            }

            i = 0;
            // Unlike the other three deduction loops, this one never changes RowCount. It writes
            // at index i into whatever rows the sheet already has. It reuses the 54G element type
            // and the variable name Table54GInfo.
            foreach (var Table54GInfo in ITR7.ScheduleCG.DeducClaimInfo?.DeducClaimDtlsUs54GA ?? Enumerable.Empty<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54GJson>())
            {
                if (Information.IsDate(Table54GInfo.DateofTransfer))
                {
                    sprCGDeduction54GA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Table54GInfo.DateofTransfer), "dd/MM/yyyy");
                }

                // Amounts here are assigned to Value as the field itself, not converted to text,
                // so the cell receives the field's own type. Dates and the two strings still go
                // through Text.
                sprCGDeduction54GA_Sheet1.Cells[i, 1].Value = Table54GInfo.CostofNewAsset;
                if (Information.IsDate(Table54GInfo.DateofPurchase))
                {
                    sprCGDeduction54GA_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(Table54GInfo.DateofPurchase), "dd/MM/yyyy");
                }

                sprCGDeduction54GA_Sheet1.Cells[i, 3].Value = Table54GInfo.AmtDeposited;
                sprCGDeduction54GA_Sheet1.Cells[i, 4].Value = Table54GInfo.AmtDeducted;
                if (Information.IsDate(Table54GInfo.DepositDate))
                {
                    sprCGDeduction54GA_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(Table54GInfo.DepositDate), "dd/MM/yyyy");
                }

                sprCGDeduction54GA_Sheet1.Cells[i, 6].Text = Table54GInfo.AccountNo;
                sprCGDeduction54GA_Sheet1.Cells[i, 7].Text = Table54GInfo.IFSC;
                i = (short)(i + 1);
            }

            // The 54D and 54EC change handlers are invoked directly, with null sender and
            // arguments, and only after all four deduction grids are filled. No handler is called
            // here for the 54G or 54GA grids.
            sprCGDeduction54D_Change(null, null);
            sprCGDeduction54EC_Change(null, null);

            // The set-off grid is a matrix. Row 0 takes InLossSetOff. Rows 1 to 9 take
            // InStcg15Per, InStcg20Per, InStcg30Per, InStcgAppRate, InStcgDTAARate, InLtcg10Per,
            // InLtcg12_5Per, InLtcg20Per and InLtcgDTAARate. Row 10 takes TotLossSetOff and row 11
            // LossRemainSetOff. When CurrYrLosses is null, the whole grid is left as it was.
            if (ITR7.ScheduleCG.CurrYrLosses != null)
            {
                // Columns 3 to 11 follow the field order StclSetoff15Per, StclSetoff20Per,
                // StclSetoff30Per, StclSetoffAppRate, StclSetoffDTAARate, LtclSetOff10Per,
                // LtclSetOff12_5Per, LtclSetOff20Per and LtclSetOffDTAARate. Row 0 has no column 2
                // or 12.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                // Income rows put CurrYearIncome in column 2 and CurrYrCapGain in column 12. Each
                // row leaves blank the column matching its own bucket: row 1 skips column 3, row 2
                // skips 4, row 3 skips 5, and so on up to row 9, which skips 11.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                // Short-term rows 1 to 5 write only columns 3 to 7 for set-offs. Long-term columns
                // 8 to 11 are never written for them.
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);
                // Only InStcg20Per and InLtcg12_5Per are null-checked. The other parts of
                // CurrYrLosses, including InLossSetOff, TotLossSetOff and LossRemainSetOff, are
                // read directly. A null one throws here, and the date-range grid and
                // CalculateTotalCG are then never reached.
                if (ITR7.ScheduleCG.CurrYrLosses.InStcg20Per != null)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);
                }

                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                // Rows 6 to 9 are the long-term buckets. Unlike the short-term rows, they also
                // take long-term set-offs in columns 8 to 11, again skipping their own column.
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                if (ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per != null)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);
                }

                sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                // Rows 10 and 11 carry only the per-bucket figures in columns 3 to 11, with
                // nothing in columns 2 or 12.
                sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }

            // This grid has one row per gain category. Columns 1 to 5 come in order from
            // Upto15Of6, Up16Of6To15Of9, Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3, and
            // column 0 is never written. When AccruOrRecOfCG is null, the grid is left as it was.
            if (ITR7.ScheduleCG.AccruOrRecOfCG != null)
            {
                // Rows 0 to 7 are each guarded by a null check on their category, but DateRange
                // inside a present category is read without one. The order is ShortTermUnder15Per,
                // ShortTermUnder30Per, ShortTermUnderAppRate, ShortTermUnderDTAARate,
                // LongTermUnder10Per, LongTermUnder20Per, LongTermUnderDTAARate and
                // VDATrnsfGainsUnder30Per.
                if (ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per != null)
                {
                    sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                }

                if (ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per != null)
                {
                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                }

                if (ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate != null)
                {
                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                }

                if (ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate != null)
                {
                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // Long-term categories start at row 4. Row 4 takes LongTermUnder10Per, row 5
                // LongTermUnder20Per and row 6 LongTermUnderDTAARate.
                if (ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per != null)
                {
                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                }

                if (ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per != null)
                {
                    sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                }

                if (ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate != null)
                {
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // VDATrnsfGainsUnder30Per fills row 7, the last guarded row.
                if (ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per != null)
                {
                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }

                // Rows 8 and 9 take ShortTermUnder20Per and LongTermUnder12_5Per, even though
                // those categories sit between others by rate. Unlike rows 0 to 7, they are read
                // without a null check, so a missing one throws here before CalculateTotalCG runs.
                sprSetOffCY_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9);
                sprSetOffCY_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
                sprSetOffCY_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9);
                sprSetOffCY_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
            }

            // Runs last so it sees every value just placed in the grids and text boxes, including
            // txtTotalCG. It is never reached if an earlier unguarded read throws.
            CalculateTotalCG();
        }
    }
}
