/*
 * Lets a user open a details grid from the land capital-gains sheet and keeps a running total of
 * one of its columns in txtITRDetails. A button click records which entry is being detailed in
 * ITRDetailsTag before calling ITRDetailsSheet. The change handler reads that same tag to choose
 * which column to add up.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra;

public partial class frmITR5_25 : Form
{
	private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		TabPage15.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		// Rows 13 and 15 get fixed tags; any other button uses the Tag stored on its own cell.
		if (e.Row == 13)
		{
			ITRDetailsTag = "LTCG_LandDed";
		}
		else if (e.Row == 15)
		{
			ITRDetailsTag = "LTCG_Land";
		}
		else
		{
			ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, e.Column].Tag);
		}
		ITRDetailsSheet();
	}

	private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheet = sprITRDetails_Sheet1;
			// A forward advance adds one row, so entry can continue past the last row.
			sheet.RowCount = checked(sheet.RowCount + 1);
		}
	}

	private void sprITRDetails_Change(object sender, ChangeEventArgs e)
	{
		// Any tag not matched below keeps column 1.
		short column = 1;
		string tag = ITRDetailsTag;
		if (Operators.CompareString(tag, "LTCG_Improve", TextCompare: false) == 0)
		{
			column = 3;
		}
		else if (Operators.CompareString(tag, "LTCG_DeemedInc", TextCompare: false) == 0)
		{
			column = 4;
		}
		else if (Operators.CompareString(tag, "LTCG_LandDed", TextCompare: false) == 0)
		{
			column = 2;
		}
		else if (Operators.CompareString(tag, "STCG_DeemedCG", TextCompare: false) == 0)
		{
			column = 4;
		}
		else if (Operators.CompareString(tag, "STCG_LandDed", TextCompare: false) == 0)
		{
			column = 2;
		}
		else if (Operators.CompareString(tag, "PL_OthBadD", TextCompare: false) == 0)
		{
			column = 9;
		}
		else if (Operators.CompareString(tag, "PL_44AE", TextCompare: false) == 0)
		{
			column = 4;
		}
		else if (Operators.CompareString(tag, "STCG_Land", TextCompare: false) == 0 || Operators.CompareString(tag, "LTCG_Land", TextCompare: false) == 0)
		{
			column = 5;
		}
		txtITRDetails.Text = Conversions.ToString(0);
		// With no non-empty rows, lastRow is -1 and the total stays 0.
		short lastRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
		short row = 0;
		while (row <= lastRow)
		{
			// The running total is read back from the text box each pass. For cells holding 100
			// and 50, the text goes "0", then "100", then "150".
			double total = Conversion.Val(txtITRDetails.Text);
			object cellValue = sprITRDetails_Sheet1.Cells[row, column].Value;
			txtITRDetails.Text = Conversions.ToString(total + Conversion.Val(RuntimeHelpers.GetObjectValue(cellValue)));
			checked
			{
				row = (short)unchecked(row + 1);
			}
		}
	}
}
