/*
 * Button clicks in several FarPoint Spread grids open one shared details group box. Each handler
 * moves the box onto the tab page that holds the clicked grid, sets ITRDetailsTag to name the
 * breakdown being edited, then calls ITRDetailsSheet. A few buttons show a fixed-position panel
 * instead. When the details grid changes, the tag picks which column to total, and the sum is
 * written to txtITRDetails.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Diagnostics.CodeAnalysis;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
namespace ElveTra;
public partial class frmITR3_26 : Form
{
    private void sprPLAccount_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // A control has only one parent, so adding grbITRDetails here takes it off whichever tab
        // page held it before; BringToFront keeps it above the grid.
        TabPage25.Controls.Add(grbITRDetails);
        grbITRDetails.BringToFront();
        grbITRDetails.Visible = true;
        // The tag comes from column 5 of the clicked row.
        ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
        ITRDetailsSheet();
    }

    private void sprSchBP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        TabPage8.Controls.Add(grbITRDetails);
        grbITRDetails.BringToFront();
        grbITRDetails.Visible = true;
        // Row 28 keeps its tag in column 3, while the other rows keep theirs in column 4.
        if (e.Row == 28)
        {
            ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[28, 3].Tag);
        }
        else
        {
            ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 4].Tag);
        }
        ITRDetailsSheet();
    }

    private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        TabPage6.Controls.Add(grbITRDetails);
        grbITRDetails.BringToFront();
        grbITRDetails.Visible = true;
        // Only rows 11 and 13 set a tag. A click on any other row leaves ITRDetailsTag as the last
        // click set it, and ITRDetailsSheet still runs.
        if (e.Row == 11)
        {
            ITRDetailsTag = "STCG_LandDed";
        }
        else if (e.Row == 13)
        {
            ITRDetailsTag = "STCG_Land";
        }
        ITRDetailsSheet();
    }

    private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // Row 57 shows pnlSTCG4 at a fixed size and place instead of the details box.
        if (e.Row == 57)
        {
            pnlSTCG4.BringToFront();
            pnlSTCG4.Visible = true;
            pnlSTCG4.Location = new Point(158, 407);
            pnlSTCG4.Size = new Size(908, 213);
        }
        else
        {
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }
    }

    private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // The tag compare is case-sensitive, so only an exact "LTCG_DTAA" opens pnlLTCG9.
        if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", TextCompare: false))
        {
            pnlLTCG9.BringToFront();
            pnlLTCG9.Visible = true;
            pnlLTCG9.Size = new Size(908, 213);
            pnlLTCG9.Location = new Point(6, 426);
        }
        else
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }
    }

    private void sprLTCG_MouseEnter(object sender, EventArgs e)
    {
        sprLTCG.Height = checked(TabPage15.Height - 200);
    }

    private void sprSTCG_MouseEnter(object sender, EventArgs e)
    {
        sprSTCG.Height = checked(TabPage15.Height - 200);
    }

    private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        TabPage15.Controls.Add(grbITRDetails);
        grbITRDetails.BringToFront();
        grbITRDetails.Visible = true;
        // Rows 14 and 8 are the special cases; every other row maps to "LTCG_Land".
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

    private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // The tag picks the column to total: tags not listed use column 1, and for example
        // "PL_OthBadD" uses column 9.
        short num = 1;
        string key;
        switch (key = ITRDetailsTag)
        {
            case "Sal_89A":
            case "ESOP":
            case "LTCG_LandDed":
            case "STCG_LandDed":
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
            case "PL_OthBadD":
                num = 9;
                break;
            case "STCG_Land":
            case "LTCG_Land":
                num = 5;
                break;
        }
        // The total is reset to 0 first, so it reflects only the grid's current contents.
        txtITRDetails.Text = Conversions.ToString(0);
        // The last index is NonEmptyRowCount - 1. On an empty sheet this is -1, the loop never
        // runs, and the text stays "0".
        short num2 = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
        short num3 = 0;
        while (true)
        {
            short num4 = num3;
            short num5 = num2;
            if (num4 > num5)
            {
                break;
            }
            // Val reads the leading number of each cell, so empty or non-numeric cells add 0. For
            // example, cells 1500 and 250 build the text "1750", with the running total kept as
            // text in the box.
            txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[num3, num].Value)));
            checked
            {
                num3 = (short)(num3 + 1);
            }
        }
    }
}
