/*
 * Resets and drives a tax-return entry form whose data sits in many FarPoint Spread sheets plus
 * ordinary controls on tab pages. ClearForm empties every grid first and then the text of each tab
 * page's controls, so the form can take a fresh return. Function keys F2 to F12, except F9, run
 * the same handlers as the toolbar pictures. On closing, the return file for the first assessee
 * row's file number is read back. The name boxes show tool tips on hover, drawn with the default
 * background, border and text.
 */
using FarPoint.Win.Spread.CellType;


namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.TabControl ITRTab { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLastName { get; set; }
        internal virtual System.Windows.Forms.TextBox txtMiddleName { get; set; }
        internal virtual System.Windows.Forms.TextBox txtFirstName { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1 { get; set; }
        /// <summary>
        /// Uses two reset styles. ClearRange keeps a sheet's rows and wipes only their contents.
        /// Setting RowCount to 0 and back to N drops every row and adds N new blank ones, so a
        /// sheet holding 5 entered rows ends with exactly 2 (or 1) empty rows.
        /// </summary>
        void ClearForm()
        {


            // The range runs from cell 0,0 over the non-empty extent, and the final true limits
            // the clear to data, so cell formatting stays. On an empty sheet both counts are 0 and
            // nothing is cleared.
            sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, true);
            sprTDS16AB_Sheet1.ClearRange(0, 0, sprTDS16AB_Sheet1.NonEmptyRowCount, sprTDS16AB_Sheet1.NonEmptyColumnCount, true);
            sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, true);

            // Going through 0 first discards rows added during entry, not just their text.
            sprTCS_Sheet1.RowCount = 0;
            sprTCS_Sheet1.RowCount = 2;
            sprTDS26QC_Sheet1.RowCount = 0;
            sprTDS26QC_Sheet1.RowCount = 2;
            sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
            sprTxPayment_Sheet1.RowCount = 0;
            sprTxPayment_Sheet1.RowCount = 2;
            sprSal89A_Sheet1.RowCount = 0;
            sprSal89A_Sheet1.RowCount = 1;


            spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, true);
            spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, true);
            spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, true);
            spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, true);
            sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, true);
            sprSalAllowance_Sheet1.RowCount = 0;
            sprSalAllowance_Sheet1.RowCount = 1;
            sprOS_Sheet1.RowCount = 0;
            sprOS_Sheet1.RowCount = 1;
            // This runs after the ClearRange above on the same sheet, so the exempt-income grid
            // ends with a single blank row.
            sprExemptIncome_Sheet1.RowCount = 0;
            sprExemptIncome_Sheet1.RowCount = 1;
            spr80GGA_Sheet1.RowCount = 0;
            spr80GGA_Sheet1.RowCount = 1;
            // Only columns 1 to 5 of the first row are blanked; column 0 keeps its text.
            sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";
            spr80GGC_Sheet1.ClearRange(0, 0, spr80GGC_Sheet1.NonEmptyRowCount, spr80GGC_Sheet1.NonEmptyColumnCount, true);

            spr80DD_Sheet1.ClearRange(0, 0, spr80DD_Sheet1.NonEmptyRowCount, spr80DD_Sheet1.NonEmptyColumnCount, true);
            spr80U_Sheet1.ClearRange(0, 0, spr80U_Sheet1.NonEmptyRowCount, spr80U_Sheet1.NonEmptyColumnCount, true);
            spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);

            sprHPInterest_Sheet1.RowCount = 0;
            sprHPInterest_Sheet1.RowCount = 1;
            sprInt80E_Sheet1.RowCount = 0;
            sprInt80E_Sheet1.RowCount = 1;
            sprInt80EE_Sheet1.RowCount = 0;
            sprInt80EE_Sheet1.RowCount = 1;
            sprInt80EEA_Sheet1.RowCount = 0;
            sprInt80EEA_Sheet1.RowCount = 1;
            sprInt80EEB_Sheet1.RowCount = 0;
            sprInt80EEB_Sheet1.RowCount = 1;
            spr80DHealthIns1a_Sheet1.RowCount = 0;
            spr80DHealthIns1a_Sheet1.RowCount = 1;
            spr80DHealthIns1b_Sheet1.RowCount = 0;
            spr80DHealthIns1b_Sheet1.RowCount = 1;
            spr80DHealthIns2b_Sheet1.RowCount = 0;
            spr80DHealthIns2b_Sheet1.RowCount = 1;
            spr80DHealthIns2a_Sheet1.RowCount = 0;
            spr80DHealthIns2a_Sheet1.RowCount = 1;
            // Blanks column 1 of each non-empty row and leaves the other columns alone. With no
            // non-empty rows loopTo is -1 and the body never runs.
            for (short I = 0, loopTo = (short)(sprHRACalculation_Sheet1.NonEmptyRowCount - 1); I <= loopTo; I = (short)(I + 1))
                sprHRACalculation_Sheet1.Cells[I, 1].Text = "";
            

          
            foreach (System.Windows.Forms.TabPage ctl in ITRTab.TabPages)
            {
                // ClearControlText takes its argument by ref as object, so each tab page is boxed
                // into a local instead of passing the foreach variable, which cannot be passed by
                // ref.
                object argctl = ctl;
                TPITRMod1.ClearControlText(ref argctl);
            }
        }

        private void frmITR1_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            clsReturnFile ReturnFile = new clsReturnFile();
            // Reads the first row of dtAssesseeInfo, so the table must hold at least one row when
            // the form closes, or the row indexer throws. The close itself is not cancelled here.
            ReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// Each key is tested on its own and forwards sender and the key arguments to the matching
        /// click handler, so a key press acts like clicking that picture. F9 and F1 do nothing
        /// here.
        /// </summary>
        private void frmITR1_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.F2)
            {
                PicFillFrmComputation_Click(sender, e);
            }

            if (e.KeyCode == System.Windows.Forms.Keys.F3)
            {
                PicSave_Click(sender, e);
               
            }

            if (e.KeyCode == System.Windows.Forms.Keys.F4)
            {
                PicValidateData_Click(sender, e);
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F5)
            {
                PicNonEReturnAckno_Click(sender, e);
            }

            if (e.KeyCode == System.Windows.Forms.Keys.F6)
            {
                PicGenerateJson_Click(sender, e);
            }

            if (e.KeyCode == System.Windows.Forms.Keys.F7)
            {
                picValidateJson_Click(sender, e);
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F8)
            {
                PicPreview_Click(sender, e);
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F10)
            {
                PicImportJson_Click(sender, e);
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F11)
            {
                PicUploadReturn_Click(sender, e);
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F12)
            {
                PicDSC_Click(sender, e);


            }
        }

        private void TextBox2_MouseEnter(object sender, System.EventArgs e)
        {
            // Sets the tip on txtFirstName whatever the sender is, and does so again on every
            // hover.
            ToolTip1.SetToolTip(txtFirstName, "First Name");
        }

        private void TextBox3_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(txtMiddleName, "Middle Name");
        }

        private void TextBox4_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(txtLastName, "Last Name");
        }

        private void ToolTip1_Draw(object sender, System.Windows.Forms.DrawToolTipEventArgs e)
        {
            // This handler only runs when the tool tip is owner-drawn. It draws background, border
            // and text in that order, so the text ends up on top.
            e.DrawBackground();
            e.DrawBorder();
            e.DrawText();
        }

    }
}
