/*
 * Handles user events on part of an ITR-7 return form built from FarPoint spreadsheets. It fills a
 * value next to a picked section label, toggles the tenant panel, and runs row insert, row delete
 * and print preview. The handlers share the TPITRMod1.activeSpread field: each sheet's MouseDown
 * handler stores that sheet there, and the menu handlers later act on whichever sheet it holds. So
 * a sheet must be clicked before the menu is used; preview shows a prompt while none is set. After
 * a row delete, the matching sheet's own _Change handler is called again by name.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.CalcEngine;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;


namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		/// <summary>
		/// Runs when a combo in this sheet closes: maps the picked label in column 0 to a number
		/// and writes it, divided by 100, into column 1 of the same row.
		/// </summary>
		private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			// Acts only on a non-empty pick in column 0; a cleared combo or any other column
			// leaves column 1 untouched.
			if (Operators.CompareString(this.sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) == 0 || e.Column != 0)
				return;
			string text = this.sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
			// Stays 0 when the label matches no case below, so an unknown label writes "0" into
			// column 1.
			int num = default;

			switch (text)
			{
				case "111A (STCG On shares where STT paid)":
					{
						num = 15;
						break;
					}

				case "115AD (STCG For FIIs On securities where STT Not paid)":
					{
						num = 30;
						break;
					}

				// These six labels share one value, so adding a label with the same value only
				// needs another case line here.
				case "112 proviso (LTCG On listed securities/ units without indexation)":
				case "112(1)(c)(iii)(LTCG On unlisted securities In Case Of non-residents)":
				case "115AC (LTCG For non-resident On bonds/GDR)":
				case "115ACA (LTCG For an employee Of specified company On GDR)":
				case "115AD (LTCG For FIIs On securities)":
				case "115E(b) - Income by way Of Long term capital gains":
					{
						num = 10;
						break;
					}

				case "112 (LTCG On others)":
					{
						num = 20;
						break;
					}

				case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
					{
						num = 30;
						break;
					}

				case "115AC(1)(c) -LTCG arising from the transfer Of bonds Or GDR purchased In foreign currency - non-resident":
					{
						num = 10;
						break;
					}
			}
			// Column 1 gets the value as a fraction through Conversions.ToString: 15 becomes
			// "0.15", 30 becomes "0.3" and 10 becomes "0.1".
			this.sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(num / 100.0);
		}

		private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
		{
			// Marks this sheet as the target for the context menu's insert, delete and preview
			// handlers.
			TPITRMod1.activeSpread = this.sprIncChargebleIT3;
		}

		private void sprSchduleIE3_MouseDown(object sender, MouseEventArgs e)
		{
			// Same role as the handler above, for another sheet.
			TPITRMod1.activeSpread = this.sprSchduleIE3;
		}

		private void sprSchduleIE4_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchduleIE4;
		}

		private void btnTenantDetails_Click(object sender, EventArgs e)
		{
			// Works as a toggle: a hidden panel is shown and placed, and a visible one is hidden.
			if (!this.grbTenant.Visible)
			{
				this.grbTenant.Visible = true;
				// Position, z-order and size are set again on every show, so the panel always
				// appears in the same place above its sibling controls.
				this.grbTenant.Location = new Point(11, 56);
				this.grbTenant.BringToFront();
				this.grbTenant.Size = new Size(428, 155);
			}
			else
				this.grbTenant.Visible = false;
		}

		private void mnuInsertRow_Click(object sender, EventArgs e)
		{
			// Inserts into whichever sheet was last clicked, not into the sheet under the menu.
			TPITRMod1.InsertRows(TPITRMod1.activeSpread);
		}

		private void mnuDeleteRow_Click(object sender, EventArgs e)
		{
			// The handler does nothing at all for the house property sheet, so no rows are deleted
			// from it here.
			if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) != 0)
			{
				// Rows are removed first and the follow-up call comes after. The chain stops at
				// the first name that matches, and a sheet not named below gets the delete with no
				// follow-up call.
				TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITRDetails", false) == 0)
				{
					// The change handler is called with null sender and args.
					this.sprITRDetails_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprAmtAccumulatedDetail", false) == 0)
				{
					this.sprAmtAccumulatedDetail_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartB", false) == 0)
				{
					this.sprSchKPartB_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartC", false) == 0)
				{
					this.sprSchKPartC_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartD", false) == 0)
				{
					this.sprSchKPartD_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartE", false) == 0)
				{
					this.sprSchKPartE_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprIncChargebleIT3", false) == 0)
				{
					this.sprIncChargebleIT3_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprAdvanceTax", false) == 0)
				{
					this.sprAdvanceTax_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS16A", false) == 0)
				{
					this.sprTDS16A_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS26QB", false) == 0)
				{
					this.sprTDS26QB_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTCS", false) == 0)
				{
					this.sprTCS_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITR2SchdTR", false) == 0)
				{
					this.sprITR2SchdTR_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSOther", false) == 0)
				{
					this.sprOSOther_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprExmpIncomeUS1021", false) == 0)
				{
					this.sprExmpIncomeUS1021_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprExmptIncomeUS1023C", false) == 0)
				{
					this.sprExmptIncomeUS1023C_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchjA2", false) == 0)
				{
					this.sprSchjA2_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprschJB", false) == 0)
				{
					this.sprschJB_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprVDA", false) == 0)
				{
					this.sprVDA_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchIA", false) == 0)
				{
					this.sprSchIA_Change(null, null);
					return;
				}
				if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchDA", false) == 0)
				{
					this.sprSchDA_Change(null, null);
				}
			}
		}

		private void mnuPreview_Click(object sender, EventArgs e)
		{
			// The footer text stays null for sheets without a total box; only the total-based
			// cases below set it.
			string text = null;
			// Guards against preview before any sheet has been clicked, since the sheet name is
			// read from the shared field.
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click On sheet after that Click here.");
				return;
			}
			// The header joins the assessee name, the assessment year, the form label and the
			// focused control's Tag. Late-bound AddObject is used because Tag is an object. The /n
			// sequences go to PrintSpreadSheet as part of the text.
			string text2 = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n", this.ActiveControl.Tag), "/n"));
			string name = TPITRMod1.activeSpread.Name;
			// A sheet not named in this switch is not printed, and each named case prints only
			// when its own check passes.
			switch (name)
			{
				case "sprAmtAccumulatedDetail":
					// Cases of this kind print only when the sheet holds at least one non-empty
					// row, so an empty sheet gives no preview.
					if (this.sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartB":
					if (this.sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartC":
					if (this.sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartD":
					if (this.sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartE":
					if (this.sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLAuthorName":
					if (this.sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLNamePY":
					if (this.sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLContribution":
					if (this.sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLRelativesName":
					if (this.sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprHouseProperty":
					// Cases of this kind test a total text box instead. Conversion.Val reads the
					// leading number, so blank or non-numeric text gives 0 and nothing prints. A
					// value of "1250" prints with a footer ending in "Total: 1250".
					if (Conversion.Val(this.txtHousePropIncome.Text) > 0.0)
					{
						// The footer passes formatting codes ahead of the label to
						// PrintSpreadSheet along with the total text.
						text = "/fz\"9\"/fb1/rTotal: " + this.txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprOSOther":
					if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprAdvanceTax":
					if (Conversion.Val(this.txtTotalSATax.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotalSATax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				// This sheet has a preview case but no follow-up call in the row delete handler.
				case "sprTDS16":
					if (Conversion.Val(this.txtTotalTDS16.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTDS16A":
					if (Conversion.Val(this.txtTDS16A.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTDS26QB":
					if (Conversion.Val(this.txtSellerTDS.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTCS":
					if (Conversion.Val(this.txtTotalTCS.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				// From here on the cases go back to row-count checks and pass the null footer.
				case "sprSchBA":
					if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchdFSI":
					if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAC":
					if (this.sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAD":
					if (this.sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAE":
					if (this.sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAF":
					if (this.sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAG":
					if (this.sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchITR2FAA":
					if (this.sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAB":
					if (this.sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2CoOwnerProp":
					if (this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTenantDetails":
					if (this.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprAuditSec":
					if (this.sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprBusinessActivity":
					if (this.sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprAuditDetails":
					if (this.sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprOtherDetailB1":
					if (this.sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
			}
		}
	}
}
