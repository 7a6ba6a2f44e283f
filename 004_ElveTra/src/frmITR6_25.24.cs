/*
 * Copies deduction and special-rate schedules from a deserialized ITR6JSon object into FarPoint
 * Spread sheets on the form. Each Import method takes the root object by ref, skips its schedule
 * when that branch is null, and writes amounts into fixed cells or into rows that are filled one
 * after another. Text amounts pass through Conversion.Val, which reads the leading numeric part of
 * a string. The methods share the form's counters i and j, and each one resets the counter it uses
 * before starting. ImportScheduleVIA ends by calling the sprDeduction_Change handler, so the
 * deduction grid can react to the rows just filled.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using ElveTra.My;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleVIAJSon.UsrDeductUndChapVIAJSon;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills rows 0 to 2 of the 80-IA sheet from three detail lists and row 3 from the
        /// schedule's total. It does nothing when Schedule80_IA is absent.
        /// </summary>
        private void ImportSchedule80_IA(ref ITR6JSon ITR6)
        {
            if (!ReferenceEquals(ITR6.Schedule80_IA, null))
            {
                // i tracks whether an entry has been seen. The first detail entry goes to column
                // 2, and every later entry overwrites column 3. With three entries, column 3 ends
                // up holding the third amount.
                i = 0;
                // DeductUs80_IA_4_i and its list are read without a null check, so they have to be
                // present whenever Schedule80_IA is.
                foreach (var var in ITR6.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
                {
                    if (i == 0)
                    {
                        sprSch80IA_Sheet1.Cells[0, 2].Value = Conversion.Val(var.DeductAmountSec80);
                        i += 1;
                    }
                    else
                    {
                        sprSch80IA_Sheet1.Cells[0, 3].Value = Conversion.Val(var.DeductAmountSec80);
                    }
                }

                i = 0;
                // Same first-entry and later-entries split as above, writing to row 1 from
                // DeductUs80_IA_4_iv.
                foreach (var var in ITR6.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
                {
                    if (i == 0)
                    {
                        sprSch80IA_Sheet1.Cells[1, 2].Value = Conversion.Val(var.DeductAmountSec80);
                        i += 1;
                    }
                    else
                    {
                        sprSch80IA_Sheet1.Cells[1, 3].Value = Conversion.Val(var.DeductAmountSec80);
                    }
                }

                i = 0;
                // DeductUs80_IA_4_v is optional. When it is null, row 2 keeps whatever it already
                // held.
                if (!(ReferenceEquals(ITR6.Schedule80_IA.DeductUs80_IA_4_v, null)))
                {
                    foreach (var var in ITR6.Schedule80_IA.DeductUs80_IA_4_v.Sch80DeductAmtDtls)
                    {
                        if (i == 0)
                        {
                            sprSch80IA_Sheet1.Cells[2, 2].Value = Conversion.Val(var.DeductAmountSec80);
                            i += 1;
                        }
                        else
                        {
                            sprSch80IA_Sheet1.Cells[2, 3].Value = Conversion.Val(var.DeductAmountSec80);
                        }
                    }

                    i = 0;
                }

                // The total is taken from the schedule as stored, not summed from the cells above.
                sprSch80IA_Sheet1.Cells[3, 2].Value = Conversion.Val(ITR6.Schedule80_IA.TotSchedule80_IA);
            }
        }

        /// <summary>
        /// Fills rows 1 to 5 of the 80-IB sheet. Each loop writes every entry into the same cell,
        /// so only the last entry's amount remains. For example, amounts 100 then 250 leave 250.
        /// </summary>
        private void ImportSchedule80_IB(ref ITR6JSon ITR6)
        {
            if (ReferenceEquals(ITR6.Schedule80_IB, null) == false)
            {
                // The mineral oil, housing and fruit/vegetable branches are read without null
                // checks. DeductFoodGrainUs80_IB_11A_Und is the only optional one here.
                foreach (var var in ITR6.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
                    sprSch80IB_Sheet1.Cells[1, 2].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
                    sprSch80IB_Sheet1.Cells[2, 2].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
                    sprSch80IB_Sheet1.Cells[3, 2].Value = Conversion.Val(var.DeductAmountSec80);
                if (!(ReferenceEquals(ITR6.Schedule80_IB, null)))
                {
                    if (!(ReferenceEquals(ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und, null)))
                    {
                        foreach (var var in ITR6.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
                            sprSch80IB_Sheet1.Cells[4, 2].Value = Conversion.Val(var.DeductAmountSec80);
                    }

                    // Row 5 holds the schedule's own total rather than a sum of rows 1 to 4.
                    sprSch80IB_Sheet1.Cells[5, 2].Value = Conversion.Val(ITR6.Schedule80_IB.TotSchedule80_IB);
                }
            }
        }

        /// <summary>
        /// Writes one north-east region amount per row into column 3 of the 80-IC/IE sheet. If a
        /// region's list has several entries, the last one wins.
        /// </summary>
        private void ImportSchedule80_IC(ref ITR6JSon ITR6)
        {
            if (!(ReferenceEquals(ITR6.Schedule80_IC, null)))
            {
                foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[4, 3].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[5, 3].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[6, 3].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[7, 3].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[8, 3].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[9, 3].Value = Conversion.Val(var.DeductAmountSec80);
                foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
                    spr80ICIE_Sheet1.Cells[10, 3].Value = Conversion.Val(var.DeductAmountSec80);
                // Sikkim_Und is optional. When present it fills row 0, above the other regions.
                if (!(ReferenceEquals(ITR6.Schedule80_IC.DeductInNorthEast.Sikkim_Und, null)))
                {
                    foreach (var var in ITR6.Schedule80_IC.DeductInNorthEast.Sikkim_Und.Sch80DeductAmtDtls)
                        spr80ICIE_Sheet1.Cells[0, 3].Value = Conversion.Val(var.DeductAmountSec80);
                }

                // Row 11 gets the north-east subtotal and row 12 the schedule total, both copied
                // as stored.
                spr80ICIE_Sheet1.Cells[11, 3].Value = Conversion.Val(ITR6.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast);
                spr80ICIE_Sheet1.Cells[12, 3].Value = Conversion.Val(ITR6.Schedule80_IC.TotSchedule80_IC);
            }
        }


        /// <summary>
        /// Builds a compact list of Chapter VI-A deduction rows: section label in column 0, the
        /// claimed amount (UsrDeductUndChapVIA) in column 1, and the DeductUndChapVIA amount in
        /// column 2.
        /// </summary>
        private void ImportScheduleVIA(ref ITR6JSon ITR6)
        {
            if (!(ReferenceEquals(ITR6.ScheduleVIA, null)))
            {
                // The row count is set to 30 before writing. The section checks below can fill at
                // most 14 rows.
                sprDeduction_Sheet1.RowCount = 30;
                // i is the next free row. Only sections whose claimed amount is above zero take a
                // row, so the list has no gaps. For example, if only 80G and 80IB are positive,
                // 80G lands in row 0 and 80IB in row 1.
                i = 0;
                {
                    // The test uses the claimed (Usr) amount only. A section with a zero claim is
                    // skipped even if its DeductUndChapVIA amount is non-zero.
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80G);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IA);
                        i += 1;
                    }

                    // 80-IAB 
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0.0)
                    {
                        // Same pattern as the sections above: label, claimed amount,
                        // DeductUndChapVIA amount, then move to the next row.
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IB);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IC);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0.0)
                    {
                        // Section80LA is labelled "80LA(1)" so it can be told apart from the
                        // 80LA(1A) row written next.
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1)";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1A)";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
                        i += 1;
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M) > 0.0)
                    {
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80M";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80M);
                        i += 1;
                    }

                    // The 80M detail entries go to the separate spr80M sheet. They do not move i,
                    // so they leave no gap in the main deduction list.
                    if (!(ReferenceEquals(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls, null)))
                    {
                        short I = 0;
                        foreach (var var in ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls)
                        {
                            if (I >= spr80M_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argsender = spr80M_Sheet1;
                                FarPoint.Win.Spread.SheetView argsender1 = argsender;
                                // The checked addition throws OverflowException instead of
                                // wrapping if the row count is at int's maximum.
                                argsender.RowCount = checked(argsender1.RowCount + 1);
                            }

                            spr80M_Sheet1.Cells[I, 0].Value = var.Section80MType;
                            // The date cell is written only when Information.IsDate accepts the
                            // value, and it is then reformatted as dd/MM/yyyy. Otherwise the cell
                            // keeps its previous content.
                            if (Information.IsDate(var.Section80MDate))
                            {
                                spr80M_Sheet1.Cells[I, 1].Text = Conversions.ToDate(var.Section80MDate).ToString("dd/MM/yyyy");
                            }

                            spr80M_Sheet1.Cells[I, 2].Text = Conversions.ToString(var.Section80MAmnt);
                            I = checked((short)(I + 1));
                        }
                    }
                    if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA) > 0.0)
                    {
                        // The label reads "80P" although the value comes from the Section80PA
                        // properties.
                        sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
                        sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA);
                        sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80PA);
                        i += 1;
                    }
                }

            }


            // This call runs even when ScheduleVIA is null, and always after any rows are filled.
            // It passes null for both sender and event arguments.
            sprDeduction_Change(null, null);
        }

        /// <summary>
        /// Adds one row to the income-chargeable sheet for each special-rate entry with positive
        /// income. Entries with zero or negative income are skipped and leave no gap.
        /// </summary>
        private void ImportScheduleSI(ref ITR6JSon ITR6)
        {
            // j is reset before the null check, so it is 0 afterwards even when ScheduleSI is
            // absent.
            j = 0;
            if (!(ReferenceEquals(ITR6.ScheduleSI, null)))
            {
                foreach (var var in ITR6.ScheduleSI.SplCodeRateTax)
                {
                    if (var.SplRateInc > 0L)
                    {
                        // A row is added only when j equals the current row count. Unlike the 80M
                        // sheet, no spare row is kept, so the last written row is the sheet's last
                        // row.
                        if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprIncChargebleIT3_Sheet1;
                            FarPoint.Win.Spread.SheetView argsender1 = argsender;
                            argsender.RowCount = checked(argsender1.RowCount + 1);
                        }

                        sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = RuntimeHelpers.GetObjectValue(var.SecCode);
                        // The percentage is stored as a fraction. For example, a SplRatePercent of
                        // 30 gives 30 / 100d = 0.3 and the cell text "0.3".
                        sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(var.SplRatePercent / 100d);
                        sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(var.SplRateInc);
                        // Column 3 holds the tax on this income as given in the JSON; it is not
                        // computed from columns 1 and 2.
                        sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(var.SplRateIncTax);
                        j += 1;
                    }
                }
            }
        }
    }
}
