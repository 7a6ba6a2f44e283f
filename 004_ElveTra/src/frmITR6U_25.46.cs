/*
 * Event handlers and recalculation routines for one income-tax return form whose entries live in
 * FarPoint spread sheets and text boxes. Most handlers read cells or boxes with Conversion.Val,
 * derive totals, write them back, and then call other change handlers directly with null arguments
 * so that dependent figures refresh in a chain. The house-property column math in HPCalculation
 * feeds a set of summary boxes. Several text boxes form a cascade in which setting one box's Text
 * fires the next box's TextChanged handler.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.Xml;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using ElveTra;
using Word = Microsoft.Office.Interop.Word;
using FarPoint.Win;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using Interop = Newtonsoft.Json;
using Formatting = Newtonsoft.Json.Formatting;
using IO = System.IO;
using Syncfusion.Pdf;
namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Recomputes one house-property column, intCol, from its input rows, then rebuilds every
		/// summary box from scratch across columns 1 through NonEmptyColumnCount - 1. Example: row
		/// 9 = 120000, row 10 = 10000, row 11 = 0 gives row 12 = 10000 and row 13 = 110000. With
		/// row 4 "True" and row 5 = 0.5, row 14 = 55000, row 15 = 16500. With row 16 = 20000, row
		/// 17 = 36500, and with row 18 = 0, row 19 = 18500.
		/// </summary>
		private void HPCalculation(short intCol)
		{
			double dblActualRentRecd = 0;
			double dblTaxPaidLocalAuth = 0;
			double dblInterest = 0;
			double dblTotalDeduction = 0;
			dblActualRentRecd = Conversion.Val(this.sprHouseProperty_Sheet1.Cells[9, intCol].Value);
			dblTaxPaidLocalAuth = Conversion.Val(this.sprHouseProperty_Sheet1.Cells[10, intCol].Value);
			dblInterest = Conversion.Val(this.sprHouseProperty_Sheet1.Cells[11, intCol].Value);
			// Row 12 is the sum of rows 10 and 11, and row 13 is row 9 less that sum, so rows 10
			// and 11 both reduce the balance.
			dblTotalDeduction = dblTaxPaidLocalAuth + dblInterest;
			this.sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblTotalDeduction;
			this.sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblActualRentRecd - dblTotalDeduction;
			//To maintain value balance in case of negative
			if (Conversion.Val(this.sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
			{
				this.sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
			}
			// When row 4 holds "True", row 14 is the balance scaled by the factor in row 5,
			// otherwise it is the balance itself. Both results are rounded to whole numbers.
			if (Operators.ConditionalCompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
			{
				this.sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(this.sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(this.sprHouseProperty_Sheet1.Cells[13, intCol].Value));
			}
			else
			{
				this.sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(this.sprHouseProperty_Sheet1.Cells[13, intCol].Value));
			}
			// The 30 percent figure in row 15 is taken only from a positive row 14 amount. A zero
			// or negative amount leaves row 15 at 0.
			if (Conversion.Val(this.sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
			{
				this.sprHouseProperty_Sheet1.Cells[15, intCol].Value = Math.Round(Conversion.Val(this.sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3d);
			}
			else
			{
				this.sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
			}
			
			// Row 17 adds the 30 percent figure to row 16. Row 19 then subtracts row 17 from row
			// 14 and adds row 18, so row 19 can go negative even though row 13 cannot.
			this.sprHouseProperty_Sheet1.Cells[17, intCol].Value = Conversion.Val(this.sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[16, intCol].Value);
			this.sprHouseProperty_Sheet1.Cells[19, intCol].Value = Conversion.Val(this.sprHouseProperty_Sheet1.Cells[14, intCol].Value) - Conversion.Val(this.sprHouseProperty_Sheet1.Cells[17, intCol].Value) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[18, intCol].Value);
			// The boxes are emptied before the loop because each iteration adds to the box's
			// current Val, so leftover text would be counted again.
			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txTownedPropertyValue.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			txtTotalHPIncome.Text = "";
			txtTotalHousePropIncome.Text = "";
			int i = 0;
			// Column 0 is skipped, and the loop bound relies on NonEmptyColumnCount. A column
			// beyond the last non-empty one is not summed.
			for (i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++)
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[9, i].Value));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[10, i].Value));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[11, i].Value));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[12, i].Value));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[13, i].Value));
				txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(this.sprHouseProperty_Sheet1.Cells[14, i].Value)));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[15, i].Value));
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[16, i].Value));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[17, i].Value));
				txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(this.sprHouseProperty_Sheet1.Cells[18, i].Value));
				//To maintain value balance in case of negative
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(this.sprHouseProperty_Sheet1.Cells[19, i].Value)));
			}
		}
		
		//Tenant Details popup
		private void btnTenantDetails_Click(System.Object sender, System.EventArgs e)
		{
			// Acts as a toggle. The group box is moved, sized and brought to the front only when
			// it is being shown, and is simply hidden otherwise.
			if (!grbTenant.Visible)
			{
				grbTenant.Visible = true;
			grbTenant.Location = new System.Drawing.Point(11, 56);
			//This changes its position relative to the form.
			grbTenant.BringToFront();
			grbTenant.Size = new System.Drawing.Size(428, 155);
			//this will change its size.
			}
			else
			{
				grbTenant.Visible = false;
			}
		}
		
		
		/// <summary>
		/// After hiding the panel, the two change handlers are called with null arguments, so both
		/// must tolerate a null sender and event args. The deduction sheet is refreshed before the
		/// long-term gains sheet.
		/// </summary>
		private void btnLTCG9_Click(System.Object eventSender, System.EventArgs eventArgs)
		{
			
			this.pnlLTCG9.Visible = false;		
			
			sprDeduct9_Change(null, null);
			sprLTCG_Change(null, null);
		}
		
		private void txtDTAA_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
		}

		private void picValidateJson_Click(System.Object sender, System.EventArgs e)
		{
			// Passes the return type "6U" and an empty second argument to the validator's
			// ITRSelection.
			JsonValidationSW clsValidation = new JsonValidationSW();
			clsValidation.ITRSelection("6U", "");
		}
		
		private void picValidateJson_MouseEnter(System.Object sender, System.EventArgs e)
		{
			ToolTip1.SetToolTip(this.picValidateJson, "Validate Json File with Json Validator [F7]");
		}
		
		/// <summary>
		/// Copies row 17, columns 5 and 6, of the MAT credit sheet into the two boxes. Val turns
		/// non-numeric cell content into 0.
		/// </summary>
		private void sprMATC_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{

			this.txtAmtTaxCredUs115JAA.Text = Conversions.ToString(Conversion.Val(this.sprMATC_Sheet1.Cells[17, 5].Value));
			this.txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(Conversion.Val(this.sprMATC_Sheet1.Cells[17, 6].Value));
		}
		
		private void sprCGSetOffLOsses_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			
			//2/7/2019 to automate computation
			if (!this.chkEditGCSetoff.Checked)
			{
				this.CGIntraSetoff();
			}

			if (this.Chkmanual.Checked)
			{
				this.CGSetOff();
			}

			// Rows 1 to 9 of column 12 hold the post-set-off amounts. The nine boxes receive the
			// raw cell values, while txtTotalCG adds their Val results.
			this.txtSTCG15Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
			this.txtSTCG20Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
			this.txtSTCG30Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
			this.txtSTGCAppRate.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
			this.txtSTCGDTAARate.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
			this.txtLTCG15Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
			this.txtLTCG125Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
			this.txtLTCG20Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
			this.txtLTCGDTAARate.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
			this.txtTotalCG.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value) + Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
		}
		
		private void txtBalanceAftSetOff_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			
			// Gross total income is the balance after set-off less the brought-forward losses,
			// never below 0. Example: a balance of 0 and 100000 of brought-forward losses gives 0.
			if (Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text) < 0)
			{
				this.txtGrossTotalIncome.Text = Conversions.ToString(0);
				return;
			}
			
			this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text));
		}
		
		private void txtTotal_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			
			// The balance after set-off is the total less current-year losses, floored at 0.
			// Example: a total of 500000 and losses of 600000 gives 0. Setting
			// txtBalanceAftSetOff.Text raises its TextChanged handler when the text changes, which
			// recomputes gross total income.
			if (Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text) > 0)
			{
				this.txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text));
			}
			else
			{
				this.txtBalanceAftSetOff.Text = Conversions.ToString(0);
			}
		}
		
		private void txtLossesOfCurrentYear_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			
			// Same computation as txtTotal_TextChanged, so the balance stays current whichever of
			// the two inputs is edited.
			if (Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text) > 0)
			{
				this.txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text));
			}
			else
			{
				this.txtBalanceAftSetOff.Text = Conversions.ToString(0);
			}
		}
		
		private void txtBfLossesSetOff_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			
			// Same computation as txtBalanceAftSetOff_TextChanged, run when the brought-forward
			// losses change instead of the balance.
			if (Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text) < 0)
			{
				this.txtGrossTotalIncome.Text = Conversions.ToString(0);
				return;
			}
			
			this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text));
		}
		
		private void txtTaxOthProvCurrAssYr_TextChanged(System.Object sender, System.EventArgs e)
		{
			// At most one of the two results is positive. Example: 115JB tax of 80000 and
			// other-provision tax of 50000 puts 30000 in MAT sheet cell [16, 2] and sets the
			// credit box to 0. Equal amounts give 0 for both.
			if (Conversion.Val(this.txtTaxUs115JBCurrAssYr.Text) > Conversion.Val(this.txtTaxOthProvCurrAssYr.Text))
			{
				this.sprMATC_Sheet1.Cells[16, 2].Value = Conversion.Val(this.txtTaxUs115JBCurrAssYr.Text) - Conversion.Val(this.txtTaxOthProvCurrAssYr.Text);
			}
			else
			{
				this.sprMATC_Sheet1.Cells[16, 2].Value = 0;
			}
			if (Conversion.Val(this.txtTaxOthProvCurrAssYr.Text) > Conversion.Val(this.txtTaxUs115JBCurrAssYr.Text))
			{
				this.txtAmtOfTaxWithCred.Text = Conversions.ToString(Conversion.Val(this.txtTaxOthProvCurrAssYr.Text) - Conversion.Val(this.txtTaxUs115JBCurrAssYr.Text));
			}
			else
			{
				this.txtAmtOfTaxWithCred.Text = Conversions.ToString(0);
			}
			// Called directly because writing the cell from code does not go through the sheet's
			// change handler, so the row 17 boxes are refreshed here.
			sprMATC_Change(null, null);
			
		}
		
		private void mnuInsertRow_Click(System.Object eventSender, System.EventArgs eventArgs)
		{
			// Insertion targets whichever spread TPITRMod1 currently records as active.
			TPITRMod1.InsertRows(TPITRMod1.activeSpread);
		}
		
		private void mnuDeleteRow_Click(System.Object eventSender, System.EventArgs eventArgs)
		{
			
			// The house-property spread is excluded, so this menu deletes no rows from it.
			if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) != 0)
			{
				TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
				// After a deletion, the handler that matches the active spread's name is rerun to
				// refresh dependent totals. A spread name not listed gets no recalculation.
				string switchVar = TPITRMod1.activeSpread.Name;
				switch (switchVar)
				{
					case "sprOSOther":
						sprOSOther_Change(null, null);
						break;
					case "sprOS2":
						sprOS2_Change(null, null);
						break;
					case "sprDeduction":
						sprDeduction_Change(null, null);
						break;
					case "spr80GA":
						spr80GA_Change(null, null);
						break;
					case "spr80GB":
						spr80GB_Change(null, null);
						break;
					case "spr80GC":
						spr80GC_Change(null, null);
						break;
					case "spr80GD":
						spr80GD_Change(null, null);
						break;
					case "sprIncChargebleIT3":
						sprIncChargebleIT3_Change(null, null);
						break;
					case "sprAdvanceTax":
						sprAdvanceTax_Change(null, null);
						break;
					case "sprTDS16A":
						sprTDS16A_Change(null, null);
						break;
					case "sprTDS26QB":
						sprTDS26QB_Change(null, null);
						break;
					case "sprTCS":
						sprTCS_Change(null, null);
						break;
					case "sprITR2SchdTR":
						sprITR2SchdTR_Change(null, null);
						break;
					case "sprSchUD":
						sprSchUD_Change(null, null);
						break;
					case "sprSch10AA":
						sprSch10AA_Change(null, null);
						break;
					case "sprIASDetails":
						sprIASDetails_Change(null, null);
						break;
					case "sprSchICDS":
						sprSchICDS_Change(null, null);
						break;
					case "sprCG112A":
						sprCG112A_Change(null, null);
						break;
					case "sprCG115AD":
						sprCG115AD_Change(null, null);
						break;
					case "sprHPInteres":
						sprHPInterest_Change(null, null);
						break;
				}
				
			}
		}
	}
}
