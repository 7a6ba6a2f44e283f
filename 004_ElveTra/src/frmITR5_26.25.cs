/*
 * Loads the 80-IA, 80-IB, 80-IC and 80P deduction schedules from a parsed ITR5 JSON object into
 * this form's text boxes and its 80P spread sheet. Each schedule is handled on its own and skipped
 * when its object is null, which leaves that schedule's controls holding whatever they showed
 * before. Inside a schedule, every amount list is walked into one text box, and the schedule
 * totals are copied from the JSON rather than added up from the boxes. The 80P entries are packed
 * into consecutive sheet rows, and the sheet's change handler is then run by hand so that any work
 * it does sees the rows just written.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads ITR5 and never assigns it, so the ref changes nothing for the caller. ITR5
        /// itself must not be null because its schedule properties are read without a check. No
        /// control is cleared first: a missing schedule, a null list or an empty list leaves the
        /// earlier text in place, so a caller loading a second return over a first must reset the
        /// controls itself.
        /// </summary>
        private void ImportSchedule80IA_80IB_80IC_80P(ref ITR5Json ITR5)
        {
            // Information.IsNothing is a null-reference test here. When Schedule80_IA is present,
            // the total below is copied even if neither amount list exists.
            if (!Information.IsNothing(ITR5.Schedule80_IA))
            {
                // DeductUs80_IA_4_i is read without its own null check, so it must be present
                // whenever Schedule80_IA is.
                if (!Information.IsNothing(ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls))
                {
                    // Each pass overwrites the same text box, so only the last item's amount stays
                    // visible. With amounts 100 and 250 the box ends up showing 250, and with an
                    // empty list it is left unchanged.
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems0 in ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
                    {
                        // Conversion.Val turns the amount into a Double, and Conversions.ToString
                        // writes that number back as plain text. When given a string, Val reads
                        // only the leading numeric part.
                        txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems0.DeductAmountSec80));
                    }

                    // Sits inside the 4_i null check, so txtPOWER is filled only when the 4_i list
                    // is also non-null.
                    if (!Information.IsNothing(ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls))
                    {
                        foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems1 in ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
                        {
                            txtPOWER.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems1.DeductAmountSec80));
                        }
                    }
                }

                // Shows the total as stored in the JSON. It is not the sum of the two boxes above,
                // so a mismatch in the file shows through unchanged.
                txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IA.TotSchedule80_IA));
            }

            if (!Information.IsNothing(ITR5.Schedule80_IB))
            {
                // Unlike the 80-IA block, each 80-IB entry needs both its location or description
                // code and its amount list to be non-null. The code itself is only tested and is
                // never shown.
                if (!Information.IsNothing(ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80LocOrDescCode) && !Information.IsNothing(ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls))
                {
                    // Last item wins, as in the 80-IA loops.
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems2 in ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems2.DeductAmountSec80));
                    }
                }

                // The same two-part null test as above, applied to this sub-entry.
                if (!Information.IsNothing(ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80LocOrDescCode) && !Information.IsNothing(ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems3 in ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
                    {
                        txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems3.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80LocOrDescCode) && !Information.IsNothing(ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems4 in ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
                    {
                        txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems4.DeductAmountSec80));
                    }
                }

                // This entry and the next one use different JSON properties and fill different
                // text boxes, so they are read independently of each other.
                if (!Information.IsNothing(ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80LocOrDescCode) && !Information.IsNothing(ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems5 in ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
                    {
                        txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems5.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80LocOrDescCode) && !Information.IsNothing(ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems6 in ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
                    {
                        txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems6.DeductAmountSec80));
                    }
                }

                // Copied from the JSON, and it runs even when every sub-entry above was skipped.
                txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IB.TotSchedule80_IB));
            }

            // The 80-IC entries need only their amount list to be non-null. The north-east states
            // sit one level deeper, under DeductInNorthEast, which is read without its own null
            // check.
            if (!Information.IsNothing(ITR5.Schedule80_IC))
            {
                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls))
                {
                    // Each state's loop overwrites its own box, so only the last item in each list
                    // is kept.
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems7 in ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSTRL_SIKKIM.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems7.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems8 in ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_HP.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems8.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems9 in ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_UTTARANCHAL.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems9.DeductAmountSec80));
                    }
                }

                // The north-east state blocks from here down to Tripura all follow the same
                // pattern, one text box per state.
                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems10 in ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_ASSAM.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems10.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems11 in ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_ARUNPRADESH.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems11.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems12 in ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_MANIPUR.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems12.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems13 in ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_MIZORAM.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems13.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems14 in ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_MEGHALAYA.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems14.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems15 in ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_NAGALND.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems15.DeductAmountSec80));
                    }
                }

                if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls))
                {
                    foreach (ITR5Json.Sch80DeductAmtDtlsJson sch80DedAmttems16 in ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
                    {
                        txtINDSRTL_TRIPURA.Text = Conversions.ToString(Conversion.Val(sch80DedAmttems16.DeductAmountSec80));
                    }
                }

                // The north-east subtotal and the schedule total both come straight from the JSON.
                // Neither is computed from the state boxes.
                txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast));
                txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.TotSchedule80_IC));
            }

            // The 80P entries are written top-down in a fixed order, and only the entries whose
            // code is non-null take a row, so the rows are packed with no gaps. For example, if
            // only 2aii and 2b have codes, they land in rows 0 and 1.
            if (!Information.IsNothing(ITR5.Schedule80P))
            {
                // Counts the rows written so far. At most 13 entries can be added, so the short
                // cannot overflow.
                short rownum = 0;
                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiCode))
                {
                    // Adds one row whenever the row about to be written is the sheet's last row or
                    // lies beyond it. With RowCount 3 and rownum 2, the test 2 <= 2 holds and
                    // RowCount becomes 4, leaving row 3 empty below the new entry. With RowCount 0
                    // and rownum 0, the test -1 <= 0 holds and RowCount becomes 1.
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    // Column 0 holds a fixed label naming the entry, column 1 its code and column
                    // 2 its value. Column 3 takes the amount through the cell's Text, while the
                    // other three columns go through Value.
                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2ai";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2aiCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2ai;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiAmt);
                    // A checked conversion would throw OverflowException past 32767, which the
                    // 13-entry limit never reaches.
                    rownum = checked((short)(rownum + 1));
                }

                // Repeats the row pattern for the next entry. It uses the row after the last one
                // written, not a fixed row.
                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiiCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2aii";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2aiiCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2aii;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiAmt);
                    rownum = checked((short)(rownum + 1));
                }

                // Same pattern again; because rows are packed, this entry's row depends on how
                // many entries above it were present.
                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiiiCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2aiii";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2aiiiCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2aiii;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiiAmt);
                    rownum = checked((short)(rownum + 1));
                }

                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aivCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2aiv";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2aivCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2aiv;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aivAmt);
                    rownum = checked((short)(rownum + 1));
                }

                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2avCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2av";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2avCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2av;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2avAmt);
                    rownum = checked((short)(rownum + 1));
                }

                // Same grow-then-write steps, labelled Sec80P2avi.
                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aviCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2avi";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2aviCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2avi;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviAmt);
                    rownum = checked((short)(rownum + 1));
                }

                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aviiCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2avii";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2aviiCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2avii;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviiAmt);
                    rownum = checked((short)(rownum + 1));
                }

                // The 2b entry follows the seven 2a entries. Its row is 0 when none of those were
                // present, and up to 7 when all of them were.
                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2bCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2b";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2bCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2b;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2bAmt);
                    rownum = checked((short)(rownum + 1));
                }

                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2ciCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2ci";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2ciCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2ci;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciAmt);
                    rownum = checked((short)(rownum + 1));
                }

                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2ciiCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2cii";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2ciiCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2cii;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciiAmt);
                    rownum = checked((short)(rownum + 1));
                }

                // Same pattern, labelled Sec80P2d.
                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2dCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2d";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2dCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2d;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2dAmt);
                    rownum = checked((short)(rownum + 1));
                }

                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2eCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2e";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2eCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2e;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2eAmt);
                    rownum = checked((short)(rownum + 1));
                }

                // The last entry; if every entry is present it goes in row 12, and rownum finishes
                // at 13.
                if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2fCode))
                {
                    if (Conversions.ToBoolean(spr80P_Sheet1.RowCount - 1 <= rownum))
                    {
                        spr80P_Sheet1.RowCount += 1;
                    }

                    spr80P_Sheet1.Cells[rownum, 0].Value = "Sec80P2f";
                    spr80P_Sheet1.Cells[rownum, 1].Value = ITR5.Schedule80P.Sec80P2fCode;
                    spr80P_Sheet1.Cells[rownum, 2].Value = ITR5.Schedule80P.Sec80P2f;
                    spr80P_Sheet1.Cells[rownum, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2fAmt);
                    // rownum is not read after this increment. Rows below the last one written
                    // keep whatever they held before, since nothing here deletes or clears them.
                    rownum = checked((short)(rownum + 1));
                }

                // Unlike the other schedules, these totals skip Conversion.Val and show the JSON
                // values in their own string form.
                txt80PTotal.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotal);
                txt80PEligiAmt.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotalAmt);
            }

            // Runs the sheet's change handler with a null sender and null event arguments, so that
            // handler must not depend on either. It runs even when Schedule80P is null and no rows
            // were written.
            spr80P_Change(null, null);
        }
    }
}
