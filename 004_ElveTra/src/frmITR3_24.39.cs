/*
 * Loads imported ITR-3 return data into this form and keeps a few fields and grids in step while
 * the user edits. Capital-gain deduction items become rows in one of two DataTables, picked by a
 * tag. Schedule 112A and 115AD detail rows fill two spreadsheet grids, and their totals fill text
 * boxes. Schedule VDA rows fill a third grid, after which that grid's change handler runs. The
 * 112A/115AD loader counts rows with the form-level field i, while the VDA loader counts with its
 * own local variable.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// Walks ITR3 as a non-generic sequence and reads each item's properties by name at run
        /// time, so any item type exposing ExemptionSecCode and ExemptionAmount can be passed. The
        /// same strTag switch picks the table for both NewRow and Rows.Add, so each row goes back
        /// into the table that created it. Only the tags "LTCG_2dDed" and "LTCG_10dDed" select a
        /// table.
        /// </summary>
        private void ImportCGDeduction(string strTag, ref object ITR3)
        {
            object ITR4IListitem;
            DataRow row = null;
            // The enumerator is disposed in the finally block when it implements IDisposable,
            // matching what foreach does, even if a late-bound read throws partway through.
            var enumerator = ((IEnumerable)ITR3).GetEnumerator();
            try
            {
                while (enumerator.MoveNext())
                {
                    ITR4IListitem = RuntimeHelpers.GetObjectValue(enumerator.Current);
                    switch (strTag ?? "")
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

                    // AssesseeNo and AY come from shared state in TPITRMod1, so that state must
                    // already hold the current assessee and year before import runs.
                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    row["AY"] = TPITRMod1.strAY;
                    row["Description"] = strTag;
                    // LateGet looks the property up at run time; an item lacking the named member
                    // throws at this point, and the row is then never added.
                    row["Col1"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(ITR4IListitem, null, "ExemptionSecCode", new object[] {}, null, null, null));
                    row["Col2"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(ITR4IListitem, null, "ExemptionAmount", new object[] {}, null, null, null));
                    row["ITRType"] = "ITR-3";
                    switch (strTag ?? "")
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
                (enumerator as IDisposable)?.Dispose();
            }
        }

        /// <summary>
        /// Handles both Schedule 112A and Schedule 115AD, which share one grid column layout and
        /// one text-box layout. Each schedule is skipped entirely when its object is null.
        /// </summary>
        private void ImportSchedule112A(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.Schedule112A))
            {
                // i is a form-level field, so it is reset here before the 112A rows are numbered.
                i = 0;
                if (!Information.IsNothing(ITR3.Schedule112A.Schedule112ADtls))
                {
                    foreach (Schedule112AJSon.Schedule112ADtlsJson iter in ITR3.Schedule112A.Schedule112ADtls)
                    {
                        // Grows the sheet so one empty row stays below the last filled one. For
                        // example, with RowCount 1 and i 0, the test 0 >= 0 raises RowCount to 2,
                        // row 0 is filled and row 1 stays blank. With RowCount 5 and three items,
                        // the sheet never grows.
                        if (i >= sprCG112A_Sheet1.RowCount - 1)
                        {
                            sprCG112A_Sheet1.RowCount += 1;
                        }

                        // Column 0 is set through Value rather than Text, so the cell gets the raw
                        // value and not a string conversion of it.
                        sprCG112A_Sheet1.Cells[i, 0].Value = iter.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Text = iter.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 2].Text = iter.ShareUnitName;
                        sprCG112A_Sheet1.Cells[i, 3].Text = Conversions.ToString(iter.NumSharesUnits);
                        sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(iter.SalePricePerShareUnit);
                        sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(iter.TotSaleValue);
                        sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(iter.CostAcqWithoutIndx);
                        sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(iter.AcquisitionCost);
                        sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(iter.LTCGBeforelower6and11);
                        sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(iter.FairMktValuePerShareunit);
                        sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(iter.TotFairMktValueCapAst);
                        sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(iter.ExpExclCnctTransfer);
                        sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(iter.TotalDeductions);
                        sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(iter.Balance);
                        i += 1;
                    }
                }

                // Schedule totals are written even when the detail list is null, so the text boxes
                // can show totals with an empty grid.
                txtSaleValue112A.Text = Conversions.ToString(ITR3.Schedule112A.SaleValue112A);
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(ITR3.Schedule112A.CostAcqWithoutIndx112A);
                txtAcquisitionCost112A.Text = Conversions.ToString(ITR3.Schedule112A.AcquisitionCost112A);
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(ITR3.Schedule112A.LTCGBeforelowerB1B2112A);
                txtFairMktValueCapAst112A.Text = Conversions.ToString(ITR3.Schedule112A.FairMktValueCapAst112A);
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(ITR3.Schedule112A.ExpExclCnctTransfer112A);
                txtDeductions112A.Text = Conversions.ToString(ITR3.Schedule112A.Deductions112A);
                txtBalance112A.Text = Conversions.ToString(ITR3.Schedule112A.Balance112A);
            }

            // Reset outside the 115AD block, so 115AD numbering starts at row 0 whether or not
            // 112A filled any rows.
            i = 0;
            if (!Information.IsNothing(ITR3.Schedule115AD))
            {
                if (!Information.IsNothing(ITR3.Schedule115AD.Schedule115ADDtls))
                {
                    foreach (Schedule115ADJSon.Schedule115ADDtlsJson iter in ITR3.Schedule115AD.Schedule115ADDtls)
                    {
                        // Uses the same spare-row rule as the 112A grid.
                        if (i >= sprCG115AD_Sheet1.RowCount - 1)
                        {
                            sprCG115AD_Sheet1.RowCount += 1;
                        }

                        sprCG115AD_Sheet1.Cells[i, 0].Value = iter.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Text = iter.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = iter.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 3].Text = Conversions.ToString(iter.NumSharesUnits);
                        sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(iter.SalePricePerShareUnit);
                        sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(iter.TotSaleValue);
                        sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(iter.CostAcqWithoutIndx);
                        sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(iter.AcquisitionCost);
                        sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(iter.LTCGBeforelower6and11);
                        sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(iter.FairMktValuePerShareunit);
                        sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(iter.TotFairMktValueCapAst);
                        sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(iter.ExpExclCnctTransfer);
                        sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(iter.TotalDeductions);
                        sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(iter.Balance);
                        // The increment is checked, so an overflow of i throws instead of wrapping
                        // to a negative row index.
                        checked
                        {
                            i += 1;
                        }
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
            }
        }

        private void ImportScheduleVDA(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Local short counter, independent of the shared field i.
            short x = 0;
            if (!Information.IsNothing(ITR3.ScheduleVDA) && !Information.IsNothing(ITR3.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (ScheduleVDAJson.ScheduleVDADtlsJson iter in ITR3.ScheduleVDA.ScheduleVDADtls)
                {
                    // Unlike the 112A/115AD grids, the sheet only grows once x reaches RowCount,
                    // so no spare row is kept. For example, with RowCount 1 and two items, x 0
                    // needs no growth, and x 1 raises RowCount to 2.
                    if (x >= sprVDA_Sheet1.RowCount)
                    {
                        sprVDA_Sheet1.RowCount += 1;
                    }

                    // A date is written only if it parses. Otherwise the cell keeps whatever it
                    // held before, and parsed dates are reformatted as dd/MM/yyyy.
                    if (Information.IsDate(iter.DateofAcquisition))
                    {
                        sprVDA_Sheet1.Cells[x, 0].Text = Strings.Format(Conversions.ToDate(iter.DateofAcquisition), "dd/MM/yyyy");
                    }

                    if (Information.IsDate(iter.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(iter.DateofTransfer), "dd/MM/yyyy");
                    }

                    // CompareString with false is a case-sensitive binary compare, so only exact
                    // "BI" or "CG" set the head text. Any other code leaves the cell unchanged.
                    if (Operators.CompareString(iter.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[x, 2].Text = "BI:Business Income";
                    }
                    else if (Operators.CompareString(iter.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[x, 2].Text = "CG:Capital Gain";
                    }

                    // Amounts go in through Value, unlike the 112A grids, which write converted
                    // text.
                    sprVDA_Sheet1.Cells[x, 3].Value = iter.AcquisitionCost;
                    sprVDA_Sheet1.Cells[x, 4].Value = iter.ConsidReceived;
                    sprVDA_Sheet1.Cells[x, 5].Value = iter.IncomeFromVDA;
                    x = (short)(x + 1);
                }

                txtTotalVDABP.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncCapGain);
            }

            // Runs even when no VDA data was present, and is passed null for both sender and event
            // args.
            sprVDA_Change(null, null);
        }

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            // Conversion.Val reads the leading number and gives 0 when there is none. For example,
            // "1500" and "abc" produce 1500, and "12abc" counts as 12.
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

        private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
        {
            // Adds one row when the user advances forward from the grid's last cell, so entry can
            // go on without a separate add command.
            if (e.AdvanceNext == true)
            {
                sprBankForeign_Sheet1.RowCount += 1;
            }
        }

        private void sprclauseiv7provisio139iType_Advance(object sender, AdvanceEventArgs e)
        {
            // Same append-on-advance rule as the foreign bank grid.
            if (e.AdvanceNext == true)
            {
                sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
            }
        }

        private void Label384_Click(object sender, EventArgs e)
        {
        }
    }
}
