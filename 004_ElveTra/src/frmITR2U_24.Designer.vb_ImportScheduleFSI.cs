/*
 * Copies the foreign-source-income and tax-relief schedules from a parsed ITR-2 JSON object into
 * two spreadsheet grids and a set of form fields. ImportScheduleFSI_TR fills the FSI grid first,
 * turning each country entry into one row per income head present, then fills the TR grid and the
 * total fields from ScheduleTR1. Each grid grows as rows are written rather than being sized up
 * front. The method ends by calling the TR grid's change handler, so that handler runs after every
 * import, even when neither schedule is present.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24
    {
        /// <summary>
        /// Both sections write from row 0 downward and only overwrite the cells they reach, so rows
        /// already in a grid below the imported count keep their old contents.
        /// </summary>
        private void ImportScheduleFSI_TR(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFSI))
            {
                // iCntr counts FSI grid rows written across all country entries, not the entries
                // themselves; two countries that each have salary and capital gain fill rows 0 to
                // 3.
                short iCntr = 0;
                foreach (var FSI in objJSon.ITR.ITR2.ScheduleFSI.ScheduleFSIDtls)
                {
                    // Here the TR grid gains five rows whenever the number of FSI rows written so
                    // far reaches the TR grid's row count; the TR section below also grows that
                    // grid one row at a time as needed.
                    if (iCntr >= this.sprITR2SchdTR_Sheet1.RowCount)
                    {
                        var _with1 = this.sprITR2SchdTR_Sheet1;
                        _with1.RowCount = _with1.RowCount + 5;
                    }

                    // These identifying fields are read once per entry and repeated in columns 0
                    // to 2 of every row the entry produces.
                    string strCountryName = FSI.CountryName;
                    string strCountryCodeExcludga = FSI.CountryCodeExcludingIndia;
                    string strTaxIdenNo = FSI.TaxIdentificationNo;

                    if (!Information.IsNothing(FSI.IncFromSal))
                    {
                        // Growing when iCntr reaches RowCount - 1 keeps one empty row below the
                        // last filled one: with RowCount 3 and iCntr 2, the grid becomes 4 rows,
                        // row 2 is written, and row 3 stays blank.
                        if (iCntr >= this.sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var _with2 = this.sprITR2SchdFSI_Sheet1;
                            _with2.RowCount = _with2.RowCount + 1;
                        }

                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 0].Text = strCountryName;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 1].Text = strCountryCodeExcludga;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 2].Text = strTaxIdenNo;
                        // Column 3 holds the income head label, columns 4 to 7 hold the amounts as
                        // converted by Conversions.ToString, and column 8 holds the relief section
                        // text as given.
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 3].Text = "Salary";
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 4].Text = Conversions.ToString(FSI.IncFromSal.IncFrmOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 5].Text = Conversions.ToString(FSI.IncFromSal.TaxPaidOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 6].Text = Conversions.ToString(FSI.IncFromSal.TaxPayableinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 7].Text = Conversions.ToString(FSI.IncFromSal.TaxReliefinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 8].Text = FSI.IncFromSal.DTAAReliefUs90or90A;
                        // The counter is a short, so past 32767 rows this unchecked cast would
                        // wrap to a negative row index.
                        iCntr = (short)(iCntr + 1);
                    }
                    
                    // Each head follows the salary pattern; a head that is absent adds no row, so
                    // an entry with no heads writes nothing and leaves the counter where it was.
                    if (!Information.IsNothing(FSI.IncFromHP))
                    {
                        if (iCntr >= this.sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var _with3 = this.sprITR2SchdFSI_Sheet1;
                            _with3.RowCount = _with3.RowCount + 1;
                        }

                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 0].Text = strCountryName;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 1].Text = strCountryCodeExcludga;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 2].Text = strTaxIdenNo;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 3].Text = "House Property";
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 4].Text = Conversions.ToString(FSI.IncFromHP.IncFrmOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 5].Text = Conversions.ToString(FSI.IncFromHP.TaxPaidOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 6].Text = Conversions.ToString(FSI.IncFromHP.TaxPayableinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 7].Text = Conversions.ToString(FSI.IncFromHP.TaxReliefinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 8].Text = FSI.IncFromHP.DTAAReliefUs90or90A;
                        iCntr = (short)(iCntr + 1);
                    }

                    if (!Information.IsNothing(FSI.IncCapGain))
                    {
                        if (iCntr >= this.sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var _with3 = this.sprITR2SchdFSI_Sheet1;
                            _with3.RowCount = _with3.RowCount + 1;
                        }

                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 0].Text = strCountryName;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 1].Text = strCountryCodeExcludga;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 2].Text = strTaxIdenNo;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 3].Text = "Capital Gain";
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 4].Text = Conversions.ToString(FSI.IncCapGain.IncFrmOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 5].Text = Conversions.ToString(FSI.IncCapGain.TaxPaidOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 6].Text = Conversions.ToString(FSI.IncCapGain.TaxPayableinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 7].Text = Conversions.ToString(FSI.IncCapGain.TaxReliefinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 8].Text = FSI.IncCapGain.DTAAReliefUs90or90A;
                        iCntr = (short)(iCntr + 1);
                    }

                    if (!Information.IsNothing(FSI.IncOthSrc))
                    {
                        if (iCntr >= this.sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                                var _with3 = this.sprITR2SchdFSI_Sheet1;
                                _with3.RowCount = _with3.RowCount + 1;
                        }

                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 0].Text = strCountryName;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 1].Text = strCountryCodeExcludga;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 2].Text = strTaxIdenNo;
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 3].Text = "Other Sources";
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 4].Text = Conversions.ToString(FSI.IncOthSrc.IncFrmOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 5].Text = Conversions.ToString(FSI.IncOthSrc.TaxPaidOutsideInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 6].Text = Conversions.ToString(FSI.IncOthSrc.TaxPayableinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 7].Text = Conversions.ToString(FSI.IncOthSrc.TaxReliefinInd);
                        this.sprITR2SchdFSI_Sheet1.Cells[iCntr, 8].Text = FSI.IncOthSrc.DTAAReliefUs90or90A;
                        iCntr = (short)(iCntr + 1);
                    }           
                }
            }
            // This section does not depend on the FSI section and runs even when ScheduleFSI is
            // absent.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1))
            {
                // A fresh counter starts the TR rows at row 0 whatever the FSI section wrote.
                short iCntr = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR))
                {
                    foreach (var TR in objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR)
                    {
                        // Unlike the FSI grid, this grid grows only when iCntr equals RowCount, so
                        // no spare blank row is kept below the data.
                        if (iCntr >= this.sprITR2SchdTR_Sheet1.RowCount)
                        {
                            var _with4 = this.sprITR2SchdTR_Sheet1;
                            _with4.RowCount = _with4.RowCount + 1;
                        }

                        this.sprITR2SchdTR_Sheet1.Cells[iCntr, 0].Text = TR.CountryName;
                        this.sprITR2SchdTR_Sheet1.Cells[iCntr, 1].Text = TR.CountryCodeExcludingIndia;
                        this.sprITR2SchdTR_Sheet1.Cells[iCntr, 2].Text = TR.TaxIdentificationNo;
                        this.sprITR2SchdTR_Sheet1.Cells[iCntr, 3].Text = Conversions.ToString(TR.TaxPaidOutsideIndia);
                        this.sprITR2SchdTR_Sheet1.Cells[iCntr, 4].Text = Conversions.ToString(TR.TaxReliefOutsideIndia);
                        this.sprITR2SchdTR_Sheet1.Cells[iCntr, 5].Text = TR.ReliefClaimedUsSection;
                        iCntr = (short)(iCntr + 1);
                    }
                }

                // The totals and the flag are written whenever ScheduleTR1 exists, even if its
                // ScheduleTR list is null and no grid rows were filled.
                this.txtTotTaxOnFSI.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia);
                this.txtTotIncDTAAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                this.txtTotIncDTANotAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                // Assigning Text puts the flag string straight into the combo box's displayed text
                // instead of choosing an item by index.
                this.cboTR.Text = objJSon.ITR.ITR2.ScheduleTR1.TaxPaidOutsideIndFlg;
                this.txtTotalTaxRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.AmtTaxRefunded);
                this.txtTaxReliefAY.Text = objJSon.ITR.ITR2.ScheduleTR1.AssmtYrTaxRelief;
            }

            // The change handler is called directly, with a new placeholder object as sender and
            // change arguments for cell 0,0 on a new view of the TR grid, so it runs exactly once
            // after both imports whatever the JSON held.
            sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprITR2SchdTR), 0, 0));
        }
    }
}
