/*
 * Capital-gains grid button clicks either reveal a fixed-size sub-panel or move the shared
 * grbITRDetails group box onto the grid's tab page. In that second path they store a tag in
 * ITRDetailsTag and call ITRDetailsSheet. The change handler later reads the same tag to choose
 * which column of sprITRDetails to total into txtITRDetails. So the tag must be set before edits
 * in that grid are summed.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3U_25 : Form
{
	private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		if (e.Row == 60)
		{
			pnlSTCG4.BringToFront();
			pnlSTCG4.Visible = true;
			pnlSTCG4.Location = new System.Drawing.Point(158, 407);
			pnlSTCG4.Size = new System.Drawing.Size(908, 213);
			return;
		}
		// A WinForms control has only one parent, so adding it here moves the group box from
		// whichever tab held it before.
		TabPage6.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
		ITRDetailsSheet();
	}

	private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", TextCompare: false))
		{
			pnlLTCG9.BringToFront();
			pnlLTCG9.Visible = true;
			pnlLTCG9.Size = new System.Drawing.Size(908, 213);
			pnlLTCG9.Location = new System.Drawing.Point(6, 426);
			return;
		}
		TabPage15.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
		ITRDetailsSheet();
	}

	private void sprLTCG_MouseEnter(object sender, EventArgs e)
	{
		checked
		{
			sprLTCG.Height = TabPage15.Height - 200;
		}
	}

	private void sprSTCG_MouseEnter(object sender, EventArgs e)
	{
		checked
		{
			sprSTCG.Height = TabPage15.Height - 200;
		}
	}

	private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		TabPage15.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		// Row 14 uses a fixed deduction tag and row 8 reads its tag from column 3. Every other row
		// falls back to "LTCG_Land".
		if (e.Row == 14)
		{
			ITRDetailsTag = "LTCG_LandDed";
		}
		else if (e.Row == 8)
		{
			ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
		}
		else
		{
			ITRDetailsTag = "LTCG_Land";
		}
		ITRDetailsSheet();
	}

	private void sprITRDetails_Change(object sender, ChangeEventArgs e)
	{
		// Tags not listed keep column 1. For example, "PL_OthBadD" totals column 9.
		short num = 1;
		switch (ITRDetailsTag)
		{
		case "Sal_89A":
		case "ESOP":
		case "LTCG_LandDed":
			num = 2;
			break;
		case "LTCG_Improve":
			num = 3;
			break;
		case "LTCG_DeemedInc":
		case "STCG_DeemedCG":
		case "PL_44AE":
			num = 4;
			break;
		case "STCG_LandDed":
			num = 2;
			break;
		case "PL_OthBadD":
			num = 9;
			break;
		case "STCG_Land":
		case "LTCG_Land":
			num = 5;
			break;
		}
		txtITRDetails.Text = Conversions.ToString(0);
		checked
		{
			// With no non-empty rows the loop never runs and the total stays 0. Val turns
			// non-numeric cells into 0.
			short num2 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			short num3 = num2;
			for (short num4 = 0; num4 <= num3; num4++)
			{
				txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[num4, num].Value)));
			}
		}
	}
}
