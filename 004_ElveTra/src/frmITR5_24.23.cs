/*
 * Copies deduction figures from a parsed ITR5 return object into this form's text boxes and its
 * 80P grid. The one method visits Schedule80_IA, Schedule80_IB, Schedule80_IC and Schedule80P in
 * that order and skips any that is null. For each deduction list it writes every entry's amount
 * into a single text box, so the box ends up holding the last entry. Schedule80P entries are
 * packed into consecutive grid rows, and the sheet grows as rows are needed. After all schedules
 * are handled, it calls spr80P_Change with null arguments, whether or not Schedule80P was present.
 */
#pragma warning disable
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The return object is passed by ref but is only read here, never reassigned. Controls are
        /// filled straight from it, so this must run on the UI thread. A control whose data is null
        /// or empty is left untouched, not cleared, so values from an earlier import can remain.
        /// </summary>
        void ImportSchedule80IA_80IB_80IC_80P(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // A null Schedule80_IA skips all of its controls, including the total box, which then
            // keeps its previous text.
            if (!(ITR5.Schedule80_IA == null))
            {
                // Only the list is null-checked. DeductUs80_IA_4_i itself is dereferenced
                // directly, so it must exist whenever Schedule80_IA does, or this line throws.
                if (!(ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls == null))
                {
                    // Every pass writes to the same text box. A list with amounts 500 and 700
                    // leaves "700" showing, and an empty list changes nothing.
                    foreach (var depMemSec80DD_Und in ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
                    {
                        {
                            // Conversion.Val turns the amount into a Double before it becomes
                            // text. If the amount is text, a value without leading digits shows as
                            // "0", and one like "12abc" shows as "12".
                            txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(depMemSec80DD_Und.DeductAmountSec80));
                        }
                    }
                }
                // Same pattern as above for the 4_iv list: its container must be non-null, and the
                // last list entry's amount is what remains in txtPOWER.
                if (!(ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
                    {
                        {
                            txtPOWER.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                // The total is taken as stated in the return and passed through Val. It is not
                // summed from the boxes above, so it can differ from them.
                txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IA.TotSchedule80_IA));
            }
            // Schedule80_IB is handled the same way. Each of its five containers must be non-null
            // if the schedule is, and each list overwrites its own text box.
            if (!(ITR5.Schedule80_IB == null))
            {
                // Only the final entry of this list survives in txtINDSRTL_JK.
                if (!(ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                // Last entry wins here as well. An empty list leaves txtHOUSING_PROJECT with
                // whatever it held before.
                if (!(ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                // This property and the one checked next both carry the 11A suffix but are
                // separate containers, each feeding a different text box.
                if (!(ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                // The DeductFoodGrainUs80_IB_11A_Und amounts go to txtSTOR_TRANS, not to a box
                // named after this property.
                if (!(ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                // As with 80-IA, the schedule total is copied from the return rather than
                // recomputed from the boxes.
                txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IB.TotSchedule80_IB));
            }
            // Schedule80_IC has three direct containers and a nested DeductInNorthEast object.
            // That object is dereferenced without a check, so it must exist whenever Schedule80_IC
            // does.
            if (!(ITR5.Schedule80_IC == null))
            {
                // Each list below follows the same last-entry-wins rule as the earlier schedules.
                if (!(ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSTRL_SIKKIM.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_HP.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_UTTARANCHAL.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                // From here on, each list sits one level deeper, under DeductInNorthEast, and
                // feeds its own text box.
                if (!(ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_ASSAM.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_ARUNPRADESH.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_MANIPUR.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_MIZORAM.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_MEGHALAYA.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_NAGALND.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                if (!(ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls == null))
                {
                    foreach (var depMemSec80DDB_Und in ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
                    {
                        {
                            txtINDSRTL_TRIPURA.Text = Conversions.ToString(Conversion.Val(depMemSec80DDB_Und.DeductAmountSec80));
                        }
                    }
                }
                // The sub-total for the nested group is read from DeductInNorthEast itself rather
                // than summed from the seven boxes above.
                txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast));
                // The overall total is written after the sub-total. Both come from the return and
                // are only normalised through Val.
                txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.TotSchedule80_IC));
            }
            // Schedule80P is shown as grid rows rather than fixed text boxes. A null schedule
            // skips the grid and both total boxes, but the change handler at the end still runs.
            if (!(ITR5.Schedule80P == null))
            {
                {
                    // i is the next grid row to write. It starts at 0 and advances only when a row
                    // is written, so there are no gaps: if only the 2aii and 2d codes are set,
                    // they land in rows 0 and 1. There are 13 candidate entries, so i never
                    // exceeds 13.
                    short i = 0;
                    // htmlList is only an alias for spr80P_Sheet1, used to bump its row count.
                    SheetView htmlList;
                    // An entry is written only when its Code is non-null. Its description or
                    // amount alone cannot produce a row.
                    if (!(ITR5.Schedule80P.Sec80P2aiCode == null))
                    {
                        // This keeps one spare row below the one being written. With a 3-row
                        // sheet, writing row 2 raises RowCount to 4, and writing row 3 raises it
                        // to 5. With 0 rows, the test 0 >= -1 adds a row before row 0 is written.
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        // The column layout is 0 = fixed label, 1 = code, 2 = the entry's own
                        // value, 3 = amount. Rows already in the sheet are overwritten from index
                        // 0, and rows past the last one written are not cleared here.
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2ai";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2aiCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2ai;
                        // The amount goes into the cell's Text rather than its Value, and it is
                        // converted without Val, unlike the schedules above.
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiAmt);
                        i = (short)(i + 1);
                    }
                    // Each later block repeats the same steps: check the code, grow the sheet if
                    // needed, write four cells, then advance i.
                    if (!(ITR5.Schedule80P.Sec80P2aiiCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2aii";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2aiiCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2aii;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2aiiiCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2aiii";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2aiiiCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2aiii;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiiAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2aivCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2aiv";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2aivCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2aiv;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aivAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2avCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2av";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2avCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2av;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2avAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2aviCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2avi";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2aviCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2avi;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2aviiCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2avii";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2aviiCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2avii;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviiAmt);
                        i = (short)(i + 1);
                    }
                    // The 2b entry follows 2avii in a fixed order. Row order depends on which
                    // codes are present, not on any order in the source data.
                    if (!(ITR5.Schedule80P.Sec80P2bCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2b";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2bCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2b;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2bAmt);
                        i = (short)(i + 1);
                    }
                    // The 2ci and 2cii entries come next, each with its own label, code, value and
                    // amount.
                    if (!(ITR5.Schedule80P.Sec80P2ciCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2ci";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2ciCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2ci;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2ciiCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2cii";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2ciiCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2cii;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciiAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2dCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2d";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2dCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2d;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2dAmt);
                        i = (short)(i + 1);
                    }
                    if (!(ITR5.Schedule80P.Sec80P2eCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2e";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2eCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2e;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2eAmt);
                        i = (short)(i + 1);
                    }
                    // Last of the 13 candidates. After it, i equals the number of rows written.
                    if (!(ITR5.Schedule80P.Sec80P2fCode == null))
                    {
                        if (i >= (spr80P_Sheet1.RowCount - 1))
                        {
                            htmlList = spr80P_Sheet1;
                            htmlList.RowCount = htmlList.RowCount + 1;
                        }
                        spr80P_Sheet1.Cells[i, 0].Value = "Sec80P2f";
                        spr80P_Sheet1.Cells[i, 1].Value = ITR5.Schedule80P.Sec80P2fCode;
                        spr80P_Sheet1.Cells[i, 2].Value = ITR5.Schedule80P.Sec80P2f;
                        spr80P_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2fAmt);
                        i = (short)(i + 1);
                    }
                }
                // The totals are converted with Conversions.ToString alone, without Val. They are
                // taken as stated in the return, not computed from the grid rows.
                txt80PTotal.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotal);
                // The eligible amount is also copied as given. Both boxes keep their old text when
                // Schedule80P is null.
                txt80PEligiAmt.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotalAmt);
            }
            // This runs outside every null check, after all four schedules have been processed. It
            // passes null for both sender and event arguments, so spr80P_Change must accept those.
            spr80P_Change(null, null);
        }
    } // end of root class
} // end of root namespace
