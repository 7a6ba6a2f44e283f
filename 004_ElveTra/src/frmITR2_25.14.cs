/*
 * Copies the 2014 Schedule 5A section of a parsed ITR-2 JSON object into the form's Schedule 5A
 * grid. The combo box is set to "Yes" and the spouse's name, PAN and Aadhaar go into fixed cells.
 * Each of four income groups, if present, then fills one grid row, with its four amounts in
 * columns 2 to 5. Each group is checked for null on its own, so a missing group leaves its row
 * exactly as it was.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {

        /// <summary>
        /// objJSon is passed by ref but is only read here, never reassigned.
        /// </summary>
        private void ImportSchedule5A2014( ref ITR2_25MainJson objJSon)
        {

            // When the schedule is absent, nothing is touched: the combo box is not reset to
            // another value and the cells keep whatever they held before.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014))
            {
                this.cboSch5A.Text = "Yes";
                // Identity fields sit in rows 0 and 1, with Aadhaar beside the PAN in column 4;
                // row 2 is not written by this method.
                this.sprITR2Sch5A_Sheet1.Cells[0, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.NameOfSpouse;
                this.sprITR2Sch5A_Sheet1.Cells[1, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.PANOfSpouse;
                this.sprITR2Sch5A_Sheet1.Cells[1, 4].Text = objJSon.ITR.ITR2.Schedule5A2014.AadhaarOfSpouse;
                // Rows 3 to 6 share one column order: income received in column 2,
                // spouse-apportioned amount in 3, TDS deducted in 4, spouse-apportioned TDS in 5.
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome))
                {
                    // Conversions.ToString turns each numeric amount into text for the cell, so a
                    // value of 0 shows as "0" rather than leaving the cell blank.
                    this.sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
                    this.sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
                    this.sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
                    this.sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);
                }
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome))
                {
                    this.sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
                    this.sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
                    this.sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
                    this.sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
                }
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome))
                {
                    this.sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
                    this.sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
                    this.sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
                    this.sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
                }
                // The total row is copied as stored in the JSON; it is not recomputed from rows 3
                // to 5.
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome))
                {
                    this.sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
                    this.sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
                    this.sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
                    this.sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
                }

            }

        }
    }
}
