/*
 * Fills the Schedule 5A sheet of the form from an imported return. When the JSON carries a
 * Schedule5A2014 section, the combo box is set to Yes and the spouse's name, PAN and Aadhaar go to
 * the top rows. Each income head's four amounts then go to a fixed row, one amount per column from
 * 2 to 5. When the section is absent, nothing on the form is cleared or changed.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// objJSon is passed by ref but only read here, and ITR.ITR2 is read without a null check,
        /// so callers must supply a fully deserialized ITR2 tree.
        /// </summary>
        private void ImportSchedule5A2014(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            if ((Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014) == false))
            {
                cboSch5A.Text = "Yes";
                sprITR2Sch5A_Sheet1.Cells[0, 2].Text = (objJSon.ITR.ITR2.Schedule5A2014.NameOfSpouse);
                sprITR2Sch5A_Sheet1.Cells[1, 2].Text = (objJSon.ITR.ITR2.Schedule5A2014.PANOfSpouse);
                // The Aadhaar number shares row 1 with the PAN, sitting in column 4 rather than
                // column 2.
                sprITR2Sch5A_Sheet1.Cells[1, 4].Text = (objJSon.ITR.ITR2.Schedule5A2014.AadhaarOfSpouse);
                // Each head is optional, and a missing head leaves whatever its row already held;
                // rows 3, 4 and 5 are house property, capital gains and other sources.
                if ((Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome) == false))
                {
                    // Columns 2 to 5 hold income received under the head, the part apportioned to
                    // the spouse, TDS deducted and TDS apportioned to the spouse, each turned into
                    // text by Conversions.ToString.
                    sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);
                }
                if ((Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome) == false))
                {
                    sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
                }
                if ((Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome) == false))
                {
                    sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
                }
                // Row 6 is copied as given from TotalHeadIncome, not summed from rows 3 to 5.
                sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
                sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
                sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
                sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
            }
        }
    }
}
