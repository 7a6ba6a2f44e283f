/*
 * Copies two schedules from a parsed ITR5 return object into this form's controls.
 * ImportScheduleVIA writes one deduction-grid row for each Chapter VI-A section whose user-claimed
 * amount is positive, then runs the grid's change handler. ImportScheduleAMT_AMTC fills the AMT
 * text boxes and the AMTC grid. In that grid the per-year credit rows start at row 7 and the
 * totals sit in fixed rows 20 to 23. Both methods take the return by ref but only read from it.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Rows are filled from the top with no gaps, so a section's row equals the number of
        /// earlier sections that qualified. For example, if only 80G and 80IA have positive user
        /// amounts, 80G lands in row 0 and 80IA in row 1.
        /// </summary>
        private void ImportScheduleVIA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // When ScheduleVIA is null the grid is left as it is, but the change handler below
            // still runs.
            if (!Information.IsNothing((object)ITR5.ScheduleVIA))
            {
                // Thirty rows is more than enough for the fourteen sections checked below.
                sprDeduction_Sheet1.RowCount = 30;
                // i is a form-level field, not a local, so it is reset here before it is used as
                // the next free row index.
                i = 0;
                // Conversion.Val reads the leading numeric part of the value and yields 0 for
                // blank or non-numeric text. Zero, blank or negative user amounts therefore add no
                // row. Only the user amount is tested, so a section with a computed amount but no
                // user amount is not shown. Column 0 holds the section label, column 1 the
                // UsrDeductUndChapVIA value and column 2 the matching DeductUndChapVIA value.
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80G);
                    // The checked increment throws on overflow, although fourteen sections can
                    // never approach that limit.
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAC);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA);
                    i = checked(i + 1);
                }
                // The label written for this section is "LA_1A" exactly as it appears below.
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "LA_1A";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
                    i = checked(i + 1);
                }
                if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P) > 0.0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80P);
                    i = checked(i + 1);
                }
            }
            // The handler is called with a null sender and null event arguments, so it must not
            // depend on either. It runs whether or not ScheduleVIA was present.
            sprDeduction_Change((object)null, (FarPoint.Win.Spread.ChangeEventArgs)null);
        }

        /// <summary>
        /// Fills the AMT text boxes only when ScheduleAMT exists. It then always reads
        /// ScheduleAMTC, so the caller must supply a return where ScheduleAMTC is not null.
        /// </summary>
        private void ImportScheduleAMT_AMTC(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            if (!Information.IsNothing((object)ITR5.ScheduleAMT))
            {
                // Unlike the fields below, this value is converted directly without
                // Conversion.Val, so its text is shown as stored.
                txtTotalIncItem13.Text = Conversions.ToString(ITR5.ScheduleAMT.TotalIncItem13);
                if (!Information.IsNothing((object)ITR5.ScheduleAMT.AdjustmentSec115JC))
                {
                    // Every pass writes the same four text boxes. With several entries, only the
                    // values of the last one remain. An empty collection leaves the boxes
                    // unchanged.
                    foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleAMTJson.AdjustmentSec115JCJson secAdjCAmt in ITR5.ScheduleAMT.AdjustmentSec115JC)
                    {
                        // Passing the value through Val and back to a string turns blank or
                        // non-numeric input into "0".
                        txtDeductClaimSec6A.Text = Conversions.ToString(Conversion.Val((object)secAdjCAmt.DeductClaimSec6A));
                        txtDeductClaimSec10AA.Text = Conversions.ToString(Conversion.Val((object)secAdjCAmt.DeductClaimSec10AA));
                        txtDeductClaimSec35AD.Text = Conversions.ToString(Conversion.Val((object)secAdjCAmt.DeductClaimSec35AD));
                        txtAMTTotal.Text = Conversions.ToString(Conversion.Val((object)secAdjCAmt.Total));
                    }
                }
                // These three adjusted amounts and the tax payable are written even when
                // AdjustmentSec115JC is null.
                txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.AdjustedUnderSec115JC));
                txtAdjustedUnderSec115JCa.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.AdjustedUnderSec115JCIFSC));
                txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.AdjustedUnderSec115JCOther));
                txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.TaxPayableUnderSec115JC));
            }
            // Rows 0 to 2 of column 5 hold the three header amounts of the credit computation.
            sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMTC.TaxSection115JC));
            sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMTC.TaxOthProvisions));
            sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMTC.AmtTaxCreditAvailable));
            // Detail rows begin at row 7. For example, three year entries fill rows 7, 8 and 9.
            // Column 3 is not written for detail rows.
            short rowNo = 7;
            if (!Information.IsNothing((object)ITR5.ScheduleAMTC.ScheduleAMTCDtls))
            {
                foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleAMTCJson.ScheduleAMTCDtlsJson typScheduleAMTCDtls in ITR5.ScheduleAMTC.ScheduleAMTCDtls)
                {
                    // AssYr is assigned as text directly, while the amount fields go through
                    // Conversions.ToString.
                    sprSchAMTC_Sheet1.Cells[(int)rowNo, 0].Text = typScheduleAMTCDtls.AssYr;
                    sprSchAMTC_Sheet1.Cells[(int)rowNo, 1].Text = Conversions.ToString(typScheduleAMTCDtls.AmtCreditFwd);
                    sprSchAMTC_Sheet1.Cells[(int)rowNo, 2].Text = Conversions.ToString(typScheduleAMTCDtls.AmtCreditSetOfEy);
                    sprSchAMTC_Sheet1.Cells[(int)rowNo, 4].Text = Conversions.ToString(typScheduleAMTCDtls.AmtCreditUtilized);
                    sprSchAMTC_Sheet1.Cells[(int)rowNo, 5].Text = Conversions.ToString(typScheduleAMTCDtls.BalAmtCreditCarryFwd);
                    // rowNo is a short, so the checked cast throws if the count ever passes the
                    // short range.
                    rowNo = checked((short)((int)rowNo + 1));
                }
            }
            // Totals are written to fixed rows whatever the number of detail rows. Rows 7 to 19
            // leave room for thirteen year entries before reaching this row.
            sprSchAMTC_Sheet1.Cells[20, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrAmtCreditFwd);
            sprSchAMTC_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrCreditCarryFwd);
            // Row 21 carries the column totals: gross in column 1, set-off in column 2,
            // brought-forward balance in column 3, amount used this year in column 4 and balance
            // carried forward in column 5.
            sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAMTGross);
            sprSchAMTC_Sheet1.Cells[21, 2].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotSetOffEys);
            sprSchAMTC_Sheet1.Cells[21, 3].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalBF);
            sprSchAMTC_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAmtCreditUtilisedCY);
            sprSchAMTC_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalAMTCreditCF);
            // Rows 22 and 23 use only column 5, the same column as the header amounts in rows 0 to
            // 2.
            sprSchAMTC_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TaxSection115JD);
            sprSchAMTC_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.AmtLiabilityAvailable);
        }
    }
}
