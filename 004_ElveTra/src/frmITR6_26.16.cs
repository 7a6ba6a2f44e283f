/*
 * Copies sections of a deserialized ITR6 return into the form's Spread sheets: the 80-IC
 * north-east grid, the Chapter VI-A deduction list with its 80M detail grid, and the special-rate
 * income grid. Each method receives the parsed ITR6 object by reference, reads it without changing
 * it, and skips a section when that section object is null. Amounts go in through Conversion.Val,
 * which yields a double, or through Conversions.ToString for text cells. The row counters i and j
 * are form-level fields that each method resets before use. Cells are overwritten in place, and
 * the methods never clear a sheet first.
 */
using System.Runtime.CompilerServices;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Net.Mime;
using System.Windows.Forms.VisualStyles;
using System.Drawing.Printing;
using BriteRex.API21;


namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Fills column 3 of the 80-IC sheet using a fixed row per state. Sikkim is row 0, Assam
        /// through Tripura are rows 4 to 10, the north-east total is row 11 and the schedule total
        /// is row 12.
        /// </summary>
        private void ImportSchedule80_IC(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
		{
            ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson objsch80DeductAmtDtlsJson;
            // When Schedule80_IC is null, nothing is written, so the sheet keeps any values it
            // already had.
            if (!Information.IsNothing(ITR6.Schedule80_IC))
			{
				// Every item in a state's list is written to that state's single cell, so only the
				// last item's amount remains. For a list of 100 and 250, the cell ends up holding
				// 250.
				foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
				{
					objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
					spr80ICIE_Sheet1.Cells[4, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
				}
                foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
				{
					objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
					spr80ICIE_Sheet1.Cells[5, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
				}
                foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
				{
					objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
					spr80ICIE_Sheet1.Cells[6, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
				}
                foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
				{
					objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
					spr80ICIE_Sheet1.Cells[7, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
				}
                foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
				{
					objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
					spr80ICIE_Sheet1.Cells[8, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
				}
                foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
				{
					objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
					spr80ICIE_Sheet1.Cells[9, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
				}
                foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
				{
					objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
					spr80ICIE_Sheet1.Cells[10, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
				}
				// Sikkim is the only state whose object is null-checked before its list is read,
				// and its amount goes to row 0 rather than next to the other states.
				if (!Information.IsNothing(ITR6.Schedule80_IC.DeductInNorthEast.Sikkim_Und))
				{
					foreach (ITR6_26MainJson.ITRJSon.Schedule80_ICJSon.Sch80DeductAmtDtlsJson tempLoopVar_objsch80DeductAmtDtlsJson in ITR6.Schedule80_IC.DeductInNorthEast.Sikkim_Und.Sch80DeductAmtDtls)
					{
						objsch80DeductAmtDtlsJson = tempLoopVar_objsch80DeductAmtDtlsJson;
						spr80ICIE_Sheet1.Cells[0, 3].Value = Conversion.Val(objsch80DeductAmtDtlsJson.DeductAmountSec80);
					}
				}
                // The totals are copied from the JSON as they are, not summed from the rows above,
                // so they can differ from the sum of the state cells.
                spr80ICIE_Sheet1.Cells[11, 3].Value = Conversion.Val(ITR6.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast);
				spr80ICIE_Sheet1.Cells[12, 3].Value = Conversion.Val(ITR6.Schedule80_IC.TotSchedule80_IC);
			}
		}
		/// <summary>
		/// Builds a compact list on the deduction sheet. Each section whose user-entered amount is
		/// positive gets the next free row, holding the label in column 0, the user amount in
		/// column 1 and the DeductUndChapVIA amount in column 2. The 80M details go to their own
		/// sheet.
		/// </summary>
		private void ImportScheduleVIA(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (!Information.IsNothing(ITR6.ScheduleVIA))
			{
				// Thirty rows are set before filling. The fourteen labelled sections below fit
				// within that count.
				sprDeduction_Sheet1.RowCount = 30;
				// i is the form-level cursor for the next free deduction row. It is reset only
				// when ScheduleVIA is present.
				i = 0;
                // Conversion.Val turns the value into a double, so a zero or non-positive amount
                // adds no row. With only 80G = 5000 and 80IA = 2000 set, 80G lands in row 0 and
                // 80IA in row 1, and no rows are left empty between them.
                if(Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G)>0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    // Column 2 is taken from DeductUndChapVIA, a separate object from
                    // UsrDeductUndChapVIA, and that object is never null-checked here.
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80G);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0)
				{
					// The JSON field Section80LA is shown under the label "80LA(1)", and
					// Section80LA_1A under "80LA(1A)".
					sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1)";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA);
					i = checked(i + 1);
				}
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA(1A)";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M) > 0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80M";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80M);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80M);
					i = checked(i + 1);
				}

                // The 80M detail list is loaded whenever it exists, even if the 80M amount above
                // was zero and got no row.
                if (!Information.IsNothing(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls))
                {
                    // This local short j hides the form-level j and counts rows on the 80M sheet
                    // only.
                    short j = 0;
                    foreach (ITR6_26MainJson.ITRJSon.ScheduleVIAJSon.UsrDeductUndChapVIAJSon.Section80MDtlsJson obj80MDJson in ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80MDtls)
                    {
                        // The row count grows once j reaches the second-to-last row, so one row
                        // always stays free at the end. With RowCount 3, writing the item at j = 2
                        // raises the count to 4.
                        if (j >= spr80M_Sheet1.RowCount - 1)
                        {
                            this.spr80M_Sheet1.RowCount = checked(this.spr80M_Sheet1.RowCount + 1);
                        }
                        this.spr80M_Sheet1.Cells[(int)j, 0].Value = obj80MDJson.Section80MType;
                        // A date that does not parse leaves column 1 untouched. A valid date is
                        // rewritten as dd/MM/yyyy.
                        if (Information.IsDate(obj80MDJson.Section80MDate))
                        {
                            this.spr80M_Sheet1.Cells[(int)j, 1].Text = Conversions.ToDate(obj80MDJson.Section80MDate).ToString("dd/MM/yyyy");
                        }
                        this.spr80M_Sheet1.Cells[(int)j, 2].Text = Conversions.ToString(obj80MDJson.Section80MAmnt);
                        j = checked((short)(j + 1));
                    }
                }

                // Section80PA is written under the label "80P". Because it runs after the 80M
                // block, its row follows 80M in the list.
                if (Conversion.Val(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA) > 0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleVIA.UsrDeductUndChapVIA.Section80PA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR6.ScheduleVIA.DeductUndChapVIA.Section80PA);
					i = checked(i + 1);
				}

			}
			// The change handler is called with null sender and arguments even when ScheduleVIA is
			// null, so whatever it does runs after every import.
			sprDeduction_Change(null, null);
		}
		/// <summary>
		/// Copies each special-rate entry with positive income into the next row of the income
		/// sheet. Column 0 gets the section code, column 1 the rate as a fraction, and columns 2
		/// and 3 the income and the tax.
		/// </summary>
		private void ImportScheduleSI(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// The form-level j is reset here, before the null check, so it is 0 even when
			// ScheduleSI is absent.
			j = 0;
            if(!Information.IsNothing(ITR6.ScheduleSI))
            {
                foreach (ITR6_26MainJson.ITRJSon.SplCodeRateTaxJSon objSplCodeRateTaxJSon in ITR6.ScheduleSI.SplCodeRateTax)
                {
                    // Entries with zero income are skipped without using a row, so the rows stay
                    // packed.
                    if (objSplCodeRateTaxJSon.SplRateInc > 0L)
                    {
                        // Unlike the 80M sheet, this sheet grows only when j equals RowCount, so
                        // no spare row is kept. With RowCount 2, the third qualifying entry raises
                        // it to 3.
                        if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                        {
                            this.sprIncChargebleIT3_Sheet1.RowCount = checked(this.sprIncChargebleIT3_Sheet1.RowCount + 1);
                        }
                        sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = objSplCodeRateTaxJSon.SecCode;
                        // The percentage is divided by 100 before it becomes text, so a rate of 30
                        // is stored as "0.3".
                        sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(objSplCodeRateTaxJSon.SplRatePercent / 100.0);
                        sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(objSplCodeRateTaxJSon.SplRateInc);
                        sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(objSplCodeRateTaxJSon.SplRateIncTax);
                        j = checked(j + 1);
                    }
                }
            }
           
		}

	}
}
