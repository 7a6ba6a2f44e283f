/*
 * Prints whichever spreadsheet is currently selected, under a header, recomputes derived totals
 * when certain text boxes change, and sets tooltips for the toolbar pictures. Printing reads the
 * shared TPITRMod1.activeSpread, so the user has to click a sheet before choosing print. Tax
 * payable and refund are worked out from aggregate liability and taxes paid by two identical
 * handlers, so editing either box refreshes both results. The other handlers copy or add box
 * values into summary fields through Conversion.Val, so blank or non-numeric text counts as zero.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_25 : Form
	{
		/// <summary>
		/// Builds a header from the assessee name, the assessment year and the active control's
		/// Tag, then picks by sheet name whether and how to call TPITRMod1.PrintSpreadSheet.
		/// </summary>
		private void mnuPrint_Click(object sender, EventArgs e)
		{
			// Stays null for every sheet whose case never assigns it, so those sheets print
			// without a total line.
			string           prnOption = default;
			// With no sheet selected there is nothing to print, so the user is asked to click a
			// sheet first.
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			
			// The "/n" markers break the header into lines. The Tag is an object, so it is joined
			// through late-bound Operators.AddObject and then turned back into a string.
			string strFile            = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n", this.ActiveControl.Tag), "/n"));
			var  activeSpread         = TPITRMod1.activeSpread.Name;
			// A sheet name with no matching case prints nothing and shows no message.
			switch (activeSpread)
			{
				// The salary sheet always prints. The total line is added only when the salary
				// income is above zero, and otherwise prnOption is still null.
				case "sprSalary":
					if (Conversion.Val(this.txtSalaryIncome.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total: " + this.txtSalaryIncome.Text;
					}
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					break;
				// From here through sprITR2SchdTR, a sheet prints only when its matching total box
				// is above zero, and the option string ends with "Total:" plus that box's text. A
				// zero or blank total prints nothing.
				case "sprHouseProperty":
					if (Conversion.Val(this.txtHousePropIncome.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total: " + this.txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprCGDeduct":
					if (Conversion.Val(this.txtTotalDeductClaim.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtTotalDeductClaim.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprOSOther":
					if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprDTAA":
					if (Conversion.Val(this.txtDTAA.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtDTAA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprDeduction":
					if (Conversion.Val(this.txtTotalDeduction.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "spr80GA":
					if (Conversion.Val(this.txtELgAmtDonationA.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtELgAmtDonationA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "spr80GB":
					if (Conversion.Val(this.txtELgAmtDonationB.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtELgAmtDonationB.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "spr80GC":
					if (Conversion.Val(this.txtELgAmtDonationC.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtELgAmtDonationC.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "spr80GD":
					if (Conversion.Val(this.txtELgAmtDonationD.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtELgAmtDonationD.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprIncChargebleIT3":
					if (Conversion.Val(this.txtSITAXTotal.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprAdvanceTax":
					if (Conversion.Val(this.txtTotalAdvanceTax.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprTDS16":
					if (Conversion.Val(this.txtTotalTDS16.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprTDS16A":
					if (Conversion.Val(this.txtTDS16A.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprTDS26QB":
					if (Conversion.Val(this.txtSellerTDS.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0.0)
					{
						prnOption = "/fz\"9\"/fb1" + "/r" + "Total:" + this.txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				// From here to the end of the switch, a sheet prints only when it has at least one
				// non-empty row, and no total line is added because prnOption is still null.
				case "sprSchBA":
					if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprMinorIncome":
					if (this.sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchdFSI":
					if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchFAC":
					if (this.sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchFAD":
					if (this.sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchFAE":
					if (this.sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchFAF":
					if (this.sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchFAG":
					if (this.sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprSchITR2FAA":
					if (this.sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2SchFAB":
					if (this.sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprITR2CoOwnerProp":
					if (this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprTenantDetails":
					if (this.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprSTCG1":
					if (this.sprSTCG1_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprSTCG2":
					if (this.sprSTCG2_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "sprDeduct8":
					if (this.sprDeduct8_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "spr80GGC":
					if (this.spr80GGC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
				case "spr80DD":
					if (this.spr80DD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFile, prnOption);
					}
					break;
			}
		}

		/// <summary>
		/// Rebuilds txtDTAA as a running total of column 0 in the sprOS2 sheet whenever that sheet
		/// changes, taking the residential status and the "Yes"/"No" value in column 6 into
		/// account.
		/// </summary>
		private void spros2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The total restarts at zero on every change, so earlier sums never build up.
			this.txtDTAA.Text = Conversions.ToString(0);
			// With an empty sheet, num is -1, the loop does not run, and txtDTAA stays "0".
			int num = checked((int)this.sprOS2_Sheet1.NonEmptyRowCount - 1);
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
					break;
				}
				// For a non-resident, a row adds its column 0 value only when column 6 reads
				// exactly "Yes". The comparison is case-sensitive.
				if (Operators.CompareString(this.cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(this.sprOS2_Sheet1.Cells[num2, 6].Text, "Yes", false) == 0)
				{
					this.txtDTAA.Text = Conversions.ToString(Conversion.Val(this.txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS2_Sheet1.Cells[num2, 0].Value)));
				}
				else if (Operators.CompareString(this.cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(this.sprOS2_Sheet1.Cells[num2, 6].Text, "No", false) == 0)
				{
					// A non-resident row marked "No" sets the running total back to zero, so only
					// "Yes" rows after the last "No" row count. For example, rows Yes 100, No 50,
					// Yes 30 give 30.
					this.txtDTAA.Text = Conversions.ToString(0);
				}
				else
				{
					// For any other status, and for a non-resident row whose column 6 is neither
					// "Yes" nor "No", the column 0 value is added. For a resident with rows 100
					// and 50 the total is 150.
					this.txtDTAA.Text = Conversions.ToString(Conversion.Val(this.txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS2_Sheet1.Cells[num2, 0].Value)));
				}
				num2 = checked(num2 + 1);
			}
		}

		/// <summary>
		/// Sets the payable and refund boxes from liability minus taxes paid. Exactly one of them
		/// gets the difference and the other is set to zero. txtAggregateLiability_TextChanged
		/// holds the same logic and must be kept in step with this handler.
		/// </summary>
		private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
		{
			// A positive difference means tax is due. A zero difference takes the else branch,
			// which leaves both payable and refund at 0.
			if (Conversion.Val(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text)) > 0.0)
			{
				if (this.blnDoNotRoundChallan)
				{
					// Unrounded path. For example, liability 12345 and paid 10000 give a payable
					// of 2345.
					this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text));
				}
				else
				{
					// When blnDoNotRoundChallan is false, the difference goes through
					// TPITRMod1.RoundNumberToNearest10 and then Math.Round before it is shown.
					this.txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text))));
				}
				this.txtRefund.Text = Conversions.ToString(0);
			}
			else
			{
				if (this.blnDoNotRoundChallan)
				{
					// Here paid is at least the liability, so the refund is paid minus liability.
					// For example, paid 10000 and liability 9000 give a refund of 1000.
					this.txtRefund.Text = Conversions.ToString(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text));
				}
				else
				{
					this.txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text))));
				}
				this.txtTaxPayable.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Copies the allowable deduction total into the Chapter VI-A field. Passing it through Val
		/// turns blank text into "0".
		/// </summary>
		private void txtTotalDeductionAllowable_TextChanged(object sender, EventArgs e)
		{
			this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeductionAllowable.Text));
		}

		/// <summary>
		/// TDS paid is the sum of the three TDS boxes. This handler runs only when txtTotalTDS16
		/// changes, so edits to the other two boxes are not picked up here.
		/// </summary>
		private void txtTotalTDS16_TextChanged(object sender, EventArgs e)
		{
			this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTDS16.Text) + Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(this.txtSellerTDS.Text));
		}

		/// <summary>
		/// Copies total TCS into the TCS paid field, with non-numeric text becoming 0.
		/// </summary>
		private void txtTotalTCS_TextChanged(object sender, EventArgs e)
		{
			this.txtTCSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text));
		}

		/// <summary>
		/// Each MouseEnter handler below sets a tooltip naming a toolbar action and its function
		/// key.
		/// </summary>
		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicFillFrmComputation, "Fill from Computation [F2]");
		}

		private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicGenerateJson, "Generate Json [F6]");
		}

		private void PicImportXML_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicImportJson, "Import Json File [F10]");
		}

		private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
		}

		private void PicPreview_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicPreview, "Preview [F8]");
		}

		private void PicPrint_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicPrint, "Print [F9]");
		}

		private void PicSave_MouseEnter(object sender, EventArgs e)
		{
			// The save tooltip also shows where data is stored, built from TPITRMod1.DBPath with
			// an ITR subfolder added.
			this.ToolTip1.SetToolTip(this.PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
		}

		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.PicValidateData, "Validate Data [F4]");
		}

		private void picValidateXML_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.picValidateJson, "Validate Json File with Json Validator [F7]");
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// Opens a fixed web address through Process.Start, which hands it to the system's default
		/// handler.
		/// </summary>
		private void Label112_Click(object sender, EventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%202_Validation%20Rules_AY2024-25_V1.0.pdf#");
		}

		/// <summary>
		/// Same payable and refund logic as txtTotalTaxesPaid_TextChanged, run when the liability
		/// box changes, so a change to either input recomputes both outputs.
		/// </summary>
		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text)) > 0.0)
			{
				if (this.blnDoNotRoundChallan)
				{
					this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text));
				}
				else
				{
					this.txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text))));
				}
				this.txtRefund.Text = Conversions.ToString(0);
			}
			else
			{
				if (this.blnDoNotRoundChallan)
				{
					this.txtRefund.Text = Conversions.ToString(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text));
				}
				else
				{
					this.txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text))));
				}
				this.txtTaxPayable.Text = Conversions.ToString(0);
			}
		}
	}
}
