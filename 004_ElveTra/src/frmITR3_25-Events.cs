/*
 * Shows the detail view for buttons clicked in the capital gains grids and totals the detail grid.
 * A click either brings up a dedicated panel or moves the shared grbITRDetails box onto the
 * current tab, sets ITRDetailsTag and calls ITRDetailsSheet. sprITRDetails_Change later reads that
 * tag to choose which column to sum into txtITRDetails, so the tag must be set before the detail
 * grid is edited.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		private void sprSTCG_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Row 60 opens pnlSTCG4 instead and returns early, leaving ITRDetailsTag as it was.
			if (e.Row == 60)
			{
				this.pnlSTCG4.BringToFront();
				this.pnlSTCG4.Visible = true;
				this.pnlSTCG4.Location = new System.Drawing.Point(158, 407);
				this.pnlSTCG4.Size = new System.Drawing.Size(908, 213);
				return;
			}

			// grbITRDetails is one control, so adding it to this tab moves it off whichever tab
			// held it before.
			this.TabPage6.Controls.Add(this.grbITRDetails);
			this.grbITRDetails.BringToFront();
			this.grbITRDetails.Visible = true;
			this.ITRDetailsTag = Conversions.ToString(this.sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
			this.ITRDetailsSheet();
		}

		private void sprLTCG_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// A cell tagged "LTCG_DTAA" opens pnlLTCG9 rather than the details box.
			if (Operators.ConditionalCompareObjectEqual(this.sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
			{
				this.pnlLTCG9.BringToFront();
				this.pnlLTCG9.Visible = true;
				this.pnlLTCG9.Size = new System.Drawing.Size(908, 213);
				this.pnlLTCG9.Location = new System.Drawing.Point(6, 426);
				return;
			}

			this.TabPage15.Controls.Add(this.grbITRDetails);
			this.grbITRDetails.BringToFront();
			this.grbITRDetails.Visible = true;
			this.ITRDetailsTag = Conversions.ToString(this.sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
			this.ITRDetailsSheet();
		}
		private void sprLTCG_MouseEnter(System.Object sender, System.EventArgs e)
		{
			// Both grids take their height from TabPage15, 200 pixels shorter; checked arithmetic
			// throws on overflow.
			this.sprLTCG.Height = checked(this.TabPage15.Height - 200);

		}

		private void sprSTCG_MouseEnter(System.Object sender, System.EventArgs e)
		{
			this.sprSTCG.Height = checked(this.TabPage15.Height - 200);
		}


		private void sprLTCGLand_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			this.TabPage15.Controls.Add(this.grbITRDetails);
			this.grbITRDetails.BringToFront();
			this.grbITRDetails.Visible = true;
			// Row 14 and row 8 get their own tags; every other row falls back to "LTCG_Land".
			if (e.Row == 14)
			{
				this.ITRDetailsTag = "LTCG_LandDed";
			}
			else if (e.Row == 8)
			{
				this.ITRDetailsTag = Conversions.ToString(this.sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
			}
			else
			{
				this.ITRDetailsTag = "LTCG_Land";
			}

			this.ITRDetailsSheet();
		}
		private void sprITRDetails_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Any tag not listed below, including a null one, sums column 1.
			short column = 1;
			switch (this.ITRDetailsTag ?? "")
			{
				case "Sal_89A":
					column = 2;
					break;
				case "ESOP":
					column = 2;
					break;
				case "LTCG_Improve":
					column = 3;
					break;
				case "LTCG_DeemedInc":
					column = 4;
					break;
				case "LTCG_LandDed":
					column = 2;
					break;
				case "STCG_DeemedCG":
					column = 4;
					break;
				case "STCG_LandDed":
					column = 2;
					break;
				case "PL_OthBadD":
					column = 9;
					break;
				case "PL_44AE":
					column = 4;
					break;
				case "STCG_Land":
				case "LTCG_Land":
					column = 5;
					break;
			}

			this.txtITRDetails.Text = Conversions.ToString(0);
			// With no non-empty rows, lastRow is -1 and the total stays 0; rows holding 100 and
			// 250 in column 5 under "LTCG_Land" give 350.
			short lastRow = checked((short)(this.sprITRDetails_Sheet1.NonEmptyRowCount - 1));
			for (short row = 0; row <= lastRow; row += checked((short)1))
				this.txtITRDetails.Text = Conversions.ToString(Conversion.Val(this.txtITRDetails.Text) + Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, column].Value));
		}
	}
}
