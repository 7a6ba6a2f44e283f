/*
 * Copies deduction and special-rate schedules from a parsed ITR6 JSON object into the form's
 * Spread grids. Each import method first checks its schedule for null, and when it is absent
 * writes nothing, so the grid keeps whatever it already held. The 80-IB and 80-IC schedules map
 * each sub-category to one fixed cell. Chapter VI-A deductions and special-rate income are instead
 * packed into consecutive rows, and the row count grows when the data outgrows the grid. Row
 * cursors are reset at the start of each method, so the imports can run in any order.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using static BriteRex.API21.ITR6_24MainJson.ITRJSon;

namespace ElveTra;

public partial class frmITR6_24 : Form
{
    /// <summary>
    /// Row cursor for ImportScheduleSI. It is reset to 0 there and afterwards holds the number of
    /// rows written. ImportScheduleVIA declares its own local j, which hides this field inside that
    /// method.
    /// </summary>
    private int j;

    /// <summary>
    /// Fills column 2 of the 80-IB grid. Rows 1 to 4 hold the four sub-categories and row 5 holds
    /// the total; row 0 is never written.
    /// </summary>
    private void ImportSchedule80_IB(ref ITR6JSon ITR6)
    {
        // With no 80-IB schedule every cell, including the total, is left unchanged.
        if (ITR6.Schedule80_IB != null)
        {
            // Each pass overwrites the same cell, so only the last detail entry's amount survives.
            // For example, entries of 500 and 700 leave 700, not 1200. An empty list leaves the
            // cell untouched.
            foreach (var schedDeduct in ITR6.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
            {
                // Conversion.Val reads the leading numeric part of the value and gives 0 when
                // there is none.
                sprSch80IB_Sheet1.Cells[1, 2].Value =
                    Conversion.Val(schedDeduct.DeductAmountSec80);
            }

            foreach (var schedDeduct in ITR6.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
            {
                sprSch80IB_Sheet1.Cells[2, 2].Value =
                    Conversion.Val(schedDeduct.DeductAmountSec80);
            }

            foreach (var schedDeduct in ITR6.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
            {
                sprSch80IB_Sheet1.Cells[3, 2].Value =
                    Conversion.Val(schedDeduct.DeductAmountSec80);
            }

            // The food-grain group may be missing, and then row 4 keeps its previous value.
            if (ITR6.Schedule80_IB != null && ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und != null)
            {
                foreach (var schedDeduct in ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
                {
                    sprSch80IB_Sheet1.Cells[4, 2].Value =
                        Conversion.Val(schedDeduct.DeductAmountSec80);
                }
            }

            // The total is copied from the JSON as given, not summed from rows 1 to 4, so it can
            // differ from them.
            sprSch80IB_Sheet1.Cells[5, 2].Value = Conversion.Val(ITR6.Schedule80_IB.TotSchedule80_IB);
        }
    }

    /// <summary>
    /// Fills column 3 of the 80-IC grid. Rows 0 to 2 hold the three named states, rows 4 to 10 hold
    /// the north-east states and rows 11 and 12 hold the two totals. Row 3 is not written.
    /// </summary>
    private void ImportSchedule80_IC(ref ITR6JSon ITR6)
    {
        if (ITR6.Schedule80_IC != null)
        {
            // As in 80-IB, each loop writes one cell repeatedly, so only the last entry of each
            // list remains.
            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[0, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[1, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[2, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            // The north-east breakdown starts at row 4; row 3 is skipped.
            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[4, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[5, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[6, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[7, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[8, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[9, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            foreach (var deductAmt in ITR6.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
            {
                spr80ICIE_Sheet1.Cells[10, 3].Value =
                    Conversion.Val(deductAmt.DeductAmountSec80);
            }

            // The north-east subtotal is taken from the JSON rather than added up from rows 4 to
            // 10.
            spr80ICIE_Sheet1.Cells[11, 3].Value =
                Conversion.Val(ITR6.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast);

            // The overall 80-IC total is also copied straight from the JSON.
            spr80ICIE_Sheet1.Cells[12, 3].Value =
                Conversion.Val(ITR6.Schedule80_IC.TotSchedule80_IC);
        }
    }

    /// <summary>
    /// Lists each Chapter VI-A section whose claimed amount is positive as one row of the deduction
    /// grid. Column 0 holds the label, column 1 the claimed amount (UsrDeductUndChapVIA) and column
    /// 2 the allowed amount (DeductUndChapVIA). The shared cursor i advances only when a row is
    /// written, so rows are packed in the fixed section order below. For example, if only 80G and
    /// 80IB are positive, 80G lands in row 0 and 80IB in row 1.
    /// </summary>
    private void ImportScheduleVIA(ref ITR6JSon ITR6)
    {
        if (ITR6.ScheduleVIA != null)
        {
            // Thirty rows leave room for all fourteen sections that can be listed, so i never runs
            // past the grid.
            sprDeduction_Sheet1.RowCount = 30;
            // Restarts packing at the top. Rows beyond the last written one keep their earlier
            // text.
            i = 0;

            // Zero, negative or non-numeric claims give a value of 0 or less here, so the section
            // is skipped even if its allowed amount is non-zero.
            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                sprDeduction_Sheet1.Cells[i, 1].Text = 
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80G);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IA);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IB);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IC);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0.0)
            {
                // The grid label differs from the property name: Section80LA is shown as
                // "80LA(1)".
                sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1)";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1A)";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
                i++;
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M) > 0.0)
            {
                sprDeduction_Sheet1.Cells[i, 0].Text = "80M";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80M);
                i++;
            }

            // The 80M detail lines go to a separate grid, starting at row 0, and do not move i.
            if (ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls != null)
            {
                // Declaring a local j here hides the class field, so this loop leaves
                // ImportScheduleSI's cursor alone.
                short j = 0;
                foreach (var detail in ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls)
                {
                    // The grid grows when j reaches the last row, which keeps one spare empty row
                    // at the end. For example, with RowCount 3 and j = 2 the grid grows to 4 rows
                    // before row 2 is filled.
                    if (j >= spr80M_Sheet1.RowCount - 1)
                    {
                        spr80M_Sheet1.RowCount = spr80M_Sheet1.RowCount + 1;
                    }

                    spr80M_Sheet1.Cells[j, 0].Value = detail.Section80MType;
                    // Dates that cannot be parsed leave column 1 unchanged instead of throwing.
                    // Valid dates are written as dd/MM/yyyy.
                    if (Information.IsDate(detail.Section80MDate))
                    {
                        spr80M_Sheet1.Cells[j, 1].Text =
                            Conversions.ToDate(detail.Section80MDate).ToString("dd/MM/yyyy");
                    }
                    spr80M_Sheet1.Cells[j, 2].Text =
                        Conversions.ToString(detail.Section80MAmnt);

                    j++;
                }
            }

            if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA) > 0.0)
            {
                // Section80PA is labelled "80P" in the grid.
                sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
                sprDeduction_Sheet1.Cells[i, 1].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA);
                sprDeduction_Sheet1.Cells[i, 2].Text =
                    Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80PA);
                i++;
            }
        }
        // The change handler runs with null sender and args even when ScheduleVIA is absent, so
        // that handler must not rely on either argument.
        sprDeduction_Change(null, null);
    }

    /// <summary>
    /// Writes one row per special-rate entry into the income-chargeable grid. Column 0 holds the
    /// section code, column 1 the rate as a fraction, column 2 the income and column 3 the tax.
    /// </summary>
    private void ImportScheduleSI(ref ITR6JSon ITR6)
    {
        // The field j is reset before the null check, so it reads 0 after an import that has no
        // ScheduleSI.
        j = 0;
        if (ITR6.ScheduleSI != null)
        {
            foreach (var spl in ITR6.ScheduleSI.SplCodeRateTax)
            {
                // Unlike the 80M loop, this grows the grid only when j equals RowCount, so it
                // keeps no spare row. For example, with 2 rows and 3 entries, the third entry
                // raises RowCount to 3.
                if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                {
                    sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1;
                }

                sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = spl.SecCode;
                // The percentage is stored as a fraction, so a rate of 30 is written as 0.3.
                sprIncChargebleIT3_Sheet1.Cells[j, 1].Text =
                    Conversions.ToString(spl.SplRatePercent / 100.0);
                sprIncChargebleIT3_Sheet1.Cells[j, 2].Text =
                    Conversions.ToString(spl.SplRateInc);
                sprIncChargebleIT3_Sheet1.Cells[j, 3].Text =
                    Conversions.ToString(spl.SplRateIncTax);

                j++;
            }
        }
    }
}
