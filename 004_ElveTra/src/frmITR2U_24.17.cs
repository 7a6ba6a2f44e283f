/*
 * Copies capital-gain schedule detail rows from a parsed ITR2 JSON object into the form's
 * spreadsheet grids, then calls each grid's change handler directly. Both import methods follow
 * one pattern. A short counter walks the detail list and doubles as the target row index. The
 * sheet grows by one row whenever that counter reaches its row count, and fields go into fixed
 * column positions. Rows already beyond the imported count keep their earlier contents, because
 * nothing here clears them.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_24
    {
        /// <summary>
        /// Schedule112A and Schedule115AD are each optional. If a section or its detail list is
        /// null, that grid is left untouched, but its change handler still runs afterwards.
        /// </summary>
        private void ImportSchedule112A_115AD(ref ITR2U_24MainJson objJSon)
        {
            // The counter starts at zero, so imported rows overwrite the sheet from its first row
            // downward.
            short i = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule112A) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls))
            {
                foreach (ITR2U_24MainJson.ITRJson.Schedule112A115ADTypeJson objDT in objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls)
                {
                    // The sheet grows only when the index reaches the current row count. For
                    // example, with 5 existing rows and 7 details, rows 0 to 4 are reused and two
                    // rows are appended one at a time.
                    if ((i >= sprCG112A_Sheet1.RowCount))
                    {
                        SheetView argSheet = sprCG112A_Sheet1;
                        SheetView with_1 = argSheet;
                        with_1.RowCount = with_1.RowCount + 1;
                    }
                    // ISIN and name are written through Text so they stay strings. The other
                    // fields go through Value and keep their JSON types.
                    sprCG112A_Sheet1.Cells[i, 0].Value = objDT.ShareOnOrBefore;
                    sprCG112A_Sheet1.Cells[i, 1].Text = objDT.ISINCode;
                    sprCG112A_Sheet1.Cells[i, 2].Text = objDT.ShareUnitName;
                    sprCG112A_Sheet1.Cells[i, 3].Value = objDT.NumSharesUnits;
                    sprCG112A_Sheet1.Cells[i, 4].Value = objDT.SalePricePerShareUnit;
                    sprCG112A_Sheet1.Cells[i, 5].Value = objDT.TotSaleValue;
                    sprCG112A_Sheet1.Cells[i, 6].Value = objDT.CostAcqWithoutIndx;
                    sprCG112A_Sheet1.Cells[i, 7].Value = objDT.AcquisitionCost;
                    sprCG112A_Sheet1.Cells[i, 8].Value = objDT.LTCGBeforelowerB1B2;
                    sprCG112A_Sheet1.Cells[i, 9].Value = objDT.FairMktValuePerShareunit;
                    sprCG112A_Sheet1.Cells[i, 10].Value = objDT.TotFairMktValueCapAst;
                    sprCG112A_Sheet1.Cells[i, 11].Value = objDT.ExpExclCnctTransfer;
                    sprCG112A_Sheet1.Cells[i, 12].Value = objDT.TotalDeductions;
                    sprCG112A_Sheet1.Cells[i, 13].Value = objDT.Balance;
                    i = (short)(i + 1);
                }
            }
            // Calling the handler with null sender and arguments runs its logic without a real
            // grid event, whether or not any rows were imported.
            sprCG112A_Change(null, null);

            // The counter is reset so the 115AD details start at row 0 of their own sheet rather
            // than continuing from the 112A count.
            i = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls))
            {
                // 115AD details share the 112A detail type, so the fourteen columns map exactly as
                // above.
                foreach (ITR2U_24MainJson.ITRJson.Schedule112A115ADTypeJson objDT in objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls)
                {
                    if ((i >= sprCG115AD_Sheet1.RowCount))
                    {
                        SheetView argSheet1 = sprCG115AD_Sheet1;
                        SheetView with_2 = argSheet1;
                        with_2.RowCount = with_2.RowCount + 1;
                    }
                    sprCG115AD_Sheet1.Cells[i, 0].Value = objDT.ShareOnOrBefore;
                    sprCG115AD_Sheet1.Cells[i, 1].Text = objDT.ISINCode;
                    sprCG115AD_Sheet1.Cells[i, 2].Text = objDT.ShareUnitName;
                    sprCG115AD_Sheet1.Cells[i, 3].Value = objDT.NumSharesUnits;
                    sprCG115AD_Sheet1.Cells[i, 4].Value = objDT.SalePricePerShareUnit;
                    sprCG115AD_Sheet1.Cells[i, 5].Value = objDT.TotSaleValue;
                    sprCG115AD_Sheet1.Cells[i, 6].Value = objDT.CostAcqWithoutIndx;
                    sprCG115AD_Sheet1.Cells[i, 7].Value = objDT.AcquisitionCost;
                    sprCG115AD_Sheet1.Cells[i, 8].Value = objDT.LTCGBeforelowerB1B2;
                    sprCG115AD_Sheet1.Cells[i, 9].Value = objDT.FairMktValuePerShareunit;
                    sprCG115AD_Sheet1.Cells[i, 10].Value = objDT.TotFairMktValueCapAst;
                    sprCG115AD_Sheet1.Cells[i, 11].Value = objDT.ExpExclCnctTransfer;
                    sprCG115AD_Sheet1.Cells[i, 12].Value = objDT.TotalDeductions;
                    sprCG115AD_Sheet1.Cells[i, 13].Value = objDT.Balance;
                    i = (short)(i + 1);
                }
            }
            sprCG115AD_Change(null, null);
        }

        /// <summary>
        /// The counter serves as both list position and row index, as in the capital-gain import.
        /// </summary>
        private void ImportScheduleVDA(ref ITR2U_24MainJson objJSon)
        {
            short i = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (ITR2U_24MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson objDT in objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls)
                {
                    if ((i >= sprVDA_Sheet1.RowCount))
                    {
                        SheetView argSheet = sprVDA_Sheet1;
                        SheetView with_1 = argSheet;
                        with_1.RowCount = with_1.RowCount + 1;
                    }
                    // A date is written only when IsDate accepts it, and it is reformatted as
                    // day/month/year text. An unparseable or missing date leaves that cell's
                    // previous text in place.
                    if (Information.IsDate(objDT.DateofAcquisition))
                        sprVDA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(objDT.DateofAcquisition), "dd/MM/yyyy");
                    if (Information.IsDate(objDT.DateofTransfer))
                        sprVDA_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objDT.DateofTransfer), "dd/MM/yyyy");
                    // A false third argument gives a binary, case-sensitive comparison. Only the
                    // exact code "CG" gets a display label; any other value leaves column 2
                    // unchanged.
                    if (Operators.CompareString(objDT.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "CG:Capital Gain";
                    }
                    sprVDA_Sheet1.Cells[i, 3].Value = objDT.AcquisitionCost;
                    sprVDA_Sheet1.Cells[i, 4].Value = objDT.ConsidReceived;
                    sprVDA_Sheet1.Cells[i, 5].Value = objDT.IncomeFromVDA;
                    i = (short)(i + 1);
                }
                // The total box is set only when the VDA section and its detail list both exist.
                // Otherwise it keeps its earlier text.
                txttotVDA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleVDA.TotIncCapGain);
            }
            // The handler runs even when the VDA section was absent.
            sprVDA_Change(null, null);
        }
    }
}
