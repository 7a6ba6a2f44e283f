/*
 * Opens a shared details grid from the long-term land capital gains sheet and keeps a running
 * total of one grid column in a text box. A button click chooses the details tag, the tag then
 * picks the summed column, and the grid gains a row on each forward advance.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
  public partial class frmITR5_24 : Form
  {
    private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
      // The group box is re-parented onto this tab page, so it shows here even if another tab held
      // it last.
      TabPage15.Controls.Add(this.grbITRDetails);
      grbITRDetails.BringToFront();
      grbITRDetails.Visible = true;
      // Rows 13 and 15 get fixed tags; any other row uses the clicked cell's Tag.
      if (e.Row == 13)
        ITRDetailsTag = "LTCG_LandDed";
      else if (e.Row == 15)
        ITRDetailsTag = "LTCG_Land";
      else
        ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, e.Column].Tag);
      ITRDetailsSheet();
    }

    private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
      if (!e.AdvanceNext)
        return;
      // Only forward moves add a row; a backward advance leaves the row count as it is.
      sprITRDetails_Sheet1.RowCount = checked (sprITRDetails_Sheet1.RowCount + 1);
    }

    private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
      Int16 num1 = 1;
      switch (ITRDetailsTag)
      {
        case "STCG_LandDed":
          num1 = 2;
          break;
        case "LTCG_DeemedInc":
          num1 = 4;
          break;
        case "STCG_Land":
          num1 = 5;
          break;
        case "LTCG_Improve":
          num1 = 3;
          break;
        case "PL_44AE":
          num1 = 4;
          break;
        case "STCG_DeemedCG":
          num1 = 4;
          break;
        case "LTCG_Land":
          num1 = 5;
          break;
        case "PL_OthBadD":
          num1 = 9;
          break;
        case "LTCG_LandDed":
          num1 = 2;
          break;
      }
      // The total is reset to zero and rebuilt on every change, so edited or cleared cells never
      // count twice.
      txtITRDetails.Text = Conversions.ToString(0);
      int num3 = (int) Math.Round(unchecked ((double) sprITRDetails_Sheet1.NonEmptyRowCount - 1.0));
      short num4 = 0;
      while ((int) num4 <= num3)
      {
        // Conversion.Val turns empty cells into 0, so blanks add nothing.
        txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(sprITRDetails_Sheet1.GetValue(num4, num1)));
        checked { ++num4; }
      }
    }
  }
}
