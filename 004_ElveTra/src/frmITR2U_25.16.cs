/*
 * Fills the Schedule 5A spreadsheet grid and its Yes/No selector from a deserialized return
 * object, so an imported JSON return shows spouse details and how each income head is split. The
 * one method reads objJSon.ITR.ITR2.Schedule5A2014 and writes cell text directly. It only writes
 * and never clears, so cells for any absent section keep whatever text they already held.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// objJSon is passed by ref but is only read here, and the caller's reference is not
        /// reassigned.
        /// </summary>
        private void ImportSchedule5A2014(ref ITR2U_25MainJson objJSon)
        {
            // When the schedule is absent, the method leaves cboSch5A and every grid cell
            // untouched, so the form keeps its earlier Schedule 5A state.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014))
            {
                cboSch5A.Text = "Yes";
                // Spouse identity sits in the top rows: the name in row 0 column 2, the PAN in row
                // 1 column 2 and the Aadhaar number beside it in row 1 column 4.
                sprITR2Sch5A_Sheet1.Cells[0, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.NameOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.PANOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 4].Text = objJSon.ITR.ITR2.Schedule5A2014.AadhaarOfSpouse;

                // Each income head fills one row with the same four columns: column 2 is income
                // received, 3 the amount apportioned to the spouse, 4 TDS deducted and 5 TDS
                // apportioned. House property uses row 3.
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome))
                {
                    // Conversions.ToString turns each stored value into the text the cell
                    // displays.
                    sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);

                }
                
            
                // Capital gains use row 4, and a missing section leaves that row's cells
                // unchanged.
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome))
                {
                    sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);

                }

                // Other sources use row 5.
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome))
                {
                    sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);

                }

                // Row 6 takes the totals as stored in TotalHeadIncome, rather than summing rows 3
                // to 5 in the grid.
                sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
                sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
                sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
                sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);

            }
        }
    }
}
