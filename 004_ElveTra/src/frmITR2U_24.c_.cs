/*
 * Prints the sheet the user last clicked, keeps the form's derived totals in step as fields
 * change, sets toolbar tooltips and opens a help link. Printing depends on shared state in
 * TPITRMod1: activeSpread picks the sheet and its total text box, strAY goes into the header, and
 * PrintSpreadSheet does the output. The TextChanged and spread Change handlers write into other
 * text boxes, so one edit can set off a chain of recalculations. Every amount is read with
 * Conversion.Val, so blank or non-numeric text counts as zero and never throws.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Windows.Forms;
#pragma warning disable 1591

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{
		#region Event Handlers

		/// <summary>
		/// Prints whichever sheet TPITRMod1.activeSpread points to, with a header naming the
		/// assessee and assessment year. Sheets that have a matching total text box print a
		/// "Total:" footer. The other sheets print with no footer.
		/// </summary>
		private void mnuPrint_Click(Object eventSender, EventArgs eventArgs)
		{
			string printFooter=null;
			// activeSpread is null until a sheet has been selected elsewhere. Without this guard,
			// reading its Name below would throw, so the user is told to click a sheet first.
			if (TPITRMod1.activeSpread == null)
			{
				
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			
			// The header ends with the Tag of whichever control has focus, so what that Tag holds
			// at click time changes the printed header.
			string printHeader = "/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n" + this.ActiveControl.Tag + "/n";
			
			// The choice is made on the control's Name string, so renaming a spread control
			// silently drops it from printing. Any name not listed here does nothing.
			switch(TPITRMod1.activeSpread.Name)
			{
				// This case is the only one with a total that prints even when the total is zero
				// or blank. The total decides only whether a footer is added, and printFooter
				// stays null otherwise.
				case "sprSalary" :
					 
					if (Conversion.Val(this.txtSalaryIncome.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal: " + this.txtSalaryIncome.Text;
					}
					 
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					break;
				// From here through sprIncChargebleIT3 and the TDS sheets, the sheet prints only
				// when its total is above zero. For example, a total of "0" or "" gives Val = 0,
				// so nothing is printed and no message is shown.
				case "sprHouseProperty" :
					 
					if (Conversion.Val(this.txtHousePropIncome.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal: " + this.txtHousePropIncome.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprCGDeduct" :
					 
					if (Conversion.Val(this.txtTotalDeductClaim.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeductClaim.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprOSOther" :
					 
					if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprDTAA" :
					 
					if (Conversion.Val(this.txtDTAA.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtDTAA.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprDeduction" :
					 
					if (Conversion.Val(this.txtTotalDeduction.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeduction.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "spr80GA" :
					 
					if (Conversion.Val(this.txtELgAmtDonationA.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationA.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "spr80GB" :
					 
					if (Conversion.Val(this.txtELgAmtDonationB.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationB.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "spr80GC" :
					 
					if (Conversion.Val(this.txtELgAmtDonationC.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationC.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "spr80GD" :
					 
					if (Conversion.Val(this.txtELgAmtDonationD.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationD.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprIncChargebleIT3" :
					 
					if (Conversion.Val(this.txtSITAXTotal.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtSITAXTotal.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprAdvanceTax" :
					 
					if (Conversion.Val(this.txtTotalAdvanceTax.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotalAdvanceTax.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprTDS16" :
					 
					if (Conversion.Val(this.txtTotalTDS16.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS16.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprTDS16A" :
					 
					if (Conversion.Val(this.txtTDS16A.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTDS16A.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprTDS26QB" :
					 
					if (Conversion.Val(this.txtSellerTDS.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtSellerTDS.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchdTR" :
					 
					if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0)
					{
						printFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
						 
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				// The remaining cases have no total box, so printFooter is still null when passed
				// on. Printing is gated on the sheet's NonEmptyRowCount instead.
				case "sprSchBA" :
					 
					// An empty sheet (NonEmptyRowCount = 0) is skipped quietly rather than printed
					// blank.
					if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprMinorIncome" :
					 
					if (this.sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchdFSI" :
					 
					if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchFAC" :
					 
					if (this.sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchFAD" :
					 
					if (this.sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchFAE" :
					 
					if (this.sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchFAF" :
					 
					if (this.sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchFAG" :
					 
					if (this.sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprSchITR2FAA" :
					 
					if (this.sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2SchFAB" :
					 
					if (this.sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprITR2CoOwnerProp" :
					 
					if (this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprTenantDetails" :
					 
					if (this.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprSTCG1" :
					 
					if (this.sprSTCG1_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprSTCG2" :
					 
					if (this.sprSTCG2_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "sprDeduct8" :
					 
					if (this.sprDeduct8_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "spr80GGC" :
					 
					if (this.spr80GGC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
				case "spr80DD" :
					 
					if (this.spr80DD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printHeader, printFooter);
					}
					 
					break;
			}
			
		}

		/// <summary>
		/// Rebuilds txtDTAA from column 0 of each non-empty row in sprOS2, using column 6
		/// ("Yes"/"No") and the residential status to decide which rows count.
		/// </summary>
		private void spros2_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The total is reset before the loop so each change recomputes it from scratch rather
			// than adding to the old value.
			this.txtDTAA.Text = 0.ToString();
			
			// With no non-empty rows, loopTo is -1 and the loop body never runs, leaving the total
			// at 0. A count above Int16.MaxValue + 1 would make Convert.ToInt16 throw
			// OverflowException.
			var loopTo = Convert.ToInt16(this.sprOS2_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
			{
				// For a Non-Resident, rows marked "Yes" are added. Both sides of & are always
				// evaluated, since it does not short-circuit.
				if (this.cboResStatus.Text == "Non-Resident" & this.sprOS2_Sheet1.Cells[(int) i, 6].Text == "Yes")
				{
					this.txtDTAA.Text = (Conversion.Val(this.txtDTAA.Text) + Conversion.Val(this.sprOS2_Sheet1.Cells[(int) i, 0].Value)).ToString();
				}
				else if (this.cboResStatus.Text == "Non-Resident" & this.sprOS2_Sheet1.Cells[(int) i, 6].Text == "No")
				{
					// A "No" row for a Non-Resident sets the running total back to 0. For example,
					// with rows Yes 100, No 50, Yes 30, the loop ends at 30, because only "Yes"
					// rows after the last "No" row remain in the sum.
					this.txtDTAA.Text = 0.ToString();
				}
				else
				{
					// For any status other than "Non-Resident", every row's column 0 is added
					// whatever column 6 says, including blanks.
					this.txtDTAA.Text = (Conversion.Val(this.txtDTAA.Text) + Conversion.Val(this.sprOS2_Sheet1.Cells[(int) i, 0].Value)).ToString();
				}
			}
		}

		/// <summary>
		/// Splits the balance between tax payable and refund, so exactly one of the two boxes is
		/// non-zero after it runs. txtAggregateLiability_TextChanged repeats the same logic so that
		/// editing either input recomputes the split.
		/// </summary>
		private void txtTotalTaxesPaid_TextChanged(Object eventSender, EventArgs eventArgs)
		{
			
			// Only a strictly positive balance counts as payable. When liability equals taxes
			// paid, the difference is 0 and control goes to the refund branch, which writes a
			// refund of round(0).
			if (Conversion.Val(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text)) > 0)
			{
				
				// For example, liability 12,345 minus paid 10,000 gives 2,345. That goes through
				// TPITRMod1.RoundNumberToNearest10, then Math.Round, and the opposite box is
				// cleared to 0.
				this.txtTaxPayable.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text))).ToString();
				this.txtRefund.Text = 0.ToString();
			}
			else
			{
				// The operands are swapped here so the refund is taken from a non-negative
				// difference.
				this.txtRefund.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text))).ToString();
				this.txtTaxPayable.Text = 0.ToString();
			}
		}


		/// <summary>
		/// Copies the allowable deduction into the Chapter VI-A box as a number, so non-numeric
		/// text becomes "0".
		/// </summary>
		private void txtTotalDeductionAllowable_TextChanged(Object eventSender, EventArgs eventArgs)
		{
			this.txtDeductionChapVIA.Text = (Conversion.Val(this.txtTotalDeductionAllowable.Text)).ToString();
		}

		/// <summary>
		/// TDS paid is the sum of three boxes. It is recomputed only when this handler runs, and
		/// the other two boxes are read as they stand at that moment.
		/// </summary>
		private void txtTotalTDS16_TextChanged(Object eventSender, EventArgs eventArgs)
		{
			this.txtTDSPaid.Text = (Conversion.Val(this.txtTotalTDS16.Text) + Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(this.txtSellerTDS.Text)).ToString();
		}

		/// <summary>
		/// Normalises the TCS total through Val before copying it, so an empty source gives "0".
		/// </summary>
		private void txtTotalTCS_TextChanged(Object eventSender, EventArgs eventArgs)
		{
			this.txtTCSPaid.Text = (Conversion.Val(this.txtTotalTCS.Text)).ToString();
		}

		private void PicFillFrmComputation_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicFillFrmComputation, "Fill from Computation [F2]");
		}

		/// <summary>
		/// Sets the tooltip on PicGenerateJson rather than on a control named after this handler,
		/// so the text appears wherever that control is shown.
		/// </summary>
		private void PicGenerateXML_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicGenerateJson, "Generate Json [F6]");
		}

		private void PicImportXML_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicImportJson, "Import Json File [F10]");
		}
		
		private void PicNonEReturnAckno_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
		}

		private void PicPreview_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicPreview, "Preview [F8]");
		}

		private void PicPrint_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicPrint, "Print [F9]");
		}

		/// <summary>
		/// The tooltip shows TPITRMod1.DBPath with "\ITR" added. It is rebuilt on every
		/// mouse-enter, so a changed DBPath shows up the next time the pointer enters.
		/// </summary>
		private void PicSave_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
		}

		private void PicUploadReturn_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.PicValidateData, "Validate Data [F4]");
		}

		private void picValidateXML_MouseEnter(Object eventSender, EventArgs eventArgs)
		{
			this.ToolTip1.SetToolTip(this.picValidateJson, "Validate Json File with Json Validator [F7]");
		}

		private void PicDSC_Click(Object eventSender, EventArgs eventArgs)
		{
		}

		/// <summary>
		/// Opens a fixed web document through Process.Start, which hands the address to the
		/// system's default handler.
		/// </summary>
		private void Label112_Click(Object eventSender, EventArgs eventArgs)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%202_Validation%20Rules_AY2024-25_V1.0.pdf#");
		}

		/// <summary>
		/// Runs the same payable/refund split as txtTotalTaxesPaid_TextChanged, so the result is
		/// the same whichever of the two inputs changed last.
		/// </summary>
		private void txtAggregateLiability_TextChanged(Object eventSender, EventArgs eventArgs)
		{
			if (Conversion.Val(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text)) > 0)
			{
				//Tax Payable
				
				this.txtTaxPayable.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text))).ToString();
				this.txtRefund.Text = 0.ToString();
			}
			else
			{
				//Refund
				this.txtRefund.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text))).ToString();
				this.txtTaxPayable.Text = 0.ToString();
			}
		}

		#endregion

	}
}
#pragma warning restore 1591
