/*
 * Fills the form's foreign-income and tax-relief grids and their totals from a deserialized ITR5
 * return object. The one method first walks the ScheduleFSI entries and writes one
 * sprITR2SchdFSI_Sheet1 row for each income head an entry carries. It then walks the ScheduleTR1
 * entries into sprITR2SchdTR_Sheet1, one row per entry, and copies the schedule's totals into text
 * boxes and cboTR. Both grids are written from row 0 onward and are grown one row at a time as
 * needed. The TR grid's change handler is called last, so it runs only after the grid holds the
 * loaded values.
 */
using System.Windows.Forms;
using ElvaTec;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using System.Resources;
using Microsoft.Office.Interop.Word;
using BriteRex.API21;
using System.IO.Compression;
using Newtonsoft.Json;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms.VisualStyles;
using FarPoint.Win;
using System.Security.Policy;
using static BriteRex.API21.ITR5U_25MainJson;
using Microsoft.VisualBasic.Devices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        #region ImportScheduleFSI_TR
        
        /// <summary>
        /// ITR5 is passed by ref but only read here, and the form's controls are the only things
        /// changed. Rows already on a sheet past the last row written keep whatever text they had.
        /// </summary>
        private void ImportScheduleFSI_TR(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // i is the next sheet row to write and is shared by all four income-head blocks, so
            // one FSI entry can take up to four rows in a row.
            short i = 0;
            string Country, CountryCode, TaxId;

            // When ScheduleFSI is absent, the FSI grid is left untouched and the method goes
            // straight to the TR schedule.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleFSI))
            {
                foreach (BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.ScheduleFSIJson.ScheduleFSIDtlsJson dtls in ITR5.ScheduleFSI.ScheduleFSIDtls)
                {
                    // Makes sure the sheet has at least row i before any head block for this entry
                    // runs.
                    if (i >= sprITR2SchdFSI_Sheet1.RowCount)
                        sprITR2SchdFSI_Sheet1.RowCount += 1;

                    // The country, code and tax id are copied into every row made for this entry,
                    // one row per income head.
                    Country = dtls.CountryName;
                    CountryCode = dtls.CountryCodeExcludingIndia;
                    TaxId = dtls.TaxIdentificationNo;

                    // Each head block writes a row only when its sub-object is present. An entry
                    // with no heads writes nothing and does not move i.
                    if (!Microsoft.VisualBasic.Information.IsNothing(dtls.IncFromHP))
                    {
                        // This check uses RowCount - 1, so the sheet keeps a spare row after the
                        // one being written. For example, with RowCount 1 and an entry holding HP
                        // and capital gain: at i=0 the check 0>=0 grows the sheet to 2 rows and
                        // row 0 is written. At i=1 the check 1>=1 grows it to 3 rows and row 1 is
                        // written, which leaves row 2 empty.
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = Country;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxId;
                        // Column 3 holds a fixed label naming the income head. Columns 4 to 8 hold
                        // that head's amounts and its DTAA relief text.
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = dtls.IncFromHP.IncFrmOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = dtls.IncFromHP.TaxPaidOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = dtls.IncFromHP.TaxPayableinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = dtls.IncFromHP.TaxReliefinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtls.IncFromHP.DTAAReliefUs90or90A;
                        // i moves on only after a row is written, so the next head or entry writes
                        // to the row below.
                        i += 1;
                    }

                    // Same pattern as the house-property block, with the business income head and
                    // its label.
                    if (!Microsoft.VisualBasic.Information.IsNothing(dtls.IncFromBusiness))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = Country;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxId;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Business or Profession";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = dtls.IncFromBusiness.IncFrmOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = dtls.IncFromBusiness.TaxPaidOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = dtls.IncFromBusiness.TaxPayableinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = dtls.IncFromBusiness.TaxReliefinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtls.IncFromBusiness.DTAAReliefUs90or90A;
                        i += 1;
                    }

                    // Same pattern, with the capital-gain head.
                    if (!Microsoft.VisualBasic.Information.IsNothing(dtls.IncCapGain))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = Country;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxId;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = dtls.IncCapGain.IncFrmOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = dtls.IncCapGain.TaxPaidOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = dtls.IncCapGain.TaxPayableinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = dtls.IncCapGain.TaxReliefinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtls.IncCapGain.DTAAReliefUs90or90A;
                        i += 1;
                    }

                    // Same pattern, with the other-sources head. It is the last head checked for
                    // each entry.
                    if (!Microsoft.VisualBasic.Information.IsNothing(dtls.IncOthSrc))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                            sprITR2SchdFSI_Sheet1.RowCount += 1;

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = Country;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxId;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = dtls.IncOthSrc.IncFrmOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = dtls.IncOthSrc.TaxPaidOutsideInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = dtls.IncOthSrc.TaxPayableinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = dtls.IncOthSrc.TaxReliefinInd.ToString();
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtls.IncOthSrc.DTAAReliefUs90or90A;
                        i += 1;
                    }
                }
            }

            // The TR grid has its own row numbering, so i starts again at 0.
            i = 0;
            // Both ScheduleTR1 and its ScheduleTR list must be present. Otherwise the grid and the
            // totals fields keep their current values.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleTR1) && !Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleTR1.ScheduleTR))
            {
                foreach (BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.ScheduleTR1Json.ScheduleTRJson dtls in ITR5.ScheduleTR1.ScheduleTR)
                {
                    // Unlike the FSI loop, this loop grows the sheet only to fit row i and adds no
                    // spare row.
                    if (i >= sprITR2SchdTR_Sheet1.RowCount)
                        sprITR2SchdTR_Sheet1.RowCount += 1;

                    sprITR2SchdTR_Sheet1.Cells[i, 0].Text = dtls.CountryName;
                    sprITR2SchdTR_Sheet1.Cells[i, 1].Text = dtls.CountryCodeExcludingIndia;
                    sprITR2SchdTR_Sheet1.Cells[i, 2].Text = dtls.TaxIdentificationNo;
                    sprITR2SchdTR_Sheet1.Cells[i, 3].Text = dtls.TaxPaidOutsideIndia.ToString();
                    sprITR2SchdTR_Sheet1.Cells[i, 4].Text = dtls.TaxReliefOutsideIndia.ToString();
                    sprITR2SchdTR_Sheet1.Cells[i, 5].Text = dtls.ReliefClaimedUsSection;
                    i += 1;
                }

                // Conversion.Val turns each total into a number, and the text box shows that
                // number's string form.
                txtTotTaxOnFSI.Text = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleTR1.TotalTaxOutsideIndia).ToString();
                txtTotIncDTAAppl.Text = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleTR1.TotalTaxReliefOutsideIndia).ToString();
                txtTotIncDTAAppl.Text = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleTR1.TaxReliefOutsideIndiaDTAA).ToString();
                txtTotIncDTANotAppl.Text = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA).ToString();
                // The combo box text is set to the numeric value of the flag, not to a list item
                // chosen by index.
                cboTR.Text = Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleTR1.TaxPaidOutsideIndFlg).ToString();
                txtTotalTaxRefund.Text = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleTR1.AmtTaxRefunded).ToString();
                txtTaxReliefAY.Text = Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleTR1.AssmtYrTaxRelief).ToString();
            }
            // The handler is called with a null sender and null event args. It runs whether or not
            // ScheduleTR1 was present.
            sprITR2SchdTR_Change(null, null);
        }
        #endregion
    }
}
