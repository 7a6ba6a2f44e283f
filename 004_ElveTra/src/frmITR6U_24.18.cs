/*
 * Copies deduction and special-rate schedules from a deserialized ITR6 return object into the
 * form's spreadsheet grids, with one method per schedule. Each method first tests its schedule for
 * null and writes nothing from it when the schedule is absent; otherwise it fills fixed cells or
 * appends rows. Numeric fields go through VB Val, so an empty or non-numeric string arrives as 0
 * instead of throwing. ImportScheduleVIA and ImportScheduleSI use the shared form fields i and j
 * as row cursors, so each resets its cursor before writing and nothing else should move those
 * fields during an import. ImportScheduleVIA ends by running the deduction grid's change handler
 * so that values derived from the grid follow the imported rows.
 */
using VB = Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Office.Interop.Word;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;
using static BriteRex.API21.ITR6U_24MainJson;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills column 2 of the 80-IB grid. Rows 1 to 4 take one amount per sub-schedule, in the
        /// order read below, and row 5 takes the schedule total; row 0 is never written. Each loop
        /// writes the same cell, so with several detail entries only the last one survives, and an
        /// empty list leaves that cell as it was.
        /// </summary>
        private void ImportSchedule80_IB(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!VB.Information.IsNothing(ITR6.Schedule80_IB))
            {
                // Precondition: this sub-schedule and the next two, together with their detail
                // lists, must be non-null once Schedule80_IB exists, since only the food-grain
                // entry below has its own null test.
                foreach (ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
                {
                    sprSch80IB_Sheet1.Cells[1, 2].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                
                foreach (ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
                {
                    sprSch80IB_Sheet1.Cells[2, 2].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }

                foreach (ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
                {
                    sprSch80IB_Sheet1.Cells[3, 2].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }

                // Repeats the outer test. The food-grain sub-schedule is the one optional part
                // here; when it is null its row is skipped but the total is still written.
                if (!VB.Information.IsNothing(ITR6.Schedule80_IB))
                {
                    if (!VB.Information.IsNothing(ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und))
                    {
                        foreach (ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
                        {
                            sprSch80IB_Sheet1.Cells[4, 2].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                        }
                    }
                    
                    // The total is copied from the file as given, not summed from rows 1 to 4, so
                    // the grid shows whatever the JSON holds even if the rows disagree.
                    sprSch80IB_Sheet1.Cells[5, 2].Value = VB.Conversion.Val(ITR6.Schedule80_IB.TotSchedule80_IB);
                }
                
            }
        }

        /// <summary>
        /// Fills column 3 of the 80-IC grid. Rows 0 to 2 take the three top-level entries, row 3 is
        /// never written, rows 4 to 10 take the seven DeductInNorthEast entries, row 11 takes the
        /// DeductInNorthEast subtotal and row 12 the schedule total. As in 80-IB, the last detail
        /// entry in each list wins its cell.
        /// </summary>
        private void ImportSchedule80_IC(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!VB.Information.IsNothing(ITR6.Schedule80_IC))
            {
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[0, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[1, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[2, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                // DeductInNorthEast and each of its children are dereferenced without a test, so
                // they must be present whenever Schedule80_IC is.
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[4, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[5, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[6, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[7, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[8, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[9, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                foreach (ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson dtls in ITR6.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
                {
                    spr80ICIE_Sheet1.Cells[10, 3].Value = VB.Conversion.Val(dtls.DeductAmountSec80);
                }
                
                // Both totals are copied from the file rather than computed from the rows above.
                spr80ICIE_Sheet1.Cells[11, 3].Value = VB.Conversion.Val(ITR6.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast);
                spr80ICIE_Sheet1.Cells[12, 3].Value = VB.Conversion.Val(ITR6.Schedule80_IC.TotSchedule80_IC);

            }
        }

        /// <summary>
        /// Lists each section whose user-claimed amount is positive as one row of the deduction
        /// grid. Column 0 gets the section label, column 1 the UsrDeductUndChapVIA amount and
        /// column 2 the matching DeductUndChapVIA amount. Rows are packed from 0 with no gaps, in
        /// the fixed order of the checks below, with i as the shared cursor.
        /// </summary>
        private void ImportScheduleVIA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!VB.Information.IsNothing(ITR6.ScheduleVIA))
            {
                // Thirty rows leave room for the fourteen sections tested below. Resetting i here
                // makes the first qualifying section land in row 0.
                sprDeduction_Sheet1.RowCount = 30;
                i = 0;
                // Example: with 80G at 5000, 80GGA at 0 and 80IA at 2000, 80G goes to row 0 and
                // 80IA to row 1, leaving i at 2. Zero, negative or unreadable amounts give Val of
                // 0 or less and are skipped.
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80G); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGA); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGC); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IA); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IAB); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IB); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IBA); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IC); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJA); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJAA); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0) {
                    // The labels written for Section80LA and Section80LA_1A are "80LA(1)" and
                    // "80LA(1A)", not the field names.
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1)"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1A)"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA_1A); i = checked(i + 1);
                }
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80M"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80M); i = checked(i + 1);
                }
                // The 80M detail list goes to the separate spr80M grid with its own cursor m and
                // never advances i. It is read whether or not the 80M amount above was positive.
                if (!VB.Information.IsNothing(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls))
                {
                    // m is a short with checked arithmetic, so a list longer than 32767 entries
                    // would throw OverflowException.
                    short m = 0;
                    foreach (ITRJSon.ScheduleVIAJSon.UsrDeductUndChapVIAJSon.Section80MDtlsJson json in ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls)
                    {
                        // The grid grows once m reaches its last row, which keeps one empty row
                        // below the data. Example: with RowCount 3 and m at 2, RowCount becomes 4,
                        // row 2 is filled and row 3 stays blank.
                        if (m >= checked(spr80M_Sheet1.RowCount - 1))
                        {
                            spr80M_Sheet1.RowCount = checked(spr80M_Sheet1.RowCount + 1);
                        }
                        spr80M_Sheet1.Cells[m, 0].Value = json.Section80MType;
                        // An unparseable date leaves column 1 as it was. A parsed date is
                        // rewritten as day/month/year.
                        if (VB.Information.IsDate(json.Section80MDate))
                        {
                            spr80M_Sheet1.Cells[m, 1].Text = Conversions.ToDate(json.Section80MDate).ToString("dd/MM/yyyy");
                        }
                        spr80M_Sheet1.Cells[m, 2].Text = Conversions.ToString(json.Section80MAmnt);
                        m = checked((short)(m + 1));
                    }
                }

                // Section80PA is labelled "80P" and takes the next free row after all the sections
                // above, wherever i has reached.
                if (VB.Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA) > 0) {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80P"; sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA); sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80PA); i = checked(i + 1);
                }
            }
            // This call sits outside the null test, so the change handler runs even when no
            // ScheduleVIA was imported. It passes a null sender and null event args, so the
            // handler must not rely on either.
            sprDeduction_Change(null, null);
        }

        /// <summary>
        /// Appends each special-rate entry as one row of the income-chargeable grid, with the
        /// section code, rate, income and tax in columns 0 to 3. The shared cursor j is reset
        /// before the null test, so it stays 0 when the schedule is absent.
        /// </summary>
        private void ImportScheduleSI(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            j = 0;
            if (!VB.Information.IsNothing(ITR6.ScheduleSI))
            {
                foreach (ITRJSon.SplCodeRateTaxJSon json in ITR6.ScheduleSI.SplCodeRateTax)
                {
                    // The grid grows by one row only when j reaches RowCount, so a short grid ends
                    // with exactly enough rows. Rows already beyond the imported entries are kept
                    // as they were.
                    if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                    {
                        sprIncChargebleIT3_Sheet1.RowCount = checked(sprIncChargebleIT3_Sheet1.RowCount + 1);
                    }

                    sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = json.SecCode;
                    // The percentage is stored as a fraction, so a rate of 30 is written as 0.3.
                    sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(json.SplRatePercent / 100.0);
                    sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(json.SplRateInc);
                    sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(json.SplRateIncTax);
                    j = checked(j + 1);
                }

            }
        }

    }
}
