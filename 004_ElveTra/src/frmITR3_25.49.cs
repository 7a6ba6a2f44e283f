/*
 * Loads sections of a parsed ITR-3 return into this form's data tables, spreadsheet grids and text
 * boxes. ImportCGDeduction reads each item of an untyped collection through late binding and adds
 * one row per item to one of two DataTables, chosen by a tag. ImportSchedule112A fills the 112A
 * and 115AD grids and their total boxes. ImportScheduleVDA fills the VDA grid and its totals. The
 * two schedule methods grow their grids one row at a time and call each grid's change handler
 * after filling it; ImportSchedule112A also uses the form member i as its row counter.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// strTag must be "LTCG_2dDed" or "LTCG_10dDed", because row is only assigned in those two
        /// cases and is written to straight after. The same tag is used for every item, so all
        /// items of one call go to the same table.
        /// </summary>
        private void ImportCGDeduction(string strTag, ref object ITR3)
        {
            DataRow row = null;
            // ITR3 is used only as IEnumerable, so any collection type works, but a null ITR3
            // fails when GetEnumerator is called.
            var enumerator = ((IEnumerable)ITR3).GetEnumerator();
            try
            {
                while (enumerator.MoveNext())
                {
                    // GetObjectValue hands back a boxed copy when the item is a value type, so the
                    // late-bound reads below work on that copy.
                    object objExempt = RuntimeHelpers.GetObjectValue(enumerator.Current);
                    switch (strTag)
                    {
                        case "LTCG_2dDed":
                            {
                                row = dtLTCG_2dDed.NewRow();
                                break;
                            }

                        case "LTCG_10dDed":
                            {
                                row = dtLTCG_10dDed.NewRow();
                                break;
                            }
                    }
                    // AssesseeNo and AY come from TPITRMod1, so that state must be set before
                    // importing or the rows are tagged with whatever it holds.
                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    row["AY"] = TPITRMod1.strAY;
                    row["Description"] = strTag;
                    // Both properties are read by name at run time, so each item must expose
                    // ExemptionSecCode and ExemptionAmount or the late-bound call throws.
                    row["Col1"] = NewLateBinding.LateGet(objExempt, null, "ExemptionSecCode", new object[0], null, null, null);
                    row["Col2"] = NewLateBinding.LateGet(objExempt, null, "ExemptionAmount", new object[0], null, null, null);
                    row["ITRType"] = "ITR-3";
                    // The row is added only after all its columns are set; this switch must pick
                    // the same table as the one that created the row.
                    switch (strTag)
                    {
                        case "LTCG_2dDed":
                            {
                                dtLTCG_2dDed.Rows.Add(row);
                                break;
                            }

                        case "LTCG_10dDed":
                            {
                                dtLTCG_10dDed.Rows.Add(row);
                                break;
                            }
                    }
                }
            }
            finally
            {
                // Runs even when a late-bound read throws, so a disposable enumerator is always
                // released.
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
        }

        /// <summary>
        /// Covers Schedule 115AD as well as 112A; each part is skipped when its schedule is null,
        /// and the detail loop is skipped when its list is null, leaving only the totals filled.
        /// </summary>
        private void ImportSchedule112A(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.Schedule112A))
            {
                // i is a form member, not a local, so it must be reset before each grid is filled.
                i = 0;
                if (!Information.IsNothing(ITR3.Schedule112A.Schedule112ADtls))
                {
                    var enumerator = ITR3.Schedule112A.Schedule112ADtls.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule112AJSon.Schedule112ADtlsJson Schedule112ADtls = enumerator.Current;
                        // The grid grows when i reaches the last row, so one blank row always
                        // stays at the end. With RowCount 3, entries 0 and 1 fit; at i = 2
                        // RowCount becomes 4, and row 3 stays empty.
                        if (i >= checked(sprCG112A_Sheet1.RowCount - 1))
                        {
                            sprCG112A_Sheet1.RowCount = checked(sprCG112A_Sheet1.RowCount + 1);
                        }
                        // The first two columns take the raw values through Value; the remaining
                        // columns take strings through Text.
                        sprCG112A_Sheet1.Cells[i, 0].Value = Schedule112ADtls.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Value = Schedule112ADtls.ShareTransferredOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 2].Text = Schedule112ADtls.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 3].Text = Schedule112ADtls.ShareUnitName;
                        // Conversions.ToString uses Visual Basic conversion rules, so numbers
                        // appear in the grid as their plain string form.
                        sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule112ADtls.NumSharesUnits);
                        sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule112ADtls.SalePricePerShareUnit);
                        sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule112ADtls.TotSaleValue);
                        sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(Schedule112ADtls.CostAcqWithoutIndx);
                        sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(Schedule112ADtls.AcquisitionCost);
                        sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(Schedule112ADtls.LTCGBeforelower6and11);
                        sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(Schedule112ADtls.FairMktValuePerShareunit);
                        sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(Schedule112ADtls.TotFairMktValueCapAst);
                        sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(Schedule112ADtls.ExpExclCnctTransfer);
                        sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(Schedule112ADtls.TotalDeductions);
                        sprCG112A_Sheet1.Cells[i, 14].Text = Conversions.ToString(Schedule112ADtls.Balance);
                        i = checked(i + 1);
                    }
                }
                txtSaleValue112A.Text = Conversions.ToString(ITR3.Schedule112A.SaleValue112A);
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(ITR3.Schedule112A.CostAcqWithoutIndx112A);
                txtAcquisitionCost112A.Text = Conversions.ToString(ITR3.Schedule112A.AcquisitionCost112A);
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(ITR3.Schedule112A.LTCGBeforelowerB1B2112A);
                txtFairMktValueCapAst112A.Text = Conversions.ToString(ITR3.Schedule112A.FairMktValueCapAst112A);
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(ITR3.Schedule112A.ExpExclCnctTransfer112A);
                txtDeductions112A.Text = Conversions.ToString(ITR3.Schedule112A.Deductions112A);
                txtBalance112A.Text = Conversions.ToString(ITR3.Schedule112A.Balance112A);
                // Conversion.Val turns the value into a Double by reading its leading number, so
                // "12abc" shows as 12 and text with no leading number shows as 0.
                txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule112A.Balance112ABE));
                txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule112A.Balance112AAE));
                txtTot112A.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule112A.TotalBalance112A));
                // The change handler is called directly with null sender and arguments once all
                // rows and totals are in place.
                sprCG112A_Change(null, null);
            }
            // Reset here whether or not Schedule112A was present, so the 115AD rows start at row
            // 0.
            i = 0;
            if (!Information.IsNothing(ITR3.Schedule115AD))
            {
                if (!Information.IsNothing(ITR3.Schedule115AD.Schedule115ADDtls))
                {
                    var enumerator2 = ITR3.Schedule115AD.Schedule115ADDtls.GetEnumerator();
                    while (enumerator2.MoveNext())
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule115ADJSon.Schedule115ADDtlsJson Schedule115ADDtls = enumerator2.Current;
                        // Same growth rule as the 112A grid: a spare blank row is kept at the end.
                        if (i >= checked(sprCG115AD_Sheet1.RowCount - 1))
                        {
                            sprCG115AD_Sheet1.RowCount = checked(sprCG115AD_Sheet1.RowCount + 1);
                        }
                        sprCG115AD_Sheet1.Cells[i, 0].Value = Schedule115ADDtls.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Value = Schedule115ADDtls.ShareTransferredOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = Schedule115ADDtls.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 3].Text = Schedule115ADDtls.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule115ADDtls.NumSharesUnits);
                        sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule115ADDtls.SalePricePerShareUnit);
                        sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule115ADDtls.TotSaleValue);
                        sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(Schedule115ADDtls.CostAcqWithoutIndx);
                        sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(Schedule115ADDtls.AcquisitionCost);
                        sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(Schedule115ADDtls.LTCGBeforelower6and11);
                        sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(Schedule115ADDtls.FairMktValuePerShareunit);
                        sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(Schedule115ADDtls.TotFairMktValueCapAst);
                        sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(Schedule115ADDtls.ExpExclCnctTransfer);
                        sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(Schedule115ADDtls.TotalDeductions);
                        sprCG115AD_Sheet1.Cells[i, 14].Text = Conversions.ToString(Schedule115ADDtls.Balance);
                        i = checked(i + 1);
                    }
                }
                txtSaleValue115AD.Text = Conversions.ToString(ITR3.Schedule115AD.SaleValue115AD);
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(ITR3.Schedule115AD.CostAcqWithoutIndx115AD);
                txtAcquisitionCost115AD.Text = Conversions.ToString(ITR3.Schedule115AD.AcquisitionCost115AD);
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(ITR3.Schedule115AD.LTCGBeforelowerB1B2115AD);
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(ITR3.Schedule115AD.FairMktValueCapAst115AD);
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(ITR3.Schedule115AD.ExpExclCnctTransfer115AD);
                txtDeductions115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Deductions115AD);
                txtBalance115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Balance115AD);
                txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule115AD.Balance115ADAE));
                txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule115AD.Balance115ADBE));
                txtTot115AD.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule115AD.TotalBalance115AD));
                // Runs the 115AD grid's change handler once over the imported rows.
                sprCG115AD_Change(null, null);
            }
        }

        /// <summary>
        /// Uses its own short counter r instead of the shared i, so it does not disturb the
        /// capital-gain grids.
        /// </summary>
        private void ImportScheduleVDA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // r is a short and increments are checked, so more than 32767 detail rows would raise
            // an OverflowException.
            short r = 0;
            if (!Information.IsNothing(ITR3.ScheduleVDA) && !Information.IsNothing(ITR3.ScheduleVDA.ScheduleVDADtls))
            {
                var enumerator = ITR3.ScheduleVDA.ScheduleVDADtls.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson ScheduleVDADtls = enumerator.Current;
                    // Unlike the capital-gain grids, this grid grows only when r equals RowCount,
                    // so no blank row is kept. With RowCount 2, rows 0 and 1 fit and r = 2 raises
                    // RowCount to 3.
                    if (r >= sprVDA_Sheet1.RowCount)
                    {
                        sprVDA_Sheet1.RowCount = checked(sprVDA_Sheet1.RowCount + 1);
                    }
                    // A date is written only when IsDate accepts it; otherwise the cell keeps
                    // whatever it held, and valid dates are shown as dd/MM/yyyy.
                    if (Information.IsDate(ScheduleVDADtls.DateofAcquisition))

                    {
                        sprVDA_Sheet1.Cells[(int)r, 0].Text = Strings.Format(Conversions.ToDate(ScheduleVDADtls.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(ScheduleVDADtls.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[(int)r, 1].Text = Strings.Format(Conversions.ToDate(ScheduleVDADtls.DateofTransfer), "dd/MM/yyyy");
                    }
                    // CompareString with false compares case-sensitively, so only "BI" and "CG"
                    // map to display text. Any other code, including lower case, leaves the cell
                    // unchanged.
                    if (Operators.CompareString(ScheduleVDADtls.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[(int)r, 2].Text = "BI:Business Income";
                    }
                    else if (Operators.CompareString(ScheduleVDADtls.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[(int)r, 2].Text = "CG:Capital Gain";
                    }
                    // Amounts go in through Value rather than Text, so the grid receives the
                    // numbers unconverted.
                    sprVDA_Sheet1.Cells[(int)r, 3].Value = ScheduleVDADtls.AcquisitionCost;
                    sprVDA_Sheet1.Cells[(int)r, 4].Value = ScheduleVDADtls.ConsidReceived;
                    sprVDA_Sheet1.Cells[(int)r, 5].Value = ScheduleVDADtls.IncomeFromVDA;
                    r = checked((short)(r + 1));
                }

                // The totals are set only when the schedule and its detail list both exist;
                // otherwise the boxes keep their earlier text.
                txtTotalVDABP.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncCapGain);
            }
            // Called even when no VDA data was imported, so the handler runs on every import.
            sprVDA_Change(null, null);
        }
    }

}
