/*
 * Figures on this partial class of the tax return form are kept in step with one another: the
 * salary, house-rent and other-sources grids and text boxes are re-totalled whenever one of them
 * changes. HRACalculation loads saved house-rent figures from the HRACalculation2025 table for the
 * assessee and assessment year held in TPITRMod1, but only outside the new tax regime. Every other
 * handler reads text boxes or column 1 of a grid through Val, sums or nets them, and writes the
 * result into another text box or into the set-off grid. These handlers share only the form's
 * controls, so a total is only as current as the boxes it reads at that moment.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.Pdf.Graphics;
using System.Security.Cryptography;
using Microsoft.Win32;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Interactive;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{
		private void HRACalculation()
		{
			// The saved house-rent breakdown is loaded only when blnNewTaxRegime is false; under
			// the new regime the grid is left as it is.
			if (blnNewTaxRegime == false)
			{
				// The assessment year has its single quotes doubled, and a null year becomes an
				// empty string, so the quoted literal stays intact; the assessee number is
				// appended as a bare number.
				TPITRMod1.strsql = "Select * from HRACalculation2025 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
				DataTable rst = Connect.GetTable(TPITRMod1.strsql);

                if (rst.Rows.Count > 0)
                {
                    // Each matching row writes to the same nine cells, rows 0 to 8 of column 1, so
                    // the grid shows the values of the last row read.
                    for (var intI = 0; intI <= rst.Rows.Count - 1; intI++)
                    {
                        sprHRACalculation_Sheet1.Cells[0, 1].Text = rst.Rows[intI]["HRAWorkPlace"].ToString();
                        sprHRACalculation_Sheet1.Cells[1, 1].Text = rst.Rows[intI]["ActualHRA"].ToString();
                        sprHRACalculation_Sheet1.Cells[2, 1].Text = rst.Rows[intI]["ActualRent"].ToString();
                        sprHRACalculation_Sheet1.Cells[3, 1].Text = rst.Rows[intI]["Salary17"].ToString();
                        sprHRACalculation_Sheet1.Cells[4, 1].Text = rst.Rows[intI]["BasicSalaly"].ToString();
                        sprHRACalculation_Sheet1.Cells[5, 1].Text = rst.Rows[intI]["DearnessAllowance"].ToString();
                        sprHRACalculation_Sheet1.Cells[6, 1].Text = rst.Rows[intI]["Salary10"].ToString();
                        sprHRACalculation_Sheet1.Cells[7, 1].Text = rst.Rows[intI]["Salary4050"].ToString();
                        sprHRACalculation_Sheet1.Cells[8, 1].Text = rst.Rows[intI]["EligibleHRA"].ToString();
                    }
				}
				
			}
			
		}
		private void sprOS89A_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
            // The total is reset to 0 first, then each row's amount is added to the running text,
            // so a removed row drops out of the sum.
            txtOSNotified89A.Text = Conversions.ToString(0);
			int lngRow = 0;
			// Only rows up to NonEmptyRowCount are read, and Val turns a blank or non-numeric cell
			// into 0; cells of 100, "abc" and 50 give 150.
			for (lngRow = 0; lngRow <= sprOS89A_Sheet1.NonEmptyRowCount - 1; lngRow++)
			{
                txtOSNotified89A.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSNotified89A.Text) + Microsoft.VisualBasic.Conversion.Val(sprOS89A_Sheet1.Cells[lngRow, 1].Value));
			}
		}
		private void sprOSOther_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
            // The same reset-then-accumulate pattern as the section 89A grid, reading column 1 of
            // the other-income grid.
            txtOSOthers.Text = Conversions.ToString(0);
			int lngRow = 0;
			for (lngRow = 0; lngRow <= sprOSOther_Sheet1.NonEmptyRowCount - 1; lngRow++)
			{
                txtOSOthers.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSOther_Sheet1.Cells[lngRow, 1].Value));
			}

            //Work on Family Pension Income U/u 56(1) on 20.08.2023
            txtOSOthers.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + 
                Microsoft.VisualBasic.Conversion.Val(txtFamilyPension.Text) +
                Microsoft.VisualBasic.Conversion.Val(txtOSNotified89A.Text) + 
                Microsoft.VisualBasic.Conversion.Val(txtOSOthNotified89A.Text) + 
                Microsoft.VisualBasic.Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) +
                Microsoft.VisualBasic.Conversion.Val(txtBussTrust56xii.Text) + Microsoft.VisualBasic.Conversion.Val(txtLifeIsur56xiii.Text));
		}
		/// <summary>
        /// 'Work on Family Pension Income U/u 56(1) on 20.08.2023
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void txtFamilyPension_TextChanged(object sender, EventArgs e)
		{
			// Null arguments are passed because sprOSOther_Change never reads its sender or event
			// data; this rebuilds the other-income total, family pension included.
			sprOSOther_Change(null, null);
		}
		private void sprOSSI_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
            // Sums column 1 of the special-rate grid into txtIncChrgAtSpecialRate, which
            // txtWinningFromLotteries_TextChanged then reads into the special-rate total.
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
			int lngRow = 0;
			for (lngRow = 0; lngRow <= sprOSSI_Sheet1.NonEmptyRowCount - 1; lngRow++)
			{
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtIncChrgAtSpecialRate.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSSI_Sheet1.Cells[lngRow, 1].Value));
			}
		}
		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
            // Gross other-source income is the sum of dividends, interest, rent, txtTot562x and
            // the other-income total built by sprOSOther_Change.
            txtOtherGrossIncome.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtDividendsIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtInterestIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtRentalIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtTot562x.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text));
		}
		private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
		{
            // The net figure starts from gross income, takes off txtTotalSec57, adds the section
            // 58 and 59 boxes, then takes off the DTAA and 89A relief boxes.
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtOtherGrossIncome.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalSec57.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed58.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed59.Text) - Microsoft.VisualBasic.Conversion.Val(txtDTAA.Text) - Microsoft.VisualBasic.Conversion.Val(txtIncreliefus89AOS.Text));

		}
        
		private void txtOS68_TextChanged(object sender, EventArgs e)
		{
            // Adds the six section 68 to 69D boxes into txtOSTot115BBE, one of the parts of the
            // special-rate total below.
            txtOSTot115BBE.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtOS68.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69A.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69B.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69C.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69D.Text));
		}
		private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
		{
            txtOSTotSI.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtWinningFromLotteries.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSTot115BBE.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSPFIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS_SI_PassIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtIncChrgAtSpecialRate.Text) + Microsoft.VisualBasic.Conversion.Val(txtDTAA.Text) + Microsoft.VisualBasic.Conversion.Val(txtWinningonlinegame.Text));
		}
		private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
		{
            // A negative race-horse balance is shown as 0: a balance of -500 displays 0, while 800
            // displays 800.
            txtRaceHorseIncome.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Microsoft.VisualBasic.Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            // Only a positive race-horse balance is added; with other income of 1000 and a balance
            // of -500 the result stays 1000.
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtOtherIncomeOthSource.Text), Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Microsoft.VisualBasic.Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
		}
		private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
		{
            // Positive income goes to row 13 of the set-off grid with the row 0 loss cell cleared;
            // otherwise the loss is moved there as a positive amount.
            if (Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text) > 0)
            {
                txtOtherIncome.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                // The sign is flipped so that -300 is written as 300 in row 0, column 4, while row
                // 13 is set to 0.
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }
            txtIncSplRate.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSTotSI.Text));
            // Special-rate income is added to normal other-source income floored at zero: a
            // special-rate total of 200 and net income of -300 give 200.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtOSTotSI.Text), Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text))));

		}
		
		
	}
	
}
