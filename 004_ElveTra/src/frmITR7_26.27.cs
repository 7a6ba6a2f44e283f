/*
 * Part of the ITR-7 form, handling user actions on its spreadsheet grids. Mouse-down handlers
 * record the grid last clicked in the shared TPITRMod1.activeSpread, and the insert-row,
 * delete-row and preview menu handlers act on that grid. A sheet should therefore be clicked
 * before any of these menus is used. Deleting rows re-runs the grid's own change handler so that
 * dependent totals are recomputed. Preview builds a header from the assessee name and assessment
 * year, then prints only when the grid has content. A combo close-up handler fills a rate cell
 * from the chosen income section, and a button toggles the tenant-details panel.
 */
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR7_26 : Form
{
	/// <summary>
	/// After a combo in column 0 of the income-chargeable grid closes, writes the matching rate as
	/// a fraction into column 1 of the same row.
	/// </summary>
	private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
	{
		// Stays 0 when the chosen text matches no case, so an unlisted entry writes "0" into the
		// rate cell rather than leaving the old value.
		int num = 0;
		// Ignores an empty selection and any combo outside column 0. CompareString with
		// TextCompare false is a case-sensitive, binary comparison.
		if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", TextCompare: false) != 0 && e.Column == 0)
		{
			string text = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
			// Each label must match the combo item text exactly, including spacing and case, or
			// the rate falls back to 0. The values are percentages.
			switch (text)
			{
			case "111A (STCG On shares where STT paid)":
				num = 15;
				break;
			case "115AD (STCG For FIIs On securities where STT Not paid)":
				num = 30;
				break;
			case "112 proviso (LTCG On listed securities/ units without indexation)":
				num = 10;
				break;
			case "112(1)(c)(iii)(LTCG On unlisted securities In Case Of non-residents)":
				num = 10;
				break;
			case "115AC (LTCG For non-resident On bonds/GDR)":
				num = 10;
				break;
			case "115ACA (LTCG For an employee Of specified company On GDR)":
				num = 10;
				break;
			case "115AD (LTCG For FIIs On securities)":
				num = 10;
				break;
			case "115E(b) - Income by way Of Long term capital gains":
				num = 10;
				break;
			case "112 (LTCG On others)":
				num = 20;
				break;
			case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
				num = 30;
				break;
			case "115AC(1)(c) -LTCG arising from the transfer Of bonds Or GDR purchased In foreign currency - non-resident":
				num = 10;
				break;
			}
			// Turns the percentage into a fraction before writing it. For example, "112 (LTCG On
			// others)" gives num = 20 and 20 / 100.0 = 0.2, so the cell text becomes "0.2".
			sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString((double)num / 100.0);
		}
	}

	/// <summary>
	/// Like the two handlers below, it makes this grid the target of the shared insert, delete and
	/// preview menu commands.
	/// </summary>
	private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprIncChargebleIT3;
	}

	private void sprSchduleIE3_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprSchduleIE3;
	}

	private void sprSchduleIE4_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprSchduleIE4;
	}

	/// <summary>
	/// Toggles the tenant-details group box. When it is shown, its position and size are reset and
	/// it is brought in front of overlapping controls, so it always reopens at the same spot.
	/// </summary>
	private void btnTenantDetails_Click(object sender, EventArgs e)
	{
		if (!grbTenant.Visible)
		{
			// The location and size are applied on every show, so any earlier move or resize of
			// the box is discarded.
			grbTenant.Visible = true;
			grbTenant.Location = new Point(11, 56);
			grbTenant.BringToFront();
			grbTenant.Size = new Size(428, 155);
		}
		else
		{
			grbTenant.Visible = false;
		}
	}

	/// <summary>
	/// Inserts rows into whichever grid last received a mouse-down, as recorded in
	/// TPITRMod1.activeSpread.
	/// </summary>
	private void mnuInsertRow_Click(object sender, EventArgs e)
	{
		TPITRMod1.InsertRows(TPITRMod1.activeSpread);
	}

	/// <summary>
	/// Deletes rows from the active grid, then recalculates any dependent totals by calling that
	/// grid's change handler.
	/// </summary>
	private void mnuDeleteRow_Click(object sender, EventArgs e)
	{
		// Rows are never deleted from sprHouseProperty through this menu. For that grid the whole
		// handler does nothing.
		if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", TextCompare: false) != 0)
		{
			// The deletion runs before the matching change handler below, so the recalculation
			// sees the rows that remain.
			TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
			if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITRDetails", TextCompare: false) == 0)
			{
				// Change handlers are called with null sender and args, so each of them must work
				// without reading those parameters. A grid whose name matches none of these
				// branches keeps its rows deleted with no recalculation.
				sprITRDetails_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprAmtAccumulatedDetail", TextCompare: false) == 0)
			{
				sprAmtAccumulatedDetail_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartB", TextCompare: false) == 0)
			{
				sprSchKPartB_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartC", TextCompare: false) == 0)
			{
				sprSchKPartC_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartD", TextCompare: false) == 0)
			{
				sprSchKPartD_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchKPartE", TextCompare: false) == 0)
			{
				sprSchKPartE_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprIncChargebleIT3", TextCompare: false) == 0)
			{
				sprIncChargebleIT3_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprAdvanceTax", TextCompare: false) == 0)
			{
				sprAdvanceTax_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS16A", TextCompare: false) == 0)
			{
				sprTDS16A_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS26QB", TextCompare: false) == 0)
			{
				sprTDS26QB_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTCS", TextCompare: false) == 0)
			{
				sprTCS_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITR2SchdTR", TextCompare: false) == 0)
			{
				sprITR2SchdTR_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSOther", TextCompare: false) == 0)
			{
				sprOSOther_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprExmpIncomeUS1021", TextCompare: false) == 0)
			{
				sprExmpIncomeUS1021_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprExmptIncomeUS1023C", TextCompare: false) == 0)
			{
				sprExmptIncomeUS1023C_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchjA2", TextCompare: false) == 0)
			{
				sprSchjA2_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprschJB", TextCompare: false) == 0)
			{
				sprschJB_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprVDA", TextCompare: false) == 0)
			{
				sprVDA_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchIA", TextCompare: false) == 0)
			{
				sprSchIA_Change(null, null);
			}
			else if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchDA", TextCompare: false) == 0)
			{
				sprSchDA_Change(null, null);
			}
		}
	}

	/// <summary>
	/// Prints the active grid with a header that names the assessee, the assessment year and the
	/// return type. Nothing is printed for a grid that has no content or whose name matches no
	/// branch below.
	/// </summary>
	private void mnuPreview_Click(object sender, EventArgs e)
	{
		// Stays null for grids printed without a total line. Only the branches that read a total
		// text box give it a value.
		string text = null;
		if (TPITRMod1.activeSpread == null)
		{
			// Shown when no grid has been clicked yet since the form opened, because every branch
			// below needs a target grid.
			MessageBox.Show("Click On sheet after that Click here.");
		}
		else
		{
			// Builds the header from the name text box, TPITRMod1.strAY and the Tag of the form's
			// currently active control. AddObject is used because Tag is typed object.
			string text2 = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n", ActiveControl.Tag), "/n"));
			// The branch is chosen by the grid's Name string with a case-sensitive compare, so a
			// renamed grid would silently stop printing.
			string name = TPITRMod1.activeSpread.Name;
			if (Operators.CompareString(name, "sprBusinessActivity", TextCompare: false) == 0)
			{
				// List-style grids print only when at least one row holds data, measured by
				// NonEmptyRowCount.
				if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprAuditDetails", TextCompare: false) == 0)
			{
				if (sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprOtherDetailB1", TextCompare: false) == 0)
			{
				if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprAmtAccumulatedDetail", TextCompare: false) == 0)
			{
				if (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchKPartB", TextCompare: false) == 0)
			{
				if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchKPartC", TextCompare: false) == 0)
			{
				if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchKPartD", TextCompare: false) == 0)
			{
				if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchKPartE", TextCompare: false) == 0)
			{
				if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchLAuthorName", TextCompare: false) == 0)
			{
				if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchLNamePY", TextCompare: false) == 0)
			{
				if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchLContribution", TextCompare: false) == 0)
			{
				if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchLRelativesName", TextCompare: false) == 0)
			{
				if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprHouseProperty", TextCompare: false) == 0)
			{
				// Grids that carry a total print only when the related total text box holds a
				// positive number. Conversion.Val reads the leading numeric part, so blank or
				// non-numeric text gives 0 and blocks printing.
				if (Conversion.Val(txtHousePropIncome.Text) > 0.0)
				{
					// Passes the displayed total as the third argument to PrintSpreadSheet, using
					// the text box value as it stands rather than recomputing it from the grid.
					text = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprOSOther", TextCompare: false) == 0)
			{
				if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0)
				{
					text = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprAdvanceTax", TextCompare: false) == 0)
			{
				if (Conversion.Val(txtTotalSATax.Text) > 0.0)
				{
					text = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprTDS16", TextCompare: false) == 0)
			{
				// Prints the TDS grid based on the total in txtTotalTDS16. The delete-row menu has
				// no recalculation branch for this grid.
				if (Conversion.Val(txtTotalTDS16.Text) > 0.0)
				{
					text = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprTDS16A", TextCompare: false) == 0)
			{
				if (Conversion.Val(txtTDS16A.Text) > 0.0)
				{
					text = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprTDS26QB", TextCompare: false) == 0)
			{
				// Prints the 26QB grid based on the seller TDS total held in txtSellerTDS.
				if (Conversion.Val(txtSellerTDS.Text) > 0.0)
				{
					text = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprTCS", TextCompare: false) == 0)
			{
				if (Conversion.Val(txtTotalTCS.Text) > 0.0)
				{
					text = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchdTR", TextCompare: false) == 0)
			{
				if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
				{
					text = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchBA", TextCompare: false) == 0)
			{
				// From here on the grids go back to the NonEmptyRowCount check and are printed
				// without a total line.
				if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchdFSI", TextCompare: false) == 0)
			{
				if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchFAC", TextCompare: false) == 0)
			{
				if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchFAD", TextCompare: false) == 0)
			{
				if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchFAE", TextCompare: false) == 0)
			{
				if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchFAF", TextCompare: false) == 0)
			{
				if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchFAG", TextCompare: false) == 0)
			{
				if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprSchITR2FAA", TextCompare: false) == 0)
			{
				if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2SchFAB", TextCompare: false) == 0)
			{
				if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprITR2CoOwnerProp", TextCompare: false) == 0)
			{
				if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
				{
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
				}
			}
			else if (Operators.CompareString(name, "sprTenantDetails", TextCompare: false) == 0 && sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
			}
		}
	}
}
