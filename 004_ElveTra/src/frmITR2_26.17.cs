/*
 * Copies the spouse-income section (Schedule 5A) of an imported ITR-2 JSON object into the
 * Schedule 5A spread sheet on this form. When that section is present, the method sets the
 * Schedule 5A combo box to "Yes" and writes the spouse's identity and per-head amounts into fixed
 * cells.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// objJSon is passed by reference, but this method only reads from it.
        /// </summary>
        private void ImportSchedule5A2014(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            // When the section is absent, nothing is written: the combo box and the grid keep
            // whatever values they already held.
            if (Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014) == false)
            {
                cboSch5A.Text = "Yes";

                // The spouse's name goes in row 0, and the PAN and Aadhaar share row 1 in columns
                // 2 and 4.
                sprITR2Sch5A_Sheet1.Cells[0, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.NameOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.PANOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 4].Text = objJSon.ITR.ITR2.Schedule5A2014.AadhaarOfSpouse;

                // Rows 3 to 5 each take one income head, with the same columns in each row: 2 for
                // income received, 3 for the amount apportioned to the spouse, 4 for TDS deducted
                // and 5 for TDS apportioned. A head missing from the JSON leaves its row
                // untouched.
                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome) == false)
                {
                    // Conversions.ToString applies Visual Basic conversion rules to turn each
                    // value into the cell's text.
                    sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);
                }
                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome) == false)
                {
                    sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
                }
                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome) == false)
                {
                    sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
                }

                // Row 6 holds the totals, in the same column order as the head rows above.
                sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
                sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
                sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
                sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
            }
        }
    }
}
