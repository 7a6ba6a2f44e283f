/*
 * Handlers and helpers for a return-entry form. sprDPM_Change recomputes derived rows of the
 * sprDPM grid for columns 1 to 4 and then calls Cal_DEP_DCG. FillITRDueDate loads a due date for
 * the current assessee and AY into cboITRDueDate. Other handlers split a pipe-separated combo
 * choice across two cells and enlarge or shrink two grids as focus enters or leaves them.
 * SaveITRDetails picks the SQL or MySQL save routine from the blnIsMySql flag.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// Runs on any cell change and rebuilds every derived row in all four value columns, not
        /// just the edited cell, so hand-typed values in rows 2, 5, 8, 14, 16 and 20 are
        /// overwritten.
        /// </summary>
        private void sprDPM_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double PrevLoss = 0;
            double OtherDeduction = 0;
            var loopTo = (short)4;
            for (var C = (short)1; C <= loopTo; C++)
            {
                OtherDeduction = 0.0;
                // Row 5 is row 2 plus row 3 minus row 4, floored at 0. PrevLoss, computed below,
                // is the amount cut away by that floor. For example, row 2 = 100, row 3 = 20 and
                // row 4 = 150 gives row 5 = 0 and PrevLoss = 30.
                sprDPM_Sheet1.Cells[2, C].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, C].Value));
                sprDPM_Sheet1.Cells[5, C].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, C].Value));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, C].Value)) < 0.0)
                    sprDPM_Sheet1.Cells[5, C].Value = 0;
                PrevLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, C].Value));
                // Row 8 is row 6 minus row 7, reduced by PrevLoss when PrevLoss is positive, and 0
                // when row 7 exceeds row 6. For example, 100, 40 and PrevLoss 30 give 30. A result
                // that is still negative is handled below.
                sprDPM_Sheet1.Cells[8, C].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, C].Value)) < 0.0, 0, PrevLoss > 0.0 ? Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, C].Value)) - PrevLoss : Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, C].Value))));
                // When row 8 is not positive it is reset to 0 and OtherDeduction becomes row 7
                // minus row 6. With row 6 = 100, row 7 = 40 and PrevLoss = 80, row 8 goes from -20
                // to 0 and OtherDeduction = -60.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, C].Value)) > 0.0)
                    OtherDeduction = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, C].Value));
                else
                {
                    sprDPM_Sheet1.Cells[8, C].Value = 0;
                    OtherDeduction = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, C].Value));
                }

                // Called inside the loop, so when the box is ticked it runs once per column,
                // always for the active column rather than C.
                if (chkAutoCalculatrDEM.Checked & sprDPM_Sheet1.ActiveColumnIndex > 0)
                    DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
                // Row 14 totals rows 9 to 13, and row 16 is that total less row 15.
                sprDPM_Sheet1.Cells[14, C].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[9, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[10, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[11, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[13, C].Value));
                sprDPM_Sheet1.Cells[16, C].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, C].Value));
                // Any non-zero row 19 forces row 20 to 0. Otherwise row 20 is row 5 minus row 14,
                // plus row 8 when row 8 is non-zero, or minus OtherDeduction when row 8 is 0,
                // floored at 0. With row 5 = 50, row 14 = 10 and OtherDeduction = -60, row 20 =
                // 100.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, C].Value)) == 0d)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, C].Value)) == 0d)
                        sprDPM_Sheet1.Cells[20, C].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, C].Value)) - OtherDeduction - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, C].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, C].Value)) - OtherDeduction - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, C].Value))));
                    else
                        sprDPM_Sheet1.Cells[20, C].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, C].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, C].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, C].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, C].Value))));
                }
                else
                    sprDPM_Sheet1.Cells[20, C].Value = 0;
            }

            // Runs once, after all four columns hold their new values.
            Cal_DEP_DCG();
        }

        private void FillITRDueDate()
        {
            // Quotes in strAY are doubled before it is placed in the literal. The assessee number
            // is inserted as a plain number.
            strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + (strAY ?? "").Replace("'", "''") + "' ;";
            var dt = Connect.GetTable(strsql);
            // Only the first row is read. With no rows, or a DueDate that is not a valid date, the
            // combo keeps its current text.
            if (dt.Rows.Count >= 1)
            {
                if (Information.IsDate(dt.Rows[0]["DueDate"].ToString()))
                {
                    // One specific stored date is displayed as a different fixed date. Any other
                    // date is shown as stored.
                    if (DateTime.Compare(Conversions.ToDate(dt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("15/11/2024")) == 0)
                        cboITRDueDate.Text = "31/10/2024";
                    else
                        cboITRDueDate.Text = dt.Rows[0]["DueDate"].ToString();
                }
            }
        }

        /// <summary>
        /// An entry holding "|" is split. The third piece goes to column 0 and the second to column
        /// 1, and the first piece is dropped, so entries need at least two pipes.
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string Str = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (Str.Contains("|"))
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Str, "|")[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Str, "|")[1]);
            }
        }

        /// <summary>
        /// Paired with the Leave handler below, which shrinks the grid back once focus moves away.
        /// </summary>
        private void spr80GGA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGA);
        }

        private void spr80GGA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGA);
        }

        /// <summary>
        /// Same enlarge-on-enter and shrink-on-leave pairing as for spr80GGA.
        /// </summary>
        private void sprDeduction_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprDeduction);
        }

        private void sprDeduction_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprDeduction);
        }

        /// <summary>
        /// strSave is not passed on. The target database depends only on blnIsMySql.
        /// </summary>
        private void SaveITRDetails(string strSave)
        {
            if (!blnIsMySql)
                SaveITRDetailsSQL();
            else
                SaveITRDetailsMySQL();
        }
    }
}
