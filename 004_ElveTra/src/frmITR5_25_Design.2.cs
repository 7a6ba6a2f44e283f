/*
 * Event handlers for an income-tax return form. Each change to one of three deduction grids
 * recomputes that grid's total box from column 4. A click on a validation row selects the tab and
 * focuses the control recorded in that row's cell tags. The print-preview menu prints whichever
 * grid TPITRMod1.activeSpread refers to, with a header built from the assessee name and assessment
 * year, and adds a total footer for some grids. Preview and row insertion both act on
 * TPITRMod1.activeSpread, and preview refuses to run while it is null.
 */
using System;
using System.Reflection;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		private void WriteErrorFile(int IntRowNum, string strText)
		{
			// Below 50 rows no row is added. From 50 rows on, each call grows the sheet by one row
			// before writing, so with RowCount 50 the sheet becomes 51 rows and row index 50 is
			// then in range.
			if (sprValidation_Sheet1.RowCount >= 50)
			{
				sprValidation_Sheet1.RowCount += 1;
			}
			// Only column 0 gets the message text. The cell tags that navigation reads are not set
			// here.
			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}

		private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
		{
			// Clearing first makes the sum restart from zero on every change instead of adding to
			// the previous total.
			txtTotalDeduction54D.Text = "";
			// This is the index of the last non-empty row. With no filled rows it is -1, the loop
			// body never runs and the total stays empty.
			int num = checked(sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1);
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
							break;
				}
				// Val reads the leading number of each text, so the empty box starts the sum at 0.
				// Column 4 values 1000 and 250 produce "1250"; text with no leading number adds 0.
				txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[num2, 4].Value));
				checked { num2++; }
			}
		}

		private void sprCGDeduction54G_Change(object sender, ChangeEventArgs e)
		{
			txtTotalDeduction54G.Text = "";
			// Same running sum as the 54D handler, taken over column 4 of the 54G grid into its
			// own total box.
			int num = checked(sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1);
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
							break;
				}
				txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[num2, 4].Value));
				checked { num2++; }
			}
		}

		private void sprCGDeduction54GA_Change(object sender, ChangeEventArgs e)
		{
			txtTotalDeduction54GA.Text = "";
			// Same running sum again, for the 54GA grid and its total box.
			int num = checked(sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1);
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
							break;
				}
				txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[num2, 4].Value));
				checked { num2++; }
			}
		}

		private void sprErrorReport_CellClick(object sender, CellClickEventArgs e)
		{
			// The column 0 tag of the clicked row names the tab to show, and the column 1 tag
			// names the control to focus.
			Cell cell = sprValidation_Sheet1.Cells[e.Row, 0];
			// Navigation happens only when the column 1 tag differs from an empty string, compared
			// as binary text.
			if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
			{
				// Calling SelectTab through reflection passes the object tag without a cast. The
				// run-time binder picks the SelectTab overload that matches the tag's actual type.
				TabControl1.GetType().InvokeMember("SelectTab", BindingFlags.InvokeMethod, null, TabControl1, new object[]
				{
					cell.Tag
				});
				string controlName = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
				if (!string.IsNullOrEmpty(controlName))
				{
					// Searching all children reaches controls nested inside tab pages. The first
					// match receives focus, and no match leaves focus unchanged.
					Control[] found = Controls.Find(controlName, true);
					if (found.Length > 0)
					{
						found[0].Focus();
					}
				}
			}
		}

		private void mnuInsertRow_Click(object sender, EventArgs e)
		{
			TPITRMod1.InsertRows(TPITRMod1.activeSpread);
		}

		private void mnuPreview_Click(object sender, EventArgs e)
		{
			// The footer stays null for grids that print without a total line.
			string strFooter = null;
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			// The header joins the name, assessment year and the active control's Tag.
			// Operators.AddObject is used because Tag is an object; the "/n" sequences go to the
			// print call as they are.
			string text = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n", ActiveControl.Tag), "/n"));
			string name = TPITRMod1.activeSpread.Name;
			// A grid name not listed here prints nothing. Each case prints only when its grid has
			// data, judged either by non-empty rows or by a total above zero.
			switch (name)
			{
				case "sprAuditSec":
					if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprManagingCompany":
					if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprMemberInfo":
					if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprBusinessActivity":
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprGoodsTraded":
					if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprFinishedProduct":
					if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprRawmaterial":
					if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprHouseProperty":
					// The total-based cases print only when the total box parses to more than 0,
					// so "0" or empty text suppresses printing. They also pass the box text as the
					// footer.
					if (Conversion.Val(txtHPTotal.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal: " + txtHPTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprSchUD":
					if (Conversion.Val(txtUD1.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprDeduction":
					if (Conversion.Val(txtTotalDeduction.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprIncChargebleIT3":
					if (Conversion.Val(txtSITAXTotal.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprAdvanceTax":
					if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprTDS16A":
					if (Conversion.Val(txtTotalTDS2.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS2.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprTDS26QB":
					if (Conversion.Val(txtTotalTDS3.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS3.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprTCS":
					if (Conversion.Val(txtTotalTCS.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprSch10AA":
					if (Conversion.Val(txtTotal10AA.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotal10AA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprSchBA":
					// From here on the cases again test non-empty rows and print without a footer.
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text, strFooter);
					}
					break;
			}
		}
	}
}
