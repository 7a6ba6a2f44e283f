/*
 * Routes button clicks on the short-term and long-term capital gains grids either to a
 * fixed-position panel or to the shared grbITRDetails group box. That group box is moved onto the
 * clicked grid's tab page. Each details route stores a key in ITRDetailsTag before calling
 * ITRDetailsSheet. sprITRDetails_Change later reads the same key to pick which details-grid column
 * to total into txtITRDetails, so the key must be set before edits arrive.
 */
using System;
using System.CodeDom.Compiler;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3_24 : Form
{
    /// <summary>
    /// Written by the click handlers and read by sprITRDetails_Change; while it matches no known
    /// key, the total uses column 1.
    /// </summary>
    private string ITRDetailsTag;

    private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
    {
        // Row 57 opens the pnlSTCG4 panel instead; every other button row uses the clicked cell's
        // Tag as the details key.
        if (e.Row == 57)
        {
            pnlSTCG4.BringToFront();
            pnlSTCG4.Visible = true;
            pnlSTCG4.Location = new Point(158, 407);
            pnlSTCG4.Size = new Size(908, 213);
        }
        else
        {
            // Adding the group box to this tab takes it off whichever tab held it before, since a
            // control has a single parent.
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }
    }

    private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
    {
        // The panel is chosen by the cell's Tag rather than by row; the false argument makes the
        // comparison binary, so it is case-sensitive.
        if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
        {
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
        // The height comes from TabPage15, leaving 200 pixels below the grid.
        sprLTCG.Height = TabPage15.Height - 200;
    }

    private void sprSTCG_MouseEnter(object sender, EventArgs e)
    {
        sprSTCG.Height = TabPage15.Height - 200;
    }

    private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
    {
        TabPage15.Controls.Add(grbITRDetails);
        grbITRDetails.BringToFront();
        grbITRDetails.Visible = true;
        // Rows 12 and the default use fixed keys; row 8 reads its key from column 3's Tag, not the
        // clicked column.
        if (e.Row == 12)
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
        short SprCol = 1;
        // Here Comparing the selected sheet and select the appropriate column to set below
        string tagValue = ITRDetailsTag;
        // Keys not listed keep column 1. For example, LTCG_Improve totals column 3.
        if (Operators.CompareString(tagValue, "STCG_Land", false) == 0 || Operators.CompareString(tagValue, "LTCG_Land", false) == 0)
        {
            SprCol = 5;
        }
        else if (Operators.CompareString(tagValue, "Sal_89A", false) == 0)
        {
            SprCol = 2;
        }
        else if (Operators.CompareString(tagValue, "ESOP", false) == 0)
        {
            SprCol = 2;
        }
        else if (Operators.CompareString(tagValue, "LTCG_Improve", false) == 0)
        {
            SprCol = 3;
        }
        else if (Operators.CompareString(tagValue, "LTCG_DeemedInc", false) == 0)
        {
            SprCol = 4;
        }
        else if (Operators.CompareString(tagValue, "LTCG_LandDed", false) == 0)
        {
            SprCol = 2;
        }
        else if (Operators.CompareString(tagValue, "STCG_DeemedCG", false) == 0)
        {
            SprCol = 4;
        }
        else if (Operators.CompareString(tagValue, "STCG_LandDed", false) == 0)
        {
            SprCol = 2;
        }
        else if (Operators.CompareString(tagValue, "PL_OthBadD", false) == 0)
        {
            SprCol = 9;
        }
        else if (Operators.CompareString(tagValue, "PL_44AE", false) == 0)
        {
            SprCol = 4;
        }
        txtITRDetails.Text = Conversions.ToString(0);
        // With an empty sheet, lastRow is -1, the loop never runs, and the total stays 0.
        short lastRow = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
        for (short rowIndex = 0; rowIndex <= lastRow; rowIndex++)
        {
            // The running total is re-read from the text box on each pass. Conversion.Val counts
            // blank text as 0, so values 100, blank and 50 give 150.
            txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(sprITRDetails_Sheet1.Cells[rowIndex, SprCol].Value));
        }
    }
}
