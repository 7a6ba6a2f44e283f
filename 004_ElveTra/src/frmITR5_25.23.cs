/*
 * Fills two FarPoint Spread grids on the ITR-5 form, and a set of total fields, from an imported
 * ITR5 JSON object. The method first walks the ScheduleFSI entries and writes one row for each
 * income category present in an entry. It then walks the ScheduleTR1 entries, writing one row
 * each, and copies the relief totals into text boxes. Finally it calls the TR grid's change
 * handler. Each grid is filled from row 0 by a cursor that grows the sheet on demand.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// ITR5 is only read here; it is never reassigned. Both sections are optional: when
        /// ScheduleFSI is null, or ScheduleTR1 or its ScheduleTR list is null, that grid and its
        /// fields are left as they are.
        /// </summary>
        private void ImportScheduleFSI_TR(ref ITR5Json ITR5)
        {
            // One row cursor is shared by all FSI entries, so rows from successive entries stack
            // with no gaps. It is reset to 0 before the TR grid is filled.
            short i = 0;
            string strCountryName, strCountryCodeExcludingIndia = "", strTaxIdentificationNo;

            if (!Information.IsNothing(ITR5.ScheduleFSI))
            {
                foreach (ITR5Json.ScheduleFSIJson.ScheduleFSIDtlsJson objScheduleFSIDtlsJson in ITR5.ScheduleFSI.ScheduleFSIDtls)
                {
                    // Per-entry guard that adds a row once the cursor reaches the end of the
                    // sheet. The category blocks below apply their own stricter check.
                    if (i >= sprITR2SchdFSI_Sheet1.RowCount)
                        sprITR2SchdFSI_Sheet1.RowCount += 1;
                    // Country, code and TIN are held in locals so every category row of this entry
                    // repeats them. An entry with no category present writes no row at all.
                    strCountryName = objScheduleFSIDtlsJson.CountryName;
                    strCountryCodeExcludingIndia = objScheduleFSIDtlsJson.CountryCodeExcludingIndia;
                    strTaxIdentificationNo = objScheduleFSIDtlsJson.TaxIdentificationNo;

                    if (!Information.IsNothing(objScheduleFSIDtlsJson.IncFromHP))
                    {
                        // Comparing against RowCount - 1 keeps one spare row below each written
                        // row. Example: with RowCount 1 and i 0, 0 >= 0 so the sheet grows to 2,
                        // row 0 is filled and i becomes 1. The next block then sees 1 >= 1 and
                        // grows the sheet to 3.
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
                        // Column 3 holds the category label. Columns 4 to 7 take the four amounts
                        // through Conversions.ToString, and column 8 takes the relief string
                        // unchanged.
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objScheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A;
                        // Advancing after each written row keeps the next category or entry from
                        // overwriting it.
                        i = (short)(i + 1);
                    }
                    // The remaining blocks repeat the house-property layout in a fixed order:
                    // business, capital gain, other sources. An entry with all four categories
                    // therefore yields four consecutive rows in that order.
                    if (!Information.IsNothing(objScheduleFSIDtlsJson.IncFromBusiness))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Business or Profession";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromBusiness.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromBusiness.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromBusiness.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncFromBusiness.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objScheduleFSIDtlsJson.IncFromBusiness.DTAAReliefUs90or90A;
                        i = (short)(i + 1);
                    }
                    if (!Information.IsNothing(objScheduleFSIDtlsJson.IncCapGain))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objScheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A;
                        i = (short)(i + 1);
                    }
                    if (!Information.IsNothing(objScheduleFSIDtlsJson.IncOthSrc))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCodeExcludingIndia;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objScheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objScheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A;
                        i = (short)(i + 1);
                    }
                }
            }

            i = 0;
            // The wrapper and its list must both be non-null. The totals below are filled only in
            // that case.
            if (!Information.IsNothing(ITR5.ScheduleTR1) && !Information.IsNothing(ITR5.ScheduleTR1.ScheduleTR))
            {
                foreach (ITR5Json.ScheduleTR1Json.ScheduleTRJson objScheduleTRJson in ITR5.ScheduleTR1.ScheduleTR)
                {
                    // Unlike the FSI grid, this grid grows only when the cursor equals RowCount,
                    // so no spare row is kept.
                    if (i >= sprITR2SchdTR_Sheet1.RowCount)
                        sprITR2SchdTR_Sheet1.RowCount += 1;
                    sprITR2SchdTR_Sheet1.Cells[i, 0].Text = objScheduleTRJson.CountryName;
                    sprITR2SchdTR_Sheet1.Cells[i, 1].Text = objScheduleTRJson.CountryCodeExcludingIndia;
                    sprITR2SchdTR_Sheet1.Cells[i, 2].Text = objScheduleTRJson.TaxIdentificationNo;
                    // Only the two amounts pass through Conversions.ToString; the relief section
                    // in column 5 is copied as text.
                    sprITR2SchdTR_Sheet1.Cells[i, 3].Text = Conversions.ToString(objScheduleTRJson.TaxPaidOutsideIndia);
                    sprITR2SchdTR_Sheet1.Cells[i, 4].Text = Conversions.ToString(objScheduleTRJson.TaxReliefOutsideIndia);
                    sprITR2SchdTR_Sheet1.Cells[i, 5].Text = objScheduleTRJson.ReliefClaimedUsSection;
                    i = (short)(i + 1);
                }
                // Conversion.Val reads the leading numeric part of each value and yields 0 when
                // there is none. Each field therefore shows a number, not the raw JSON text.
                txtTotTaxOnFSI.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TotalTaxOutsideIndia));
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TotalTaxReliefOutsideIndia));
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxReliefOutsideIndiaDTAA));
                txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));
                cboTR.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxPaidOutsideIndFlg));
                txtTotalTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.AmtTaxRefunded));
                txtTaxReliefAY.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.AssmtYrTaxRelief));
            }
            // The handler is called directly, not through an event, with null sender and
            // arguments. It runs even when schedule TR was absent, after both grids have been
            // loaded.
            sprITR2SchdTR_Change(null, null);
        }
    }
}
