/*
 * Handles printing and some display behaviour for an ITR-5 return entry form. A mouse-down on each
 * spread stores that spread in the shared TPITRMod1.activeSpread, and the print menu later reads
 * it to choose which sheet to print and whether that sheet has content. Spreads grow to three
 * times their height when they get focus and shrink by the same factor when they lose it, so each
 * Enter must be matched by a Leave. Row-adding Advance handlers, toolbar tooltips, rounding of the
 * payable and refund boxes, a Roman numeral formatter and two document links complete the file.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.IO.Compression;
using FarPoint.Win;
using FarPoint.Win.Spread.Model;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{
		/// <summary>
		/// Prints whichever spread was last clicked, but only when it has something to show.
		/// Spreads are checked in one of two ways: by the sheet's NonEmptyRowCount, or by a related
		/// total textbox parsed with Conversion.Val. Blank or non-numeric text parses to 0, so it
		/// counts as nothing to print. A spread that sets activeSpread but has no case here, such
		/// as spr80GGA, falls through the switch and nothing is printed.
		/// </summary>
		private void mnuPrint_Click(object sender, EventArgs e)
		{
			// Stays null for sheets printed without a total. Only the textbox-total cases fill it
			// with a formatted "Total" line before printing.
			string str = null;
			// activeSpread is only set by the MouseDown handlers, so the user must click a sheet
			// before this menu can print anything.
			if ((TPITRMod1.activeSpread == null))
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}

			// The "/n" pieces are literal slash-n text handed to PrintSpreadSheet, not C# newline
			// escapes. The Tag of the currently focused control is appended to the header as its
			// last item.
			string defaerHead = Convert.ToString("/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n" + this.ActiveControl.Tag + "/n");

			switch (TPITRMod1.activeSpread.Name)
			{
				case "sprAuditSec":
					if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprManagingCompany":
					if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprMemberInfo":
					if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprBusinessActivity":
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprGoodsTraded":
					if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprFinishedProduct":
					if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprRawmaterial":
					if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprHouseProperty":
					// House property is gated on its total box rather than on row count. Text "0"
					// or "" gives Val 0.0 and skips printing.
					if (Conversion.Val(this.txtHPTotal.Text) > 0.0)
					{
						// The total text is copied verbatim after the format prefix, so it prints
						// exactly as shown in the box.
						str = "/fz\"9\"/fb1/rTotal: " + this.txtHPTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprSTCG4":
					if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprDeduct9":
					if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprCGDeduct":
					if (Conversion.Val(this.txtTotalDeductClaim.Text) > 0.0)
					{
						// Same pattern as the house property case. A positive value in the total
						// box both gates printing and supplies the printed total.
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeductClaim.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprSch10AA":
					if (Conversion.Val(this.txtTotal10AA.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotal10AA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprOSOther":
					if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprO2":
					if (Conversion.Val(this.txtDTAA.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtDTAA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprSchUD":
					if (Conversion.Val(this.txtUD1.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtUD1.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprDeduction":
					if (Conversion.Val(this.txtTotalDeduction.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprIncChargebleIT3":
					if (Conversion.Val(this.txtSITAXTotal.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprAdvanceTax":
					if (Conversion.Val(this.txtTotalAdvanceTax.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprTDS16A":
					if (Conversion.Val(this.txtTotalTDS2.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS2.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprTDS26QB":
					if (Conversion.Val(this.txtTotalTDS3.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS3.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprTCS":
					if (Conversion.Val(this.txtTotalTCS.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0.0)
					{
						str = "/fz\"9\"/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				// The remaining cases go back to row-count gating and pass str as null.
				case "sprSchBA":
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, defaerHead, str);
					}

					break;
			}
		}
		/// <summary>
		/// Each MouseDown handler like this one records its spread as the print target for
		/// mnuPrint_Click.
		/// </summary>
		private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchBA;
		}
		private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}
		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
		}
		private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
		{
		}
		/// <summary>
		/// The tooltip is attached to PicImportJson, not to the control named in the handler.
		/// </summary>
		private void PicImportXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(PicImportJson, "Import json File [F10]");
		}
		private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
		}
		private void PicPreview_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(PicPreview, "Preview [F8]");
		}
		private void PicPrint_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(PicPrint, "Print [F9]");
		}
		private void PicSave_MouseEnter(object sender, EventArgs e)
		{
			// The tooltip text is built when the mouse enters, so it shows the current
			// TPITRMod1.DBPath with "\ITR" appended.
			ToolTip2.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
		}
		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(PicUploadReturn, "Upload Return [F11]");
		}
		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(PicValidateData, "Validate Data [F4]");
		}
		private void picValidateXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip2.SetToolTip(picValidateJson, "Validate json File with json Validator [F7]");
		}
		private void txtTaxPayable_TextChanged(object sender, EventArgs e)
		{
			// Parses the box with Val, passes the value through RoundNumberToNearest10, rounds the
			// result to a whole number with Math.Round, and writes it back into the same box. Text
			// that is not numeric becomes 0.
			txtTaxPayable.Text = Convert.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
		}
		private void txtRefund_TextChanged(object sender, EventArgs e)
		{
			txtRefund.Text = Convert.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
		}
		/// <summary>
		/// Triples the control's height and raises it above its neighbours in z-order so the
		/// enlarged grid is not hidden behind them. For example, a height of 120 becomes 360.
		/// </summary>
		private void MaximiseSpread(Control sprActiveCintrol)
		{
			sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3.0);
			sprActiveCintrol.BringToFront();
		}
		/// <summary>
		/// Reverses MaximiseSpread by dividing the height by 3. 360 returns to 120, and because the
		/// enlarged height is always a multiple of 3 the division is exact. If the height changes
		/// while enlarged, or Leave runs without a matching Enter, the control ends up at a
		/// different size.
		/// </summary>
		private void MinimisedSprad(Control sprActiveCintrol)
		{
			sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 3.0);
		}
		/// <summary>
		/// When forward navigation advances past the end of the sheet, one row is appended so entry
		/// can continue. Moving backward leaves the row count unchanged.
		/// </summary>
		private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprAuditSec_Sheet1.RowCount++;
			}
		}
		private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAuditSec;
		}
		private void sprManagingCompany_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprManagingCompany_Sheet1.RowCount++;
			}
		}
		private void sprMemberInfo_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprMemberInfo_Sheet1.RowCount++;
			}
		}
		private void sprManagingCompany_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprManagingCompany;
		}
		private void sprOS2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOS2);
		}
		private void sprOS2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOS2);
		}
		private void sprMemberInfo_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprMemberInfo);
		}
		private void sprMemberInfo_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprMemberInfo);
		}
		/// <summary>
		/// The Enter and Leave handlers for sprExempt resize sprOtherExemptDetails.
		/// </summary>
		private void sprExempt_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOtherExemptDetails);
		}
		private void sprExempt_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOtherExemptDetails);
		}
		private void sprMemberInfo_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprMemberInfo;
		}
		private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprBusinessActivity_Sheet1.RowCount++;
			}
		}
		private void sprITR2SchFAE_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAE);
		}
		private void sprITR2SchFAE_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAE);
		}
		private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAE;
		}
		private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAF;
		}
		private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAG;
		}
		private void sprSchITR2FAA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FAA);
		}
		private void sprSchITR2FAA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FAA);
		}
		private void sprSchITR2FA2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA2);
		}
		private void sprSchITR2FA2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA2);
		}
		private void sprSchITR2FA3_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA3);
		}
		private void sprSchITR2FA3_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA3);
		}
		private void sprSchITR2FA4_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA4);
		}
		private void sprSchITR2FA4_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA4);
		}
		private void sprITR2SchFAB_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAB);
		}
		private void sprITR2SchFAB_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAB);
		}
		private void sprITR2SchFAC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAC);
		}
		private void sprITR2SchFAC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAC);
		}
		private void sprITR2SchFAD_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAD);
		}
		private void sprITR2SchFAD_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAD);
		}
		private void sprITR2SchFAF_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAF);
		}
		private void sprITR2SchFAF_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAF);
		}
		private void sprITR2SchFAG_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAG);
		}
		private void sprITR2SchFAG_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAG);
		}
		/// <summary>
		/// Converts n to Roman numerals, upper case when bytCase is 1 and lower case otherwise. The
		/// loop runs three times, for j = 1, 3 and 5, and handles units, tens and hundreds in turn.
		/// For each digit it uses the letter pair at positions j and j+1 plus the letter at j+2 for
		/// nine. Whatever remains after the three digits is the thousands count, written as that
		/// many M characters.
		/// </summary>
		private string FormatRoman(int n, byte bytCase)
		{
			string return_value;
			// Zero has no Roman form, so the digit string "0" is returned instead.
			if ((n == 0))
			{
				return_value = "0";
			}
			else
			{
				string RomanLetters;
				if ((bytCase == 1))
				{
					RomanLetters = "IVXLCDM";
				}
				else
				{
					RomanLetters = "ivxlcdm";
				}

				// The sign is removed before the digits are processed and added back at the end.
				// For example, -4 gives "IV", then "-IV".
				int rem = Math.Abs(n);
				string temp = "";
				int j = 1;

				do
				{
					int r = rem % 10;
					rem = rem / 10;
					switch (r)
					{
						case var _ when 0 <= r && r <= 3:
							// For digits 0 to 3, prepends r copies of the one-unit letter.
							// Strings.Mid is 1-based. Digit 0 adds nothing.
							temp = temp.PadLeft(Strings.Len(temp) + r, Conversions.ToChar(Strings.Mid(RomanLetters, j, 1)));
							break;
						case 4:
							// For digit 4, takes the two letters starting at j, for example "IV"
							// at j=1 or "XL" at j=3.
							temp = Strings.Mid(RomanLetters, j, 2) + temp;
							break;
						case var _ when 5 <= r && r <= 8:
							// For digits 5 to 8, pads with r-5 one-unit letters, then puts the
							// five letter in front. For example, 7 at j=1 gives "V" + "II" =
							// "VII".
							temp = Strings.Mid(RomanLetters, j + 1, 1) + temp.PadLeft(r - 5 + Strings.Len(temp), Conversions.ToChar(Strings.Mid(RomanLetters, j, 1)));
							break;
						case 9:
							// For digit 9, writes the one-unit letter before the ten letter. For
							// example, 9 at j=3 gives "X" + "C" = "XC".
							temp = Strings.Mid(RomanLetters, j, 1) + Strings.Mid(RomanLetters, j + 2, 1) + temp;
							break;
					}

					j = j + 2;
				}

				while ((j <= 5));
				// Trace for 1994: the units digit 4 gives "IV", the tens digit 9 gives "XCIV", and
				// the hundreds digit 9 gives "CMXCIV". rem is then 1, so one M is added, giving
				// "MCMXCIV". There is no upper limit, so 5000 becomes five Ms.
				temp = temp.PadLeft(rem + Strings.Len(temp), 'M');
				if (n < 0)
				{
					temp = "-" + temp;
				}

				return_value = temp;
			}

			return return_value;
		}

		private void lblDSCUseManual_Click(object sender, EventArgs e)
		{
			// Opens the fixed address with Process.Start, which hands it to the system's default
			// handler for that link.
			System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{
		}

		private void Label351_Click(object sender, EventArgs e)
		{
			// Opens the e-filing validation rules document through the system default handler in
			// the same way.
			System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-06/CBDT_e-Filing_ITR%205_Validation%20Rules_V%201.0.pdf#");
		}
	}
}
