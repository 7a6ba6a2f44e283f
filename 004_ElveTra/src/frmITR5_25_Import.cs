/*
 * Loads a deserialized ITR-5 JSON object into this form's controls. ImportScheduleVIA writes the
 * Chapter VI-A deductions into the sprDeduction grid and then runs its change handler.
 * ImportScheduleAMT_AMTC fills the AMT text boxes and the AMTC credit grid, with each figure
 * placed at a fixed cell. Both methods only write to the screen and never change the JSON object.
 * ImportScheduleVIA also relies on the form-level counter i, which it resets before use.
 */
#pragma warning disable 0168
#pragma warning disable 0219
using System.Windows.Forms;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;
using BriteRex.API21;
using FarPoint.Win.Spread;
using Microsoft.Win32;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Checks a fixed series of 14 sections in a fixed order and writes one packed row for each
        /// section whose user-claimed amount is positive, starting at row 0 so no blank rows appear
        /// between entries. Column 0 holds the section label, column 1 the user-claimed amount and
        /// column 2 the matching DeductUndChapVIA amount. For example, if only Section80G = 5000
        /// and Section80IB = 2000 are positive, row 0 becomes 80G and row 1 becomes 80IB.
        /// </summary>
        private void ImportScheduleVIA(ref ITR5Json ITR5)
        {
            // When ScheduleVIA is absent, the grid is left as it was, but the change handler at
            // the end still runs.
            if (!Information.IsNothing(ITR5.ScheduleVIA))
            {
                // At most 14 rows can be written below, so all of them fit within the 30 rows set
                // here.
                sprDeduction_Sheet1.RowCount = 30;
                // i is a form-level field, not a local. It is reset to 0 so this method always
                // starts writing at the top row.
                i = 0;

                // Conversion.Val turns the value into a double. A zero, negative or non-numeric
                // user amount gives 0 or less, so that section gets no row. Only the user figure
                // is tested, so column 2 is written even when its own amount is zero.
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80G.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGA.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGC.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80IA.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAB.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAC.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80IB.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80IBA.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80IC.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJA.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJAA.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0)
                {
                    // This row's label is written as the exact text LA_1A, without the 80 prefix
                    // that the other labels carry.
                    sprDeduction_Sheet1.Cells[i, 0].Text = "LA_1A";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA_1A.ToString();
                    i++;
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
                    sprDeduction_Sheet1.Cells[i, 1].Text = ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P.ToString();
                    sprDeduction_Sheet1.Cells[i, 2].Text = ITR5.ScheduleVIA.DeductUndChapVIA.Section80P.ToString();
                    i++;
                }
            }
            // Passing null sender and event args makes the grid's change logic run once on the
            // newly loaded rows rather than waiting for a user edit.
            sprDeduction_Change(null, null);
        }
        /// <summary>
        /// Fills the AMT text boxes from ScheduleAMT, then the AMTC grid from ScheduleAMTC. The
        /// grid uses fixed cells: rows 0 to 2 for summary figures, rows from 7 down for yearly
        /// details, and rows 21 to 24 for totals.
        /// </summary>
        private void ImportScheduleAMT_AMTC(ref ITR5Json ITR5)
        {
            if (!Information.IsNothing(ITR5.ScheduleAMT))
            {
                // The first field is passed through ToString directly, while the fields below go
                // through Conversion.Val first, which makes them show as plain numbers.
                txtTotalIncItem13.Text = ITR5.ScheduleAMT.TotalIncItem13.ToString();
                if (!Information.IsNothing(ITR5.ScheduleAMT.AdjustmentSec115JC))
                {
                    // Every pass writes to the same four text boxes, so with several entries only
                    // the last one's values remain. With an empty list, the boxes keep whatever
                    // they held before.
                    foreach (var schamtc in ITR5.ScheduleAMT.AdjustmentSec115JC)
                    {
                        txtDeductClaimSec6A.Text = Conversion.Val(schamtc.DeductClaimSec6A).ToString();
                        txtDeductClaimSec10AA.Text = Conversion.Val(schamtc.DeductClaimSec10AA).ToString();
                        txtDeductClaimSec35AD.Text = Conversion.Val(schamtc.DeductClaimSec35AD).ToString();
                        txtAMTTotal.Text = Conversion.Val(schamtc.Total).ToString();
                    }
                }
                txtAdjustedUnderSec115JC.Text = Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JC).ToString();
                txtAdjustedUnderSec115JCa.Text = Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JCIFSC).ToString();
                txtAdjustedUnderSec115JCb.Text = Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JCOther).ToString();
                txtTaxPayableUnderSec115JC.Text = Conversion.Val(ITR5.ScheduleAMT.TaxPayableUnderSec115JC).ToString();
            }
            // Column 5 of rows 0 to 2 receives the tax under 115JC, the tax under other provisions
            // and the credit available. These cells are written whether or not ScheduleAMT was
            // present.
            sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversion.Val(ITR5.ScheduleAMTC.TaxSection115JC).ToString();
            sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversion.Val(ITR5.ScheduleAMTC.TaxOthProvisions).ToString();
            sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversion.Val(ITR5.ScheduleAMTC.AmtTaxCreditAvailable).ToString();

            // j is the grid row for the next yearly detail line and starts at 7. Rows 7 through 20
            // lie above the total rows at 21, which leaves room for 14 detail lines.
            short j = 7;
            if (!Information.IsNothing(ITR5.ScheduleAMTC.ScheduleAMTCDtls))
            {
                // Each entry writes columns 0, 1, 2, 4 and 5 of its own row. Column 3 is not
                // written by this loop.
                foreach (var schamtc in ITR5.ScheduleAMTC.ScheduleAMTCDtls)
                {
                    sprSchAMTC_Sheet1.Cells[j, 0].Text = schamtc.AssYr;
                    sprSchAMTC_Sheet1.Cells[j, 1].Text = schamtc.AmtCreditFwd.ToString();
                    sprSchAMTC_Sheet1.Cells[j, 2].Text = schamtc.AmtCreditSetOfEy.ToString();
                    sprSchAMTC_Sheet1.Cells[j, 4].Text = schamtc.AmtCreditUtilized.ToString();
                    sprSchAMTC_Sheet1.Cells[j, 5].Text = schamtc.BalAmtCreditCarryFwd.ToString();
                    j++;
                }
            }
            // Row 21 holds the current-year figures in columns 1, 3 and 5. Row 22 holds the column
            // totals in columns 1 to 5.
            sprSchAMTC_Sheet1.Cells[21, 1].Text = ITR5.ScheduleAMTC.CurrYrAmtCreditFwd.ToString();
            sprSchAMTC_Sheet1.Cells[21, 3].Text = ITR5.ScheduleAMTC.CurrYrCreditBalBF.ToString();
            sprSchAMTC_Sheet1.Cells[21, 5].Text = ITR5.ScheduleAMTC.CurrYrCreditCarryFwd.ToString();
            sprSchAMTC_Sheet1.Cells[22, 1].Text = ITR5.ScheduleAMTC.TotAMTGross.ToString();
            sprSchAMTC_Sheet1.Cells[22, 2].Text = ITR5.ScheduleAMTC.TotSetOffEys.ToString();
            sprSchAMTC_Sheet1.Cells[22, 3].Text = ITR5.ScheduleAMTC.TotBalBF.ToString();
            sprSchAMTC_Sheet1.Cells[22, 4].Text = ITR5.ScheduleAMTC.TotAmtCreditUtilisedCY.ToString();
            sprSchAMTC_Sheet1.Cells[22, 5].Text = ITR5.ScheduleAMTC.TotBalAMTCreditCF.ToString();
            // Rows 23 and 24 each carry a single figure in column 5, in the same column as the
            // summary values at the top.
            sprSchAMTC_Sheet1.Cells[23, 5].Text = ITR5.ScheduleAMTC.TaxSection115JD.ToString();
            sprSchAMTC_Sheet1.Cells[24, 5].Text = ITR5.ScheduleAMTC.AmtLiabilityAvailable.ToString();
        }
    }
}
