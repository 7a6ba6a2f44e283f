/*
 * Copies foreign-source income and foreign tax relief data from an ITR5 JSON object into two
 * spreadsheet grids and several text fields on the form. The FSI part turns each country entry
 * into one grid row per income head that is present, repeating that country's name, code and TIN
 * on each of its rows. The TR part writes one row per relief entry and then fills the total
 * fields. Rows are added as needed, and cells are not cleared first, so rows past the last one
 * written keep their earlier content. The TR grid's change handler is run last, after both grids
 * are filled.
 */
#pragma warning disable CS0108

using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR5_26MainJson;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {

        /// <summary>
        /// ITR5 is passed by reference but is only read here, never reassigned or modified.
        /// </summary>
        private void ImportScheduleFSI_TR(ref ITR5Json ITR5)
        {
            // In this checked block, incrementing the short row counter past 32767 throws
            // OverflowException instead of wrapping to a negative row index.
            checked
            {
                // i is the next row to write in the FSI grid. It carries across countries, so rows
                // from all countries follow one another with no gaps.
                short i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFSI))
                {
                    foreach (ITR5Json.ScheduleFSIJson.ScheduleFSIDtlsJson fsi in ITR5.ScheduleFSI.ScheduleFSIDtls)
                    {
                        // This grows the grid only when i has reached RowCount. The checks inside
                        // each head block use RowCount - 1, so they keep one spare row past the
                        // row being written. For example, with RowCount 3 and i 2, this check is
                        // false, the first head check adds a fourth row, and row 2 is then
                        // written.
                        if (i >= sprITR2SchdFSI_Sheet1.RowCount)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        }

                        // These three values are read once per country and written into every head
                        // row for that country.
                        string CountryName = fsi.CountryName;
                        string CodeISO = fsi.CountryCodeExcludingIndia;
                        string TIN = fsi.TaxIdentificationNo;
                        if (!Information.IsNothing(fsi.IncFromHP))
                        {
                            if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                            {
                                sprITR2SchdFSI_Sheet1.RowCount += 1;
                            }
                            sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                            sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CodeISO;
                            sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TIN;
                            sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "House Property";
                            // Columns 4 to 7 take the four amounts as strings. Column 8 takes the
                            // relief section text unchanged.
                            sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(fsi.IncFromHP.IncFrmOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(fsi.IncFromHP.TaxPaidOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(fsi.IncFromHP.TaxPayableinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(fsi.IncFromHP.TaxReliefinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = fsi.IncFromHP.DTAAReliefUs90or90A;
                            i = (short)(i + 1);
                        }
                        // This block has the same column layout as the house property block; only
                        // the label in column 3 differs. Each block moves i on by one, so a
                        // country with all four heads fills four rows in a row.
                        if (!Information.IsNothing(fsi.IncFromBusiness))
                        {
                            if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                            {
                                sprITR2SchdFSI_Sheet1.RowCount += 1;
                            }

                            sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                            sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CodeISO;
                            sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TIN;
                            sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Business or Profession";
                            sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(fsi.IncFromBusiness.IncFrmOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(fsi.IncFromBusiness.TaxPaidOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(fsi.IncFromBusiness.TaxPayableinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(fsi.IncFromBusiness.TaxReliefinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = fsi.IncFromBusiness.DTAAReliefUs90or90A;
                            i = (short)(i + 1);
                        }
                        // Capital gain rows follow the house property and business rows of the
                        // same country, in this fixed order.
                        if (!Information.IsNothing(fsi.IncCapGain))
                        {
                            if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                            {
                                sprITR2SchdFSI_Sheet1.RowCount += 1;
                            }

                            sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                            sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CodeISO;
                            sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TIN;
                            sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Capital Gain";
                            sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(fsi.IncCapGain.IncFrmOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(fsi.IncCapGain.TaxPaidOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(fsi.IncCapGain.TaxPayableinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(fsi.IncCapGain.TaxReliefinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = fsi.IncCapGain.DTAAReliefUs90or90A;
                            i = (short)(i + 1);
                        }
                        // Other sources is always the last head written for a country.
                        if (!Information.IsNothing(fsi.IncOthSrc))
                        {
                            if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                            {
                                sprITR2SchdFSI_Sheet1.RowCount += 1;
                            }

                            sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                            sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CodeISO;
                            sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TIN;
                            sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Other Sources";
                            sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(fsi.IncOthSrc.IncFrmOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(fsi.IncOthSrc.TaxPaidOutsideInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(fsi.IncOthSrc.TaxPayableinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(fsi.IncOthSrc.TaxReliefinInd);
                            sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = fsi.IncOthSrc.DTAAReliefUs90or90A;
                            i = (short)(i + 1);
                        }
                    }
                }

                // The TR grid is filled from row 0, no matter how many FSI rows were written.
                i = 0;
                // If either ScheduleTR1 or its list is missing, no TR rows are written and the
                // total fields keep their earlier values.
                if (!(ITR5.ScheduleTR1 == null))
                {


                    if (!Information.IsNothing(ITR5.ScheduleTR1.ScheduleTR))
                    {
                        foreach (ITR5Json.ScheduleTR1Json.ScheduleTRJson tr in ITR5.ScheduleTR1.ScheduleTR)
                        {
                            // Unlike the FSI grid, this grid grows only when i reaches RowCount,
                            // so no spare row is kept. For example, 2 entries in a 1-row grid end
                            // with RowCount 2.
                            if (i >= sprITR2SchdTR_Sheet1.RowCount)
                            {
                                sprITR2SchdTR_Sheet1.RowCount += 1;
                            }

                            sprITR2SchdTR_Sheet1.Cells[i, 0].Text = tr.CountryName;
                            sprITR2SchdTR_Sheet1.Cells[i, 1].Text = tr.CountryCodeExcludingIndia;
                            sprITR2SchdTR_Sheet1.Cells[i, 2].Text = tr.TaxIdentificationNo;
                            sprITR2SchdTR_Sheet1.Cells[i, 3].Text = Conversions.ToString(tr.TaxPaidOutsideIndia);
                            sprITR2SchdTR_Sheet1.Cells[i, 4].Text = Conversions.ToString(tr.TaxReliefOutsideIndia);
                            sprITR2SchdTR_Sheet1.Cells[i, 5].Text = tr.ReliefClaimedUsSection;

                            i = (short)(i + 1);
                        }
                        // Conversion.Val turns each value into a double before it becomes text, so
                        // a value with no leading number shows as 0.
                        txtTotTaxOnFSI.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TotalTaxOutsideIndia));
                        txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TotalTaxReliefOutsideIndia));
                        txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxReliefOutsideIndiaDTAA));
                        txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));
                        cboTR.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxPaidOutsideIndFlg));
                        // Refund and relief-year amounts go through the same Val conversion, so
                        // empty values show as 0 rather than a blank.
                        txtTotalTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.AmtTaxRefunded));
                        txtTaxReliefAY.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.AssmtYrTaxRelief));
                    }
                }

                // The handler is called with null for both sender and event args. It sits outside
                // the null checks, so it runs even when the JSON has no TR schedule.
                sprITR2SchdTR_Change(null, null);
            }
        }
    }
}
