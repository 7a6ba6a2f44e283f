/*
 * Routes the row and print menu commands of the ITR-7 form, plus a few UI events, through one
 * shared selection, TPITRMod1.activeSpread. Mouse-down handlers on each spreadsheet record the
 * sheet clicked last, and the insert-row, delete-row and preview menu items then act on whichever
 * sheet that is. After a row is deleted, the matching sheet's change handler is run again. Preview
 * prints a sheet only when it has rows, or when its total text box holds a positive number. A
 * combo close-up handler fills the second column of the chargeable-income sheet from the section
 * chosen in the first, and a button toggles the tenant group box.
 */
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using System;
using System.Diagnostics.CodeAnalysis;
using System.Drawing;
using System.Drawing.Printing;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Timers;
using System.Windows.Forms;
using ElveTra;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra;

public partial class frmITR7_24 : Form
{
	/// <summary>
	/// When a section is picked in column 0 of the chargeable-income sheet, writes the matching
	/// percentage into column 1 of the same row as a fraction.
	/// </summary>
	private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		// Starts at 0, so a section text that matches no case below writes "0" into column 1
		// instead of leaving the old value.
		int num = default(int);
		// Acts only on column 0 and only when the cell is non-blank, so clearing the combo leaves
		// column 1 unchanged. The comparison is case-sensitive.
		if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", TextCompare: false) != 0 && e.Column == 0)
		{
			// The match is exact against each full label. A combo item whose text differs by even
			// one character or space falls through with num still 0.
			switch (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text)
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
			// Divides by 100 before storing the value as text. For example, "111A (STCG On shares
			// where STT paid)" gives num 15 and writes "0.15"; "112 (LTCG On others)" gives 20 and
			// writes "0.2".
			sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString((double)num / 100.0);
		}
	}

	private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
	{
		// Records this sheet as the target of the insert, delete and preview menu commands, which
		// all read TPITRMod1.activeSpread rather than their sender.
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
	/// Toggles the tenant group box. When it is shown, the box is moved to a fixed spot, brought to
	/// the front so it overlaps the controls beneath it, and given a fixed size.
	/// </summary>
	private void btnTenantDetails_Click(object sender, EventArgs e)
	{
		if (!grbTenant.Visible)
		{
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

	private void mnuInsertRow_Click(object sender, EventArgs e)
	{
		// Inserts into whichever sheet was clicked last. Unlike delete, this makes no exception
		// for the house-property sheet and runs no change handler afterwards.
		TPITRMod1.InsertRows(TPITRMod1.activeSpread);
	}

	private void mnuDeleteRow_Click(object sender, EventArgs e)
	{
		// Rows of the house-property sheet are never deleted through this menu. The method returns
		// before DeleteRows is called.
		if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", TextCompare: false) == 0)
		{
			return;
		}
		// Rows are removed first, so each change handler below runs against the sheet as it stands
		// after deletion.
		TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
		// Runs the change handler of the sheet that just lost rows, passing null for both sender
		// and arguments, so each of these handlers must tolerate null inputs. A sheet not named in
		// this chain gets no follow-up call after deletion.
		if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITRDetails", TextCompare: false) == 0)
		{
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

	private void mnuPreview_Click(object sender, EventArgs e)
	{
		// Stays null for every sheet whose case below checks NonEmptyRowCount; only the cases
		// gated on a total text box set it.
		string strFilter = default(string);
		// Without a clicked sheet there is nothing to print, so the user is told to click a sheet
		// first.
		if (TPITRMod1.activeSpread == null)
		{
			MessageBox.Show("Click On sheet after that Click here.");
			return;
		}
		// Builds the print label from the assessee name, the assessment year, the fixed "ITR-7"
		// text and the active control's Tag, joined with "/n" codes. AddObject is used because Tag
		// is typed as object.
		string label = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n", ActiveControl.Tag), "/n"));
		// Chooses the print gate by the control's Name string, so renaming a spreadsheet control
		// silently drops it from preview. A name with no case here does nothing and shows no
		// message.
		string name = TPITRMod1.activeSpread.Name;
		switch (name)
		{
		case "sprAuditSec":
			if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprBusinessActivity":
			if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprAuditDetails":
			if (sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprOtherDetailB1":
			if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprAmtAccumulatedDetail":
			if (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchKPartB":
			if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchKPartC":
			if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchKPartD":
			if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchKPartE":
			if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchLAuthorName":
			if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchLNamePY":
			if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchLContribution":
			if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchLRelativesName":
			if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprHouseProperty":
			// Conversion.Val reads only the leading number of the text, so an empty or non-numeric
			// total gives 0.0 and nothing is printed. For example, "1500" prints and "" does not.
			if (Conversion.Val(txtHousePropIncome.Text) > 0.0)
			{
				// Passes the total, prefixed with print codes and "Total:", for the printout. This
				// case alone has a space after the colon.
				strFilter = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprOSOther":
			if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0)
			{
				strFilter = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprAdvanceTax":
			if (Conversion.Val(txtTotalSATax.Text) > 0.0)
			{
				strFilter = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprTDS16":
			if (Conversion.Val(txtTotalTDS16.Text) > 0.0)
			{
				strFilter = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprTDS16A":
			if (Conversion.Val(txtTDS16A.Text) > 0.0)
			{
				strFilter = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprTDS26QB":
			if (Conversion.Val(txtSellerTDS.Text) > 0.0)
			{
				strFilter = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprTCS":
			if (Conversion.Val(txtTotalTCS.Text) > 0.0)
			{
				strFilter = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchdTR":
			if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
			{
				strFilter = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchBA":
			// From here to the end, each sheet is printed only when it has at least one non-empty
			// row, with strFilter still null.
			if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchdFSI":
			if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchFAC":
			if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchFAD":
			if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchFAE":
			if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchFAF":
			if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchFAG":
			if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprSchITR2FAA":
			if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2SchFAB":
			if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		case "sprITR2CoOwnerProp":
			if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		// The tenant sheet follows the same rule, so a tenant grid with no entered rows produces
		// no printout even while its group box is shown.
		case "sprTenantDetails":
			if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, label, strFilter);
			}
			break;
		}
	}
}
