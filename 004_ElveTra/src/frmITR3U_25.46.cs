/*
 * Copies imported ITR-3 return data into this form's capital-gains screens: the deduction data
 * tables, the Schedule 112A, 115AD and VDA spreadsheet grids, and their total text boxes.
 * ImportCGDeduction turns each element of a late-bound collection into a row of one of two
 * DataTables, picked by a tag. The two schedule importers fill grid rows in order, add rows when
 * the grid runs out, copy the schedule totals, and then call the grid's change handler with null
 * arguments. ImportSchedule112A uses the shared field i as the row counter for two grids and
 * resets it before each grid.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// ITR3 is walked as a non-generic IEnumerable, and each element is read by property name
        /// at run time, so any element type that has ExemptionSecCode and ExemptionAmount members
        /// works. strTag both chooses the target table and is stored as the row's Description.
        /// </summary>
        private void ImportCGDeduction(string strTag, ref object ITR3)
        {
            DataRow dataRow = null;
            foreach (object current in (System.Collections.IEnumerable)ITR3)
            {
                switch (strTag)
                {
                    case "LTCG_2dDed":
                        // NewRow gives a row with the table's columns that is not yet part of the
                        // table; it is added only after every column is set.
                        dataRow = this.dtLTCG_2dDed.NewRow();
                        break;
                    case "LTCG_10dDed":
                        dataRow = this.dtLTCG_10dDed.NewRow();
                        break;
                }
                // Each row is stamped with the current assessee number and assessment year from
                // TPITRMod1, so rows from different assessees or years can be told apart in the
                // same table.
                dataRow["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                dataRow["AY"] = (object)TPITRMod1.strAY;
                dataRow["Description"] = (object)strTag;
                // LateGet looks up the member by name on the element's runtime type; if the member
                // does not exist, it fails at run time rather than at compile time.
                dataRow["Col1"] = NewLateBinding.LateGet(current, (System.Type)null, "ExemptionSecCode", new object[0], (string[])null, (System.Type[])null, (bool[])null);
                dataRow["Col2"] = NewLateBinding.LateGet(current, (System.Type)null, "ExemptionAmount", new object[0], (string[])null, (System.Type[])null, (bool[])null);
                dataRow["ITRType"] = (object)"ITR-3";
                // The same tag chooses the same table a second time, so a row is added only to the
                // table it was created from.
                switch (strTag)
                {
                    case "LTCG_2dDed":
                        this.dtLTCG_2dDed.Rows.Add(dataRow);
                        break;
                    case "LTCG_10dDed":
                        this.dtLTCG_10dDed.Rows.Add(dataRow);
                        break;
                }
            }
        }

        private void ImportSchedule112A(
          ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // When Schedule112A is null, the 112A grid, its totals and its change handler are all
            // skipped; the 115AD part below still runs.
            if (!Information.IsNothing((object)ITR3.Schedule112A))
            {
                // i is a form-level field shared with other code, so it is reset here to start
                // filling from row 0.
                this.i = 0;
                if (!Information.IsNothing((object)ITR3.Schedule112A.Schedule112ADtls))
                {
                    foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule112AJSon.Schedule112ADtlsJson schedule112ADtlsJson in ITR3.Schedule112A.Schedule112ADtls)
                    {
                        // A row is added once i reaches RowCount - 1, which keeps one empty row
                        // after the last filled row. For example, with RowCount 3, entries go to
                        // rows 0 and 1 without growth; for the third entry the grid grows to 4
                        // rows, and row 3 stays empty.
                        if (this.i >= checked(this.sprCG112A_Sheet1.RowCount - 1))
                        {
                            SheetView sheetView = this.sprCG112A_Sheet1;
                            sheetView.RowCount = checked(sheetView.RowCount + 1);
                        }
                        // The first two columns get the raw value through Value, so the cell type
                        // decides how to show it; the other columns get text built with
                        // Conversions.ToString.
                        this.sprCG112A_Sheet1.Cells[this.i, 0].Value = (object)schedule112ADtlsJson.ShareOnOrBefore;
                        this.sprCG112A_Sheet1.Cells[this.i, 1].Value = (object)schedule112ADtlsJson.ShareTransferredOnOrBefore;
                        this.sprCG112A_Sheet1.Cells[this.i, 2].Text = schedule112ADtlsJson.ISINCode;
                        this.sprCG112A_Sheet1.Cells[this.i, 3].Text = schedule112ADtlsJson.ShareUnitName;
                        this.sprCG112A_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(schedule112ADtlsJson.NumSharesUnits);
                        this.sprCG112A_Sheet1.Cells[this.i, 5].Text = Conversions.ToString(schedule112ADtlsJson.SalePricePerShareUnit);
                        this.sprCG112A_Sheet1.Cells[this.i, 6].Text = Conversions.ToString(schedule112ADtlsJson.TotSaleValue);
                        this.sprCG112A_Sheet1.Cells[this.i, 7].Text = Conversions.ToString(schedule112ADtlsJson.CostAcqWithoutIndx);
                        this.sprCG112A_Sheet1.Cells[this.i, 8].Text = Conversions.ToString(schedule112ADtlsJson.AcquisitionCost);
                        this.sprCG112A_Sheet1.Cells[this.i, 9].Text = Conversions.ToString(schedule112ADtlsJson.LTCGBeforelower6and11);
                        this.sprCG112A_Sheet1.Cells[this.i, 10].Text = Conversions.ToString(schedule112ADtlsJson.FairMktValuePerShareunit);
                        this.sprCG112A_Sheet1.Cells[this.i, 11].Text = Conversions.ToString(schedule112ADtlsJson.TotFairMktValueCapAst);
                        this.sprCG112A_Sheet1.Cells[this.i, 12].Text = Conversions.ToString(schedule112ADtlsJson.ExpExclCnctTransfer);
                        this.sprCG112A_Sheet1.Cells[this.i, 13].Text = Conversions.ToString(schedule112ADtlsJson.TotalDeductions);
                        this.sprCG112A_Sheet1.Cells[this.i, 14].Text = Conversions.ToString(schedule112ADtlsJson.Balance);
                        // The checked increment throws OverflowException instead of wrapping to a
                        // negative index.
                        this.i = checked(this.i + 1);
                    }
                }
                // The totals are copied even when the detail list is null, as long as the schedule
                // object exists.
                this.txtSaleValue112A.Text = Conversions.ToString(ITR3.Schedule112A.SaleValue112A);
                this.txtCostAcqWithoutIndx112A.Text = Conversions.ToString(ITR3.Schedule112A.CostAcqWithoutIndx112A);
                this.txtAcquisitionCost112A.Text = Conversions.ToString(ITR3.Schedule112A.AcquisitionCost112A);
                this.txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(ITR3.Schedule112A.LTCGBeforelowerB1B2112A);
                this.txtFairMktValueCapAst112A.Text = Conversions.ToString(ITR3.Schedule112A.FairMktValueCapAst112A);
                this.txtExpExclCnctTransfer112A.Text = Conversions.ToString(ITR3.Schedule112A.ExpExclCnctTransfer112A);
                this.txtDeductions112A.Text = Conversions.ToString(ITR3.Schedule112A.Deductions112A);
                this.txtBalance112A.Text = Conversions.ToString(ITR3.Schedule112A.Balance112A);
                // Conversion.Val reads the leading numeric part of the value, so these three boxes
                // show a number; text without leading digits becomes 0.
                this.txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val((object)ITR3.Schedule112A.Balance112ABE));
                this.txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val((object)ITR3.Schedule112A.Balance112AAE));
                this.txtTot112A.Text = Conversions.ToString(Conversion.Val((object)ITR3.Schedule112A.TotalBalance112A));
                // The handler is called directly with null sender and event arguments once every
                // row and total is in place.
                this.sprCG112A_Change((object)null, null);
            }
            // i is reset for the 115AD grid whether or not the 112A section ran.
            this.i = 0;
            // A null Schedule115AD ends the method, so its totals and change handler are skipped.
            if (Information.IsNothing((object)ITR3.Schedule115AD))
                return;
            if (!Information.IsNothing((object)ITR3.Schedule115AD.Schedule115ADDtls))
            {
                foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule115ADJSon.Schedule115ADDtlsJson schedule115ADdtlsJson in ITR3.Schedule115AD.Schedule115ADDtls)
                {
                    // This uses the same spare-row rule as the 112A grid: the grid grows when i
                    // reaches RowCount - 1.
                    if (this.i >= checked(this.sprCG115AD_Sheet1.RowCount - 1))
                    {
                        SheetView sheetView = this.sprCG115AD_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    this.sprCG115AD_Sheet1.Cells[this.i, 0].Value = (object)schedule115ADdtlsJson.ShareOnOrBefore;
                    this.sprCG115AD_Sheet1.Cells[this.i, 1].Value = (object)schedule115ADdtlsJson.ShareTransferredOnOrBefore;
                    this.sprCG115AD_Sheet1.Cells[this.i, 2].Text = schedule115ADdtlsJson.ISINCode;
                    this.sprCG115AD_Sheet1.Cells[this.i, 3].Text = schedule115ADdtlsJson.ShareUnitName;
                    this.sprCG115AD_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(schedule115ADdtlsJson.NumSharesUnits);
                    this.sprCG115AD_Sheet1.Cells[this.i, 5].Text = Conversions.ToString(schedule115ADdtlsJson.SalePricePerShareUnit);
                    this.sprCG115AD_Sheet1.Cells[this.i, 6].Text = Conversions.ToString(schedule115ADdtlsJson.TotSaleValue);
                    this.sprCG115AD_Sheet1.Cells[this.i, 7].Text = Conversions.ToString(schedule115ADdtlsJson.CostAcqWithoutIndx);
                    this.sprCG115AD_Sheet1.Cells[this.i, 8].Text = Conversions.ToString(schedule115ADdtlsJson.AcquisitionCost);
                    this.sprCG115AD_Sheet1.Cells[this.i, 9].Text = Conversions.ToString(schedule115ADdtlsJson.LTCGBeforelower6and11);
                    this.sprCG115AD_Sheet1.Cells[this.i, 10].Text = Conversions.ToString(schedule115ADdtlsJson.FairMktValuePerShareunit);
                    this.sprCG115AD_Sheet1.Cells[this.i, 11].Text = Conversions.ToString(schedule115ADdtlsJson.TotFairMktValueCapAst);
                    this.sprCG115AD_Sheet1.Cells[this.i, 12].Text = Conversions.ToString(schedule115ADdtlsJson.ExpExclCnctTransfer);
                    this.sprCG115AD_Sheet1.Cells[this.i, 13].Text = Conversions.ToString(schedule115ADdtlsJson.TotalDeductions);
                    this.sprCG115AD_Sheet1.Cells[this.i, 14].Text = Conversions.ToString(schedule115ADdtlsJson.Balance);
                    this.i = checked(this.i + 1);
                }
            }
            // The 115AD totals are copied even if the detail list was null.
            this.txtSaleValue115AD.Text = Conversions.ToString(ITR3.Schedule115AD.SaleValue115AD);
            this.txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(ITR3.Schedule115AD.CostAcqWithoutIndx115AD);
            this.txtAcquisitionCost115AD.Text = Conversions.ToString(ITR3.Schedule115AD.AcquisitionCost115AD);
            this.txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(ITR3.Schedule115AD.LTCGBeforelowerB1B2115AD);
            this.txtFairMktValueCapAst115AD.Text = Conversions.ToString(ITR3.Schedule115AD.FairMktValueCapAst115AD);
            this.txtExpExclCnctTransfer115AD.Text = Conversions.ToString(ITR3.Schedule115AD.ExpExclCnctTransfer115AD);
            this.txtDeductions115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Deductions115AD);
            this.txtBalance115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Balance115AD);
            // These three totals pass through Conversion.Val in the same way as the 112A balances.
            this.txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val((object)ITR3.Schedule115AD.Balance115ADBE));
            this.txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val((object)ITR3.Schedule115AD.Balance115ADAE));
            this.txtTot115AD.Text = Conversions.ToString(Conversion.Val((object)ITR3.Schedule115AD.TotalBalance115AD));
            this.sprCG115AD_Change((object)null, null);
        }

        /// <summary>
        /// Uses a local short counter, RowNo, instead of the shared field i, so it does not disturb
        /// i's value.
        /// </summary>
        private void ImportScheduleVDA(
          ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short RowNo = 0;
            if (!Information.IsNothing((object)ITR3.ScheduleVDA) && !Information.IsNothing((object)ITR3.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVdaDtlsJson in ITR3.ScheduleVDA.ScheduleVDADtls)
                {
                    // Unlike the 112A and 115AD grids, the VDA grid grows only when RowNo equals
                    // RowCount, so no spare row is kept. For example, with RowCount 2, the third
                    // entry makes the grid 3 rows.
                    if ((int)RowNo >= this.sprVDA_Sheet1.RowCount)
                    {
                        SheetView sheetView = this.sprVDA_Sheet1;
                        int num = checked(sheetView.RowCount + 1);
                        sheetView.RowCount = num;
                    }
                    // A date is written, as dd/MM/yyyy text, only when IsDate can parse it;
                    // otherwise the cell is left unchanged.
                    if (Information.IsDate((object)scheduleVdaDtlsJson.DateofAcquisition))
                        this.sprVDA_Sheet1.Cells[(int)RowNo, 0].Text = Strings.Format((object)Conversions.ToDate(scheduleVdaDtlsJson.DateofAcquisition), "dd/MM/yyyy");
                    if (Information.IsDate((object)scheduleVdaDtlsJson.DateofTransfer))
                        this.sprVDA_Sheet1.Cells[(int)RowNo, 1].Text = Strings.Format((object)Conversions.ToDate(scheduleVdaDtlsJson.DateofTransfer), "dd/MM/yyyy");
                    // The income-head code is compared with a binary, case-sensitive comparison.
                    // "BI" and "CG" map to their display labels, and any other code leaves column
                    // 2 untouched.
                    if (Operators.CompareString(scheduleVdaDtlsJson.HeadUndIncTaxed, "BI", false) == 0)
                        this.sprVDA_Sheet1.Cells[(int)RowNo, 2].Text = "BI:Business Income";
                    else if (Operators.CompareString(scheduleVdaDtlsJson.HeadUndIncTaxed, "CG", false) == 0)
                        this.sprVDA_Sheet1.Cells[(int)RowNo, 2].Text = "CG:Capital Gain";
                    // The amounts are written through Value, so the cell type formats them.
                    this.sprVDA_Sheet1.Cells[(int)RowNo, 3].Value = (object)scheduleVdaDtlsJson.AcquisitionCost;
                    this.sprVDA_Sheet1.Cells[(int)RowNo, 4].Value = (object)scheduleVdaDtlsJson.ConsidReceived;
                    this.sprVDA_Sheet1.Cells[(int)RowNo, 5].Value = (object)scheduleVdaDtlsJson.IncomeFromVDA;
                    // The checked cast to short throws once more than 32767 entries have been
                    // read.
                    RowNo = checked((short)((int)RowNo + 1));
                }
                // The business and capital-gain totals are set only when the schedule and its
                // detail list are both present.
                this.txtTotalVDABP.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncBusiness);
                this.txtTotalVDACG.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncCapGain);
            }
            // The change handler runs even when there is no VDA data, so any values it derives are
            // recomputed from whatever the grid already holds.
            this.sprVDA_Change((object)null, null);
        }
    }
}
