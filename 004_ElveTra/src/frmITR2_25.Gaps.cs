/*
 * Event handlers for an income-tax return form keep its derived boxes and grid totals in step with
 * what the user types, and one loader fills the tax-paid grids from the database. Most handlers
 * read several text boxes through Conversion.Val, add or subtract them, and write the result into
 * a box that another handler here reads in turn. In that way values pass from the income heads
 * through total, gross total and balance income, and on to tax payable, relief, interest and
 * aggregate liability. Grid handlers either add a row when the user advances past the last one or
 * re-sum one column into a total box. FillScheduleTDS takes the assessee number, assessment year
 * and query text from the shared TPITRMod1 module, then calls the grids' change handlers so their
 * totals match the loaded rows.
 */
using BriteRex.API21;
using BriteRex;
using ElvaTec;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Font = Microsoft.Office.Interop.Word.Font;
using Message = System.Windows.Forms.Message;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Edge;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics;
using System.Drawing.Drawing2D;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Security;
using System.Windows.Forms;
using System.Xml.Serialization;
using System;
using static BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80GJson;
using static BriteRex.API21.ITR2_26MainJson.ITRJson;
using static BriteRex.API21.ITR2_26MainJson;

// Members that the files of frmITR2_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR2_25
    {
		
		/// <summary>
		/// Both branches save with the same SaveToDataBase("2") call. While TPITRMod1.blnImportITR
		/// is set, it saves at once, with no question and no success message. Otherwise it saves
		/// only after the user answers Yes to the warning that existing incomes and tax details in
		/// the computation will be replaced.
		/// </summary>
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			
			// Import path: the flag set elsewhere in TPITRMod1 skips the confirmation dialog
			// entirely.
			if (TPITRMod1.blnImportITR)
			{

                clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
			}
			else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
			{
				// A new clsSaveData is created on each save, so nothing from an earlier click is
				// reused here.
				clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
				// Only the confirmed path reports success; answering No does nothing and shows
				// nothing.
				Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
			}
		}
		
		/// <summary>
		/// Rebuilds the sub-resident choices whenever the residential status changes. The list is
		/// cleared and the non-resident group disabled before the switch, so no stale entries or
		/// enabled fields remain from the previous status.
		/// </summary>
		private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			
			cboSubResident.Items.Clear();
			grbnonResident.Enabled = false;
			
			// Only index 1 re-enables the non-resident group. Any index outside 0 to 2, such as -1
			// when nothing is selected, leaves the list empty and the group disabled.
			switch (cboResStatus.SelectedIndex)
			{
				case 0:
					// clsITRItems.SubResident fills cboSubResident for the status index passed to
					// it.
					clsITRItems.SubResident(0, cboSubResident);
					
					break;
				case 1:
					clsITRItems.SubResident(1, cboSubResident);
					grbnonResident.Enabled = true;
					break;
				case 2:
					clsITRItems.SubResident(2, cboSubResident);
					break;
			}
		}
		/// <summary>
		/// Recomputes txtOSOthers from the "other" grid and a set of single boxes. Example: grid
		/// column 1 holds 1000 and 500, family pension is 2000 and the other five boxes are blank,
		/// so txtOSOthers becomes 3500. Conversion.Val reads blank text as 0 and stops at the first
		/// character that is not part of a number, so "12abc" counts as 12.
		/// </summary>
		private void sprOSOther_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i;
			// The running sum is kept in the text box itself, so it must be reset to 0 first.
			// Without the reset, each change would add onto the previous total.
			txtOSOthers.Text = System.Convert.ToString(0);
			// Visits rows 0 to NonEmptyRowCount - 1 and adds column 1 of each one.
			for (i = 0; i <= (sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
				{
				txtOSOthers.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
			}
			
			// Family pension, the 89A notified amounts and the two 56(2) boxes are added once,
			// after the grid sum.
			txtOSOthers.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + Microsoft.VisualBasic.Conversion.Val(txtFamilyPension.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSNotified89A.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSOthNotified89A.Text) + Microsoft.VisualBasic.Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Microsoft.VisualBasic.Conversion.Val(txtSec562XII.Text) + Microsoft.VisualBasic.Conversion.Val(txtSec562XIII.Text));
			
		}
		
		/// <summary>
		/// Entering the grid enlarges it through TPITRMod1.MaximiseSpread, and leaving it shrinks
		/// it again through the companion call below.
		/// </summary>
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}
		
		/// <summary>
		/// Sums column 1 of the special-rate grid into txtIncChrgAtSpecialRate. It starts from 0
		/// each time, for the same reason as the handler above.
		/// </summary>
		private void sprOSSI_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i = 0;
			txtIncChrgAtSpecialRate.Text = System.Convert.ToString(0);
			for (i = 0; i <= (sprOSSI_Sheet1.NonEmptyRowCount - 1); i++)
			{
				txtIncChrgAtSpecialRate.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtIncChrgAtSpecialRate.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
			}
		}
		
		/// <summary>
		/// While a cell in a row is edited, column 15 of that row is set to col5 + col6 + col8 -
		/// col9 - col11. Example: 100 + 50 + 0 - 30 - 20 = 100.
		/// </summary>
		private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			sprTDS26QB_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 11].Value);
		}

        /// <summary>
        /// Total taxes paid is the sum of advance tax, TDS, TCS and self-assessment tax. Example:
        /// 10000 + 25000 + 0 + 5000 = 40000.
        /// </summary>
        private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        /// <summary>
        /// Adds the four cash-donation boxes (A to d) into the 80G cash total.
        /// </summary>
        private void txtCashDonationA_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }
		
		/// <summary>
		/// Re-runs both income handlers that read the DTAA values. Their sender and event arguments
		/// are never read, so null is passed. Other gross income is recomputed before lottery
		/// winnings.
		/// </summary>
		private void txtDTAA_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtOtherGrossIncome_TextChanged(null, null);
			txtWinningFromLotteries_TextChanged(null, null);
		}
		
		/// <summary>
		/// Dividend income is the sum of the 22e, other-than-22e and 22f dividend boxes.
		/// </summary>
		private void txtDividend22e_TextChanged(object sender, EventArgs e)
		{
			txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22f.Text));
		}
		
		/// <summary>
		/// Other gross income = dividends + interest + rental + the 56(2)(x) total + the "others"
		/// box. Each of those is itself a total written by a handler in this file.
		/// </summary>
		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
		}

        /// <summary>
        /// The section 57 total adds expenses, depreciation, the 57(iia) deduction and interest
        /// expense.
        /// </summary>
        private void txtExpensesSec57_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text) + Conversion.Val(txtIntExp57.Text));
        }
		
		/// <summary>
		/// Family pension is part of txtOSOthers, so the grid handler is re-run to recompute that
		/// total with the new pension.
		/// </summary>
		private void txtFamilyPension_TextChanged(System.Object sender, System.EventArgs e)
		{
			sprOSOther_Change(null, null);
		}

        /// <summary>
        /// The agricultural income box is floored at zero, but the exempt-income total adds the raw
        /// gross figure. Example: gross -5000 gives txtAgriIncome 0, while txtISchEITotal includes
        /// the -5000.
        /// </summary>
        private void txtGrossAgri_TextChanged(object sender, System.EventArgs e)
        {
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtGrossAgri.Text) < 0d, 0, Conversion.Val(txtGrossAgri.Text)));
            txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtGrossAgri.Text));
        }

        /// <summary>
        /// Works out gross tax payable, the tax after deferral, and net liability after relief,
        /// then copies two figures into the AMT credit grid. Example: liability 50000, deemed tax
        /// 60000, relief 5000 and deferred 0 give payable 60000, tax 60000 and net 45000.
        /// </summary>
        private void txtGrossTaxLiability_TextChanged(object sender, System.EventArgs e)
        {
            // Payable is the larger of liability and deemed tax. On a tie the deemed-tax branch
            // runs, which gives the same value.
            if (Conversion.Val(txtGrossTaxLiability.Text) > Conversion.Val(txtdeemedTax.Text))
            {
                txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
            }
            else
            {
                txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
            }

            // The deferred amount is subtracted from payable, not from the gross liability.
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));
            // Net liability never goes below zero. Relief larger than liability gives 0.
            if (Conversion.Val(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text)) > 0d)
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }

            // Row 0, column 5 of the AMT credit grid receives deemed tax and row 1 receives gross
            // liability, both as numbers.
            sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
            sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
        }

        /// <summary>
        /// Splits income from other sources into a positive income or a loss to set off. A positive
        /// figure goes to txtOtherIncome and clears the set-off cell. Zero or a loss puts 0 in
        /// txtOtherIncome and its magnitude in the set-off grid. Example: -8000 writes 0 and
        /// "8000".
        /// </summary>
        private void txtIncomeFrmOthSrc_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                // Clearing this cell leaves no loss for the current-year set-off grid.
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = "";
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
            }

            // Adds the special-rate total to the other-sources income floored at zero.
            // Interaction.IIf returns object, hence Operators.AddObject. Example: special-rate
            // 2000 with income -8000 gives 2000.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0d, 
                0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
            // Income at special rate mirrors the special-rate total read just above.
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
        }

        /// <summary>
        /// Total interest adds sections 234A, 234B, 234C, 234F and 234I. The txtInt234I property
        /// below also wires this handler to the 234I box.
        /// </summary>
        private void txtInt234A_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text) + Conversion.Val(txtInt234I.Text));
        }

        /// <summary>
        /// Aggregate liability = net tax liability + total interest. txtTotalInterest_TextChanged
        /// runs the same sum, so a change to either input updates it.
        /// </summary>
        private void txtNetTaxLiability_TextChanged(object sender, System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        /// <summary>
        /// Tax on total income = normal-rate tax + special-rate tax - rebate. Example: 80000 +
        /// 15000 - 5000 = 90000.
        /// </summary>
        private void txtNormalRateTax_TextChanged(object sender, System.EventArgs e)
        {
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
        }
		
		/// <summary>
		/// The 115BBE total adds the boxes for sections 68, 69, 69A, 69B, 69C and 69D.
		/// </summary>
		private void txtOS68_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtOSTot115BBE.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOS68.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69A.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69B.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69C.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69D.Text));
		}
		
		/// <summary>
		/// The 56(2)(x) total adds the five property-without-or-inadequate-consideration boxes.
		/// txtDividendsIncome_TextChanged reads this total.
		/// </summary>
		private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
		{
			txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
		}
		
		/// <summary>
		/// Interest income adds the savings, term deposit, tax refund, other interest and
		/// pass-through boxes, plus the four 10(11)/10(12) proviso amounts.
		/// </summary>
		private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
		{
			txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
		}

        /// <summary>
        /// Adds the four other-donation boxes (A to D) into the 80G other total.
        /// </summary>
        private void txtOthDonationA_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }
		
		/// <summary>
		/// Income from other sources = gross - section 57 + sec 58 + sec 59 - 89A relief - DTAA
		/// total. Example: 100000 - 10000 + 0 + 0 - 0 - 5000 = 85000. The 58 and 59 amounts are
		/// added back, not deducted.
		/// </summary>
		private void txtOtherGrossIncome_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtIncomeFrmOthSrc.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOtherGrossIncome.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalSec57.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed58.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed59.Text) - Microsoft.VisualBasic.Conversion.Val(txtIncreliefus89AOS.Text) - Microsoft.VisualBasic.Conversion.Val(txtDTAATotal1.Text));
		}

        /// <summary>
        /// Race-horse income shown is the balance floored at zero, and only a positive balance is
        /// added to other-source income. Example: other income 40000 with balance -3000 gives
        /// race-horse 0 and total 40000.
        /// </summary>
        private void txtOtherIncomeOthSource_TextChanged(object sender, System.EventArgs e)
        {
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
        }

        /// <summary>
        /// Tax payable after rebate = tax on total income - rebate 87A. The handler for the tax box
        /// runs the same subtraction, so either input refreshes it.
        /// </summary>
        private void txtRebate87A_TextChanged(object sender, System.EventArgs e)
        {
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }

        /// <summary>
        /// Balance race-horse income = receipts - section 57 deduction + sec 58 + sec 59 amounts.
        /// txtOtherIncomeOthSource_TextChanged reads it.
        /// </summary>
        private void txtReceiptRaceHorse_TextChanged(object sender, System.EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        /// <summary>
        /// Total relief adds relief under sections 89, 90 and 91. Net liability then subtracts it
        /// in txtTotalRelief_TextChanged.
        /// </summary>
        private void txtRelief89_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        /// <summary>
        /// Writes its own box from payable minus deferred, the same formula used in
        /// txtGrossTaxLiability_TextChanged.
        /// </summary>
        private void txtTaxInc17_TextChanged(object sender, System.EventArgs e)
        {
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
            // Gross liability is built from the freshly written after-rebate figure plus surcharge
            // and cess, so the after-rebate value must be assigned first. Example: 90000 - 0 + 0 +
            // 3600 = 93600.
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        /// <summary>
        /// Same aggregate sum as txtNetTaxLiability_TextChanged, triggered from the interest side.
        /// </summary>
        private void txtTotalInterest_TextChanged(object sender, System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        /// <summary>
        /// Net liability is recomputed on a change in relief and floored at zero, as in the gross
        /// liability handler.
        /// </summary>
        private void txtTotalRelief_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text)) > 0d)
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }
        }


    /// <summary>
    /// The DTAA total box. Its setter moves two TextChanged handlers onto whatever box is assigned,
    /// so a change here re-runs the lottery-winnings and other-gross-income calculations.
    /// </summary>
    internal virtual TextBox txtDTAATotal1
    {
        get
        {
            return _txtDTAATotal1;
        }

        // MethodImplOptions.Synchronized makes the setter take a lock on the instance, so two
        // assignments cannot interleave their detach and attach steps.
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The delegates are built once per call. Removal then matches the same methods that an
            // earlier call added.
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            EventHandler value3 = txtOtherGrossIncome_TextChanged;
            // Detaching from the old box first means reassigning the same or another box never
            // leaves the handlers attached twice.
            if (_txtDTAATotal1 is not null)
            {
                _txtDTAATotal1.TextChanged -= value2;
                _txtDTAATotal1.TextChanged -= value3;
            }

            // Assigning null detaches the handlers and then attaches nothing.
            _txtDTAATotal1 = value;
            if (_txtDTAATotal1 is not null)
            {
                _txtDTAATotal1.TextChanged += value2;
                _txtDTAATotal1.TextChanged += value3;
            }
        }
    }

    /// <summary>
    /// The 234I interest box. Its setter wires it to txtInt234A_TextChanged, so editing 234I
    /// recomputes total interest, in the same detach, assign and attach order as txtDTAATotal1.
    /// </summary>
    internal virtual TextBox txtInt234I
    {
        get
        {
            return _txtInt234I;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtInt234A_TextChanged;
            if (_txtInt234I is not null)
            {
                _txtInt234I.TextChanged -= value2;
            }

            _txtInt234I = value;
            if (_txtInt234I is not null)
            {
                _txtInt234I.TextChanged += value2;
            }
        }
    }

        /// <summary>
        /// Backing field read by the txtDTAATotal1 property. It should be set only through the
        /// property, so the handlers follow it.
        /// </summary>
        private TextBox _txtDTAATotal1;

        /// <summary>
        /// Backing field for txtInt234I. Assigning it directly would bypass the handler wiring in
        /// the property.
        /// </summary>
        private TextBox _txtInt234I;


		/// <summary>
		/// Loads tax payments and TDS/TCS credits for the current assessee and year into four
		/// grids. Advance tax, both self-assessment sources and TDS/TCS rows are read in that
		/// order. After each group the grids' change handlers are called so their totals reflect
		/// the loaded rows.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Each TDS/TCS grid has its own next-row counter, because one TDSDetails record goes
			// to exactly one of the three grids.
			int intRow26Q = 0, intRow16A = 0, intRowTCS = 0;
			// The query text is kept in the shared TPITRMod1.strsql and filtered by intAssesseeNo
			// and strAY from that module.
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			int intRow, intTry;
			DataTable rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// intRow is shared by the three payment queries. Advance tax, then both
			// self-assessment tables, are appended one after another in sprAdvanceTax.
			intRow = 0;
			var loopTo = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo; intTry++)
			{
				// Grows the grid by one row only when the write position has reached the current
				// row count.
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Only advance-tax records with a positive ChallanAmount are written. Others are
				// skipped without moving intRow, so no gap is left.
				if (Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString()) > 0d)
				{
					sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanNo"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString());
					intRow += 1;
				}
			}
			// Self-assessment payments from this table are written with no amount check, each
			// labelled "SA Tax".
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + TPITRMod1.strAY + "' ;";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo1 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo1; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// The SATax table is appended after the previous rows with the same "SA Tax" label and
			// column layout.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo2; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// Recomputes the advance-tax grid totals once all three payment sources have been
			// written.
			sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// With no TDS/TCS records the loop is skipped, but the three grid refresh calls at the
			// end still run.
			if (rsTDSDetails.Rows.Count > 0)
			{
				var loopTo3 = rsTDSDetails.Rows.Count - 1;
				for (intTry = 0; intTry <= loopTo3; intTry++)
				{
					// Each of the three grids is grown as needed on every record, even though only
					// one receives it. Each grid therefore has at most one spare row beyond its
					// filled rows.
					if (intRow26Q >= sprTDS26QB_Sheet1.RowCount)
					{
						sprTDS26QB_Sheet1.RowCount += 1;
					}
					if (intRow16A >= sprTDS16A_Sheet1.RowCount)
					{
						sprTDS16A_Sheet1.RowCount += 1;
					}
					if (intRowTCS >= sprTCS_Sheet1.RowCount)
					{
						sprTCS_Sheet1.RowCount += 1;
					}
					// Routing: TDSTCS exactly "TCS" goes to sprTCS. The two named 194IB and 194IA
					// descriptions, or a DeductorTAN for which TPITRMod1.CheckPAN returns false,
					// go to sprTDS26QB. Everything else goes to sprTDS16A.
					if (Operators.CompareString(rsTDSDetails.Rows[intTry]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// A non-blank TDSFor uses the other-PAN layout: TAN in col 1, other PAN in
						// col 2, tax in col 6, claimed in col 8. A blank TDSFor uses the self
						// layout: tax in col 5, claimed in col 7, spouse PAN in col 9.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "O - Other PAN";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 2].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));

							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						else
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 9].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						// Year and amount brought forward fill columns 3 and 4 only when the
						// brought-forward amount is positive.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 3].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 4].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						intRowTCS += 1;
					}
					else if ((Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0) | (Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0) | (TPITRMod1.CheckPAN(rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString()) == false))
					{
						// The deductor TAN goes in column 3 for both the self and the other-PAN
						// layouts.
						sprTDS26QB_Sheet1.Cells[intRow26Q, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 5].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// Section code is the text before the first en dash, else before the first
						// hyphen, else the whole trimmed value. Example: "194C – contractor" gives
						// "194C". The en dash is tested first, so a hyphen inside the code
						// survives when an en dash separates the description.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						// In the other-PAN layout, AmountClaimed fills both columns 9 and 10,
						// other income goes to col 8 and amount paid to col 14.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "O - Other PAN";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							// Maps the description to an income-head code in column 15. 194IB rent
							// counts as HP and 194IA property sales as CG. A description matching
							// no case leaves column 15 unchanged.
							string switchExpr = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							// The carried-forward amount is copied as raw text, not passed through
							// Conversion.Val like the other amounts.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// The self layout puts tax deducted in col 7, the claimed amount in
							// col 10 and the amount paid in col 14.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "S - Self";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr1 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr1)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// Spouse income, amount and PAN are filled only when TDSSpouse, once
						// trimmed, equals "Yes" exactly. The comparison is binary, so "yes" does
						// not match.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 12].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 13].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow26Q += 1;
					}
					else
					{
						// In sprTDS16A the brought-forward pair is written for any nonzero amount,
						// including a negative one, unlike the positive-only test used for the
						// other two grids.
						sprTDS16A_Sheet1.Cells[intRow16A, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) != 0d)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 4].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							// Same en dash, hyphen and plain order for the section code, written
							// to column 16 of this grid.
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							// Other-PAN layout for this grid: claimed in cols 8 and 9, other
							// income in col 7, paid in col 13, head code in col 14.
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "O - Other PAN";
							sprTDS16A_Sheet1.Cells[intRow16A, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							//Pan
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr2 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr2)
							{
								// Only this grid maps the 194N description, to "NA". The other
								// heads use the same codes as sprTDS26QB.
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							// Carried-forward amount goes to column 15 as raw text.
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// Self layout for this grid: tax deducted in col 6, claimed in col 9,
							// paid in col 13.
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "S - Self";
							sprTDS16A_Sheet1.Cells[intRow16A, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr3 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr3)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// When the spouse flag is set, column 12 receives the spouse PAN,
						// replacing the OthPAN written there in the other-PAN branch.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow16A += 1;
					}
				}

			}
			// The loaded table is disposed once every record has been copied into the grids.
			rsTDSDetails.Dispose();
			// The three grid change handlers are run with a fresh SpreadView and row and column 0,
			// so their totals include the rows just loaded.
			sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}
        /// <summary>
        /// Builds the document preview through WordPopulation. Any exception is recorded with
        /// ClsError under the given location text and reported, instead of reaching the caller.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            // Clears the Visual Basic error state before the call, so an older error is not logged
            // along with a new one.
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                // The default cursor is restored only after WordPopulation returns normally.
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                // SetProjectError records the exception in the Visual Basic error state, where
                // ClsError.LogError can pick it up, before the report and the final clear.
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Copies login details from this form into frmWebBrowser's labels before showing it. The
        /// DOB and PAN are used as the user id, strefilingPwd as the password and "1" as the ITR
        /// label.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            {
                var withBlock = My.MyProject.Forms.frmWebBrowser;
                withBlock.lblDOB.Text = mskDOB.Text;
                withBlock.lblITR.Text = Conversions.ToString(1);
                withBlock.lblPWD.Text = strefilingPwd;
                withBlock.lblUseID.Text = txtPAN.Text;
                // Strings.Trim removes only the outer spaces. With a blank middle name, two spaces
                // stay between the first and last names.
                withBlock.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
                withBlock.Show();
                withBlock.BringToFront();
            }
        }

        /// <summary>
        /// Records this grid as TPITRMod1.activeSpread when the mouse is pressed on it.
        /// </summary>
        private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprBankForeign;
        }

        // Schedule 115F
        private void sprCGDeduction115F_Advance(object sender, AdvanceEventArgs e)
        {
            // Adds a row when the Advance event reports forward movement (AdvanceNext). The
            // checked addition throws rather than wrapping if the count overflows.
            var a = sprCGDeduction115F_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprCGDeduction54B_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54B_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        /// <summary>
        /// Sums column 4 of the 54B grid into its total box. The box starts as "", which
        /// Conversion.Val reads as 0.
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54EC_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        /// <summary>
        /// The 54EC total sums column 3, not column 4 as the other deduction grids do.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int row = 0;
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (row = 0; row <= loopTo; row++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[row, 3].Value));
        }

        private void sprCGDeduction54F_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54F_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        // Schedule 54
        private void sprCGDeduction54_Advance(object sender, AdvanceEventArgs e)
        {
            // Grows the section 54 grid on a forward advance, like the other Advance handlers
            // here.
            var a = sprCGDeduction54_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }


        /// <summary>
        /// Sums column 4 of every row up to NonEmptyRowCount - 1 into the section 54 total.
        /// </summary>
        private void sprCGDeduction54_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// Marks sprOS2 as TPITRMod1.activeSpread on mouse down.
        /// </summary>
        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

        private void sprOtherAllowanceDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                // Both locals refer to the same sheet, so this adds exactly one row.
                FarPoint.Win.Spread.SheetView argsheet1 = sprOtherAllowanceDetails_Sheet1;
                FarPoint.Win.Spread.SheetView argsheet = argsheet1;
                argsheet1.RowCount = checked(argsheet.RowCount + 1);
            }
        }
		
		/// <summary>
		/// Sums column 1 into the other-allowance total. The Int16 counter limits the loop to rows
		/// that fit in a short.
		/// </summary>
		private void sprOtherAllowanceDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalOtherAllowance.Text = "";
			for (Int16 intRow = 0, loopTo = checked((Int16)Conversions.ToInteger(this.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo; intRow++)
				this.txtTotalOtherAllowance.Text = Conversions.ToString(Conversion.Val(this.txtTotalOtherAllowance.Text) + Conversion.Val((object)this.sprOtherAllowanceDetails_Sheet1.Cells[intRow, 1].Value));
		}

        private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherAllowanceDetails;
        }

		/// <summary>
		/// Adds one row to the other-exempt grid on a forward advance.
		/// </summary>
		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOtherExemptDetails_Sheet1.RowCount = checked(sprOtherExemptDetails_Sheet1.RowCount + 1);
			}
		}

		/// <summary>
		/// Sums column 2 into txtOtherExemptIncome. With no filled rows the upper bound is -1, so
		/// the loop exits at once and the box stays "".
		/// </summary>
		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = "";
			short num = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[(int)num2, 2].Value)));
				// The increment is unchecked, so it wraps instead of throwing. The checked cast
				// above has already bounded the row count to a short.
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

        /// <summary>
        /// For each row, column 7 = column 5 - column 6. Column 7 is summed into pass-through
        /// income and column 8 into its TDS. Column 7 is also added to exempt pass-through when
        /// column 3 names one of the three listed sections. Example: 10000 - 2000 gives 8000.
        /// </summary>
        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // All three totals are reset before the loop, because it accumulates through the boxes
            // themselves.
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);
            short row = 0;
            var loopTo = (short)(sprPTI_Sheet1.NonEmptyRowCount - 1);
            for (row = 0; row <= loopTo; row = (short)(row + 1))
            {
                sprPTI_Sheet1.Cells[row, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[row, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[row, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 8].Value));
                if (Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 7].Value));
                }
            }
        }

        /// <summary>
        /// Marks the pass-through grid as TPITRMod1.activeSpread on mouse down.
        /// </summary>
        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active

            TPITRMod1.activeSpread = sprPTI;
        }

        /// <summary>
        /// Recomputes column 15 of the edited row. Other-PAN rows use col 8 - col 9; any other row
        /// uses col 5 + col 6 - col 9. Example: self row with 0 + 12000 - 10000 gives 2000.
        /// </summary>
        private void sprTDS16A_EditChange(System.Object sender, EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        /// <summary>
        /// Total surcharge adds the surcharge-25 box to the plain surcharge box.
        /// </summary>
        private void txtSurcharge25per_TextChanged(object sender, global::System.EventArgs e)
        {
            this.txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge25per.Text) + Conversion.Val(txtSurcharge.Text));
        }


        /// <summary>
        /// Toggles the co-owner group. Showing it sets a fixed position and size, brings it to the
        /// front and hides the tenant group. Hiding it does not show the tenant group again.
        /// </summary>
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (!grbCoOwnProperty.Visible)
            {
                grbCoOwnProperty.Visible = true;
                grbCoOwnProperty.Location = new System.Drawing.Point(11, 56);
                grbCoOwnProperty.BringToFront();
                grbCoOwnProperty.Size = new Size(700, 229);
                grbTenant.Visible = false;
            }
            else
                grbCoOwnProperty.Visible = false;
        }

        /// <summary>
        /// Appends one row to the 80G A grid on a forward advance.
        /// </summary>
        private void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_spr80GA_Sheet1 = spr80GA_Sheet1;
                var_spr80GA_Sheet1.RowCount = checked(var_spr80GA_Sheet1.RowCount + 1);
            }
        }

        private void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Unlike the other Advance handlers, this inserts one row at index
                // NonEmptyRowCount, just after the last filled row, rather than at the end of the
                // sheet.
                spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_spr80GC_Sheet1 = spr80GC_Sheet1;
                var_spr80GC_Sheet1.RowCount = checked(var_spr80GC_Sheet1.RowCount + 1);
            }
        }

        private void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_spr80GD_Sheet1 = spr80GD_Sheet1;
                var_spr80GD_Sheet1.RowCount = checked(var_spr80GD_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Adds a payment row on a forward advance. FillScheduleTDS grows this grid the same way
        /// while loading.
        /// </summary>
        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprAdvanceTax_Sheet1 = sprAdvanceTax_Sheet1;
                var_sprAdvanceTax_Sheet1.RowCount = checked(var_sprAdvanceTax_Sheet1.RowCount + 1);
            }
        }

        private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprIncChargebleIT3_Sheet1 = sprIncChargebleIT3_Sheet1;
                var_sprIncChargebleIT3_Sheet1.RowCount = checked(var_sprIncChargebleIT3_Sheet1.RowCount + 1);
            }
        }

        private void sprMinorIncome_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprMinorIncome_Sheet1 = sprMinorIncome_Sheet1;
                var_sprMinorIncome_Sheet1.RowCount = checked(var_sprMinorIncome_Sheet1.RowCount + 1);
            }
        }

        private void sprSalary_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprSalary_Sheet1 = sprSalary_Sheet1;
                var_sprSalary_Sheet1.RowCount = checked(var_sprSalary_Sheet1.RowCount + 1);
            }
        }

        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprTDS16A_Sheet1 = sprTDS16A_Sheet1;
                var_sprTDS16A_Sheet1.RowCount = checked(var_sprTDS16A_Sheet1.RowCount + 1);
            }
        }

        private void sprTDS16_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView var_sprTDS16_Sheet1 = sprTDS16_Sheet1;
                var_sprTDS16_Sheet1.RowCount = checked(var_sprTDS16_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Gross total income = balance after set-off - brought-forward losses, floored at zero.
        /// Example: 500000 - 600000 gives 0.
        /// </summary>
        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text)) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }
        /// <summary>
        /// Clamps the special-income total, rounds the balance through
        /// TPITRMod1.RoundNumberToNearest10 and Math.Round, and derives aggregate income and AMT
        /// total income.
        /// </summary>
        private void txtBalanceTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtSchSITotalIncome.Text) < 0d)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(0);
            }

            // Under the new regime the shared TPITRMod1.dblExemptionSlab is overwritten, and that
            // value also applies to any later code that reads it.
            if (blnNewTaxRegime)
                TPITRMod1.dblExemptionSlab = 400000;

            // Rewriting this box's own text with the rounded value makes the following comparisons
            // use the rounded figure.
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));

            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }

            // Aggregate income is non-zero only when balance - special income exceeds the slab.
            // Agricultural income is added only when positive. Example: 700000 - 100000 = 600000 >
            // 400000 with agri 50000 gives 650000, while 450000 - 100000 gives 0.
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
            }
            else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) > 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
            }
            else
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }

            txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            // AMT total income is the balance only when the regime box reads exactly "No". Any
            // other text gives 0.
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
            {
                txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            }
            else
            {
                txtAMTTotInc.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Balance total income = gross total income - Chapter VI-A deductions, floored at zero,
        /// then rounded through the same helper and Math.Round.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text)) < 0d)
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))));
            }
        }

        /// <summary>
        /// Total other-source income adds other income, special-rate income and race-horse income.
        /// txtOtherIncome_TextChanged runs the same sum.
        /// </summary>
        private void txtIncSplRate_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        /// <summary>
        /// The LTCG total is the 125-percent box plus the DTAA special-rate box. The box this
        /// handler is named for is not read.
        /// </summary>
        private void txtLTCGwithIndex_TextChanged(object sender, EventArgs e)
        {
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCGSpecialRateDTAA.Text));
        }


        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        /// <summary>
        /// The STCG total adds the 20 percent, 30 percent, applicable-rate and DTAA boxes. The
        /// 15-percent box the handler is named for is not part of the sum.
        /// </summary>
        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG20Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGSpecialRateDTAA.Text));
        }

        /// <summary>
        /// Floors other-source, house-property and txtBTI3e at zero in place, then totals them with
        /// salary. Salary is not floored. Example: salary 300000, HP -20000, other 10000 gives
        /// 310000.
        /// </summary>
        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotalOtherSourceIncome.Text) < 0d, 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPIncome.Text) < 0d, 0, Conversion.Val(txtHPIncome.Text)));
            txtBTI3e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBTI3e.Text) < 0d, 0, Conversion.Val(txtBTI3e.Text)));
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBTI3e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
        }

        /// <summary>
        /// Under the new regime it sets the shared exemption slab, then copies txtSplIncome,
        /// rounded to a whole number, into the special-income total.
        /// </summary>
        private void txtSplIncome_TextChanged(object sender, EventArgs e)
        {
            if (blnNewTaxRegime == true) {
                TPITRMod1.dblExemptionSlab = 400000;
            }
            long BalanceTaxableIncome = (long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text));
            long totalIncome = (long)Math.Round(Conversion.Val(txtSplIncome.Text));
            txtSchSITotalIncome.Text = Conversions.ToString(totalIncome);
        }

        /// <summary>
        /// A negative STCG total is replaced by 0 before capital-gains income = STCG + LTCG is
        /// computed.
        /// </summary>
        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotalSTCG.Text) < 0d)
            {
                txtTotalSTCG.Text = Conversions.ToString(0);
            }

            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        /// <summary>
        /// Balance after set-off = total income - current-year losses, floored at zero.
        /// txtBalanceAftSetOff_TextChanged reads it next.
        /// </summary>
        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text)) < 0d)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
        }
    }
}
