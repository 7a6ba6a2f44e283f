/*
 * Copies the foreign-source income and tax-relief schedules from a deserialized ITR5 JSON object
 * into two FarPoint Spread grids and several text boxes on the form. The one method first walks
 * the foreign income details and writes one grid row per country and income head. It then resets
 * its row counter and writes one row per tax-relief entry, followed by the relief totals. Both
 * grids grow one row at a time as needed, and rows are written from index 0 over whatever the
 * grids already hold. Finally the relief grid's change handler runs, after all rows are in place.
 */
using System.Xml.Serialization;
using Microsoft.Office.Interop;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using Newtonsoft.Json.Linq;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR5 is taken by ref but is only read here; the method never reassigns it or its
        /// members.
        /// </summary>
        private void ImportScheduleFSI_TR(ref ITR5Json ITR5)
        {
            // One counter serves both grids in turn. The checked short arithmetic throws
            // OverflowException past 32767 rows instead of wrapping to a negative index.
            short rowCount = 0;
            string countryName, countryCode, taxPayerIdentificationNo;

            // When ScheduleFSI is absent, the whole income grid is skipped, but the relief section
            // below still runs.
            if (ITR5.ScheduleFSI != null)
            {
                foreach (ITR5Json.ScheduleFSIJson.ScheduleFSIDtlsJson scheduleFSIDtls in ITR5.ScheduleFSI.ScheduleFSIDtls)
                {
                    // Makes sure the current index exists before any income head is looked at. If
                    // all four heads of an entry are null, a row may be added here but nothing is
                    // written and rowCount does not advance, so the next entry fills that same
                    // row.
                    if (rowCount >= sprITR2SchdFSI_Sheet1.RowCount)
                    {
                        sprITR2SchdFSI_Sheet1.RowCount++;
                    }

                    // The country fields are read once per entry and repeated on every row that
                    // entry produces. A country with both house property and other-source income
                    // therefore gives two rows with the same name, code and tax number.
                    countryName = scheduleFSIDtls.CountryName;
                    countryCode = scheduleFSIDtls.CountryCodeExcludingIndia;
                    taxPayerIdentificationNo = scheduleFSIDtls.TaxIdentificationNo;

                    if (scheduleFSIDtls.IncFromHP != null)
                    {
                        // This check keeps one spare row beyond the one being written. With
                        // RowCount 5 and rowCount 4, the test 4 >= 4 raises RowCount to 6, row 4
                        // is filled and rowCount becomes 5. The next head then sees 5 >= 5 and
                        // raises RowCount to 7 before filling row 5.
                        if (rowCount >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount++;
                        }
                        // The column index is the SchdFSI enum member cast to int, so the column
                        // each value lands in follows that enum's numbering.
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryName].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryCode].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayerNo].Text = taxPayerIdentificationNo;
                        // Each income head gets a fixed label in the source column. The four
                        // blocks differ only in this label and in which sub-object supplies the
                        // amounts.
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.SourceofIncome].Text = "House Property";
                        // The numeric amounts are turned into cell text with Conversions.ToString,
                        // while the DTAA column is assigned as text directly.
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpaidoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayableonTotalIncomeinIndia].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxRelief].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeRelatedDTAA].Text = scheduleFSIDtls.IncFromHP.DTAAReliefUs90or90A;
                        // Advancing only after a head is written keeps rows packed, with no gaps
                        // for missing heads.
                        rowCount = checked((short)(rowCount + 1));
                    }

                    // Same layout as the house property block, labelled as business or profession
                    // income.
                    if (scheduleFSIDtls.IncFromBusiness != null)
                    {
                        if (rowCount >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount++;
                        }
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryName].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryCode].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayerNo].Text = taxPayerIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.SourceofIncome].Text = "Business or Profession";
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpaidoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayableonTotalIncomeinIndia].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxRelief].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeRelatedDTAA].Text = scheduleFSIDtls.IncFromBusiness.DTAAReliefUs90or90A;
                        rowCount = checked((short)(rowCount + 1));
                    }

                    // Same layout again, for capital gains.
                    if (scheduleFSIDtls.IncCapGain != null)
                    {
                        if (rowCount >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount++;
                        }
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryName].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryCode].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayerNo].Text = taxPayerIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.SourceofIncome].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpaidoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayableonTotalIncomeinIndia].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxRelief].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeRelatedDTAA].Text = scheduleFSIDtls.IncCapGain.DTAAReliefUs90or90A;
                        rowCount = checked((short)(rowCount + 1));
                    }

                    // Last of the four heads. Its order here fixes its position among an entry's
                    // rows: house property, business, capital gain, other sources.
                    if (scheduleFSIDtls.IncOthSrc != null)
                    {
                        if (rowCount >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount++;
                        }
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryName].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.CountryCode].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayerNo].Text = taxPayerIdentificationNo;
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.SourceofIncome].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpaidoutsideIndia].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxpayableonTotalIncomeinIndia].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.TaxRelief].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdFSI.IncomeRelatedDTAA].Text = scheduleFSIDtls.IncOthSrc.DTAAReliefUs90or90A;
                        rowCount = checked((short)(rowCount + 1));
                    }
                }
            }

            // Restarting at 0 fills the relief grid from its first row, whatever number of income
            // rows was written above.
            rowCount = 0;

            // Both the container and its list must be present. If either is null, no relief rows
            // and none of the totals below are written.
            if (ITR5.ScheduleTR1 != null && ITR5.ScheduleTR1.ScheduleTR != null)
            {
                foreach (ITR5Json.ScheduleTR1Json.ScheduleTRJson scheduleTR in ITR5.ScheduleTR1.ScheduleTR)
                {
                    // Unlike the income blocks, this grows the grid only when the index reaches
                    // RowCount, so no spare row is kept. A grid of 3 rows given 3 entries gains no
                    // rows.
                    if (rowCount >= sprITR2SchdTR_Sheet1.RowCount)
                    {
                        sprITR2SchdTR_Sheet1.RowCount++;
                    }
                    // The SchdTR enum, not SchdFSI, picks the columns here, so the two grids can
                    // lay out their columns independently.
                    sprITR2SchdTR_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdTR.CountryName].Text = scheduleTR.CountryName;
                    sprITR2SchdTR_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdTR.CountryCode].Text = scheduleTR.CountryCodeExcludingIndia;
                    sprITR2SchdTR_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdTR.TaxpayerNo].Text = scheduleTR.TaxIdentificationNo;
                    // The relief amounts go through the same numeric-to-text conversion as the
                    // income amounts.
                    sprITR2SchdTR_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdTR.Taxpaidoutside].Text = Conversions.ToString(scheduleTR.TaxPaidOutsideIndia);
                    sprITR2SchdTR_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdTR.taxreliefavailed].Text = Conversions.ToString(scheduleTR.TaxReliefOutsideIndia);
                    sprITR2SchdTR_Sheet1.Cells[rowCount, (int)clsITR5_24_XL.SchdTR.SectionofITActunderwhichrelieftaken].Text = scheduleTR.ReliefClaimedUsSection;
                    // Checked as above: overflow throws rather than wrapping.
                    rowCount = checked((short)(rowCount + 1));
                }

                // Each total is run through Val and then back to a string, so the box shows the
                // value in number form rather than the raw JSON text.
                txtTotTaxOnFSI.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TotalTaxOutsideIndia));
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TotalTaxReliefOutsideIndia));
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxReliefOutsideIndiaDTAA));
                txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));
                // The combo box has its Text set directly through the same Val conversion instead
                // of having an item selected.
                cboTR.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.TaxPaidOutsideIndFlg));
                txtTotalTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.AmtTaxRefunded));
                txtTaxReliefAY.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleTR1.AssmtYrTaxRelief));
            }

            // The relief grid's change handler is called directly with null sender and arguments,
            // so it must not depend on either. The call sits outside the if, so it runs even when
            // ScheduleTR1 is absent.
            sprITR2SchdTR_Change(null, null);
        }
    }
}
