/*
 * Event handlers for the frmITR2U_24 form's FarPoint grids, combo boxes and text boxes, all of
 * which read and write the form's controls directly. Grid Advance handlers add a blank row (or a
 * column, for the two land sheets) when the user moves forward past the edge, and MouseDown
 * handlers record the clicked grid in the shared TPITRMod1.activeSpread. Text-change handlers cap
 * each health-insurance input and total, and the Yes/No combo handlers decide which input boxes
 * are enabled and reset the others to zero. The LTCG handlers total rows from popup grids into
 * sprLTCG or into two summary text boxes. For the details grid, FillITRDetails loads the
 * DataTables, ITRDetailsSheet sets up columns for the current ITRDetailsTag, and it then calls
 * ITRDetailsLoad to copy the matching table into the grid.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra

{
    public partial class frmITR2U_24
    {

        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread so that any code reading that
        /// field works on the grid the user last clicked.
        /// </summary>
        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        /// <summary>
        /// Runs when the user moves past the edge of the sheet, and grows it only on a forward move
        /// (AdvanceNext). The checked addition throws OverflowException instead of wrapping at
        /// int.MaxValue. The other Advance handlers that add rows follow the same pattern.
        /// </summary>
        private void sprCG115AD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprCG115AD_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSchBA_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// Unlike the other Advance handlers, this sheet grows sideways: a forward advance adds a
        /// column, and TPITRMod1.SprLandWidth is then called so that column sizing covers the new
        /// column count.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprLTCGLand_Sheet1;
                sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Same sideways growth as the long-term land sheet, applied to the short-term sheet.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSTCGLand_Sheet1;
                sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprBankForeign_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprITR2SchdFSI_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Sets column 7 to the smaller of columns 5 and 6, comparing their Val numbers but
            // storing the original cell value. Example: 5 = "1200", 6 = "800" gives 800. When the
            // two are equal, column 6 is stored. IIf evaluates both branches, which is harmless
            // here because both are plain reads.
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)));
        }

        private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
        {
            // CompareString with TextCompare false is case-sensitive, so only the exact text "Yes"
            // enables the boxes. Any other text, including an empty selection, disables them.
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                cboDiposited1Crore.Enabled = true;
                cboTravelExpenses.Enabled = true;
                cboElectric.Enabled = true;
                txtDiposited1Crore.Enabled = true;
                txtTravelExpenses.Enabled = true;
                txtElectric.Enabled = true;
            }
            else
            {
                cboDiposited1Crore.Enabled = false;
                cboTravelExpenses.Enabled = false;
                cboElectric.Enabled = false;
                txtDiposited1Crore.Enabled = false;
                txtTravelExpenses.Enabled = false;
                txtElectric.Enabled = false;
                // Clearing the combos and setting the text boxes to "0" keeps values entered
                // earlier from staying in the disabled fields.
                cboDiposited1Crore.Text = "";
                cboTravelExpenses.Text = "";
                cboElectric.Text = "";
                txtDiposited1Crore.Text = Conversions.ToString(0);
                txtTravelExpenses.Text = Conversions.ToString(0);
                txtElectric.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Caps the check-up amount at 5000, adds it to the premium for the self/family total, then
        /// caps that total at 25000. Example: premium 22000 and check-up 6000 give a check-up of
        /// 5000, then 27000, then 25000. Because the test is &gt;= 5001, a value such as 5000.5
        /// passes unchanged.
        /// </summary>
        private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
            {
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
            }
            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001.0)
            {
                txtSelfAndFamily.Text = Conversions.ToString(25000);
            }
        }

        /// <summary>
        /// Senior-citizen version: three parts (premium, capped check-up, medical expenses) are
        /// summed and capped at 50000. Example: 30000 + 5000 + 20000 = 55000, stored as 50000.
        /// </summary>
        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
            {
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            }
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
            {
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
            }
        }

        /// <summary>
        /// Parents version of the self/family rule: check-up capped at 5000, and premium plus
        /// check-up capped at 25000.
        /// </summary>
        private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001.0)
            {
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            }
            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001.0)
            {
                txtParents.Text = Conversions.ToString(25000);
            }
        }

        /// <summary>
        /// Senior parents: premium, capped check-up and medical expenses are summed and capped at
        /// 50000, the same as for the senior self/family group.
        /// </summary>
        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
            {
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            }
            txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001.0)
            {
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
            }
        }

        /// <summary>
        /// Three-way switch. "Yes" opens the senior inputs and zeroes the regular ones, "No" does
        /// the reverse, and any other text disables and zeroes all five. Zeroing matters because
        /// txtSelfAndFamily_TextChanged adds the regular and senior totals together, so a stale
        /// amount in a disabled box would still count.
        /// </summary>
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = true;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
                txtMedicalExpSlfFamSrCtzn.Enabled = true;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Enabled = true;
                txtPrevHlthChckUpSlfFam.Enabled = true;
            }
            else
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Mirrors the self/family flag for parents, but only "Yes" and "No" are handled. Any other
        /// text leaves the parents' boxes enabled or disabled as they were, with their values
        /// unchanged.
        /// </summary>
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = true;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
                txtMedicalExpParentsSrCtzn.Enabled = true;
                txtHlthInsPremParents.Enabled = false;
                txtPrevHlthChckUpParents.Enabled = false;
                txtHlthInsPremParents.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = false;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
                txtMedicalExpParentsSrCtzn.Enabled = false;
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
                txtHlthInsPremParents.Enabled = true;
                txtPrevHlthChckUpParents.Enabled = true;
            }
        }

        /// <summary>
        /// Adds the four group totals and caps the eligible deduction at 100000. Example: 25000 +
        /// 50000 + 25000 + 50000 = 150000, stored as 100000. The sum is recomputed only when this
        /// handler runs, so changes to the other three totals show up here only after it next
        /// fires.
        /// </summary>
        private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) >= 100001.0)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
        }

        private void sprSchITR2FA2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSchITR2FA2_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSchITR2FA3_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSchITR2FA4_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprITR2SchFAG_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// Hides the popup panel, then sums column 4 of the first NonEmptyRowCount rows of
        /// sprDeduct7 into row 92, column 4 of sprLTCG.
        /// </summary>
        private void btnLTCG7_Click(object sender, EventArgs e)
        {
            pnlLTCG7.Visible = false;
            ButtonCellType buttonCellType = new ButtonCellType();
            double num = 0.0;
            // With no non-empty rows the bound is -1 and the loop is skipped, giving a total of 0.
            // The short counter throws OverflowException past 32767 rows.
            short num2 = checked((short)(sprDeduct7_Sheet1.NonEmptyRowCount - 1));
            for (short num3 = 0; num3 <= num2; num3 = checked((short)(num3 + 1)))
            {
                num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct7_Sheet1.Cells[(int)num3, 4].Value));
            }
            // The target cell becomes a button whose caption shows the total, and the cell also
            // holds the numeric total as its value. Each click replaces the earlier button cell
            // type.
            buttonCellType.Text = Conversions.ToString(num);
            sprLTCG_Sheet1.Cells[92, 4].CellType = buttonCellType;
            sprLTCG_Sheet1.Cells[92, 4].Value = num;
            // Calls the LTCG sheet's change handler directly, with null arguments, so that values
            // derived from row 92 are recalculated.
            sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Rebuilds two DTAA totals from scratch on every change. Both boxes are first set to 0,
        /// and each row's column 0 amount is then added to one of them.
        /// </summary>
        private void sprDeduct8_Change(object sender, ChangeEventArgs e)
        {
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            // NonEmptyRowCount - 1 is the last row index to visit. When it is -1, the first check
            // fails and the loop exits without changes.
            short num = checked((short)(sprDeduct8_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while (true)
            {
                if (num2 <= num)
                {
                    // Column 9 gets the smaller of the Val numbers in columns 5 and 8, stored as a
                    // number this time and not as the raw cell value.
                    sprDeduct8_Sheet1.Cells[(int)num2, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[(int)num2, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[(int)num2, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[(int)num2, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[(int)num2, 8].Value))));
                    double value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[(int)num2, 5].Value));
                    // The column 5 value chooses the bucket. Example: a row with column 0 = 100000
                    // and column 5 = 0 adds 100000 to the not-chargeable total, while any non-zero
                    // column 5 sends it to the special-rate total.
                    if (value == 0.0)
                    {
                        txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[(int)num2, 0].Value)));
                    }
                    else
                    {
                        txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[(int)num2, 0].Value)));
                    }
                    // The loop ends after processing the last row, instead of incrementing past
                    // it, and the increment throws OverflowException past the short range.
                    if (num2 == num)
                    {
                        break;
                    }
                    num2 = checked((short)unchecked(num2 + 1));
                    continue;
                }
                break;
            }
        }

        private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprTenantDetails_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// Choosing "AE" in column 0 fills columns 1 and 2 with fixed texts. The comparison is
        /// case-sensitive, and other selections leave those cells as they are.
        /// </summary>
        private void sprCG112A_ComboSelChange(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG112A_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
                sprCG112A_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
            }
        }

        /// <summary>
        /// Same "AE" rule as the 112A grid, applied to the 115AD grid.
        /// </summary>
        private void sprCG115AD_ComboSelChange(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG115AD_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
                sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
            }
        }

        /// <summary>
        /// The grid is enlarged through TPITRMod1.MaximiseSpread while it has focus, and the Leave
        /// handler below shrinks it again.
        /// </summary>
        private void sprImmovableAsset_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprImmovableAsset);
        }

        private void sprImmovableAsset_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprImmovableAsset);
        }

        private void sprImmovableAsset_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprImmovableAsset_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprImmovableAsset_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprImmovableAsset;
        }

        /// <summary>
        /// In "Saved" mode (case-sensitive), reads the Sal_89A and LTCG_ImproveIndex rows for the
        /// current assessee and AY. Any other mode runs one query with AssesseeNo '-1' and gives
        /// all three tables the same columns and rows.
        /// </summary>
        private void FillITRDetails(string strMode)
        {
            string strMode2 = strMode;
            if (Operators.CompareString(strMode2, "Saved", false) == 0)
            {
                // The SQL is built by joining TPITRMod1.intAssesseeNo and TPITRMod1.strAY into the
                // text, so both must be set before this call.
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='Sal_89A'";
                dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='LTCG_ImproveIndex'";
                dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
            }
            else
            {
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2'";
                dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                // Copy makes independent tables, so editing one of the three tables later does not
                // change the others.
                dtLTCG_Improve = dtSal_89A.Copy();
                dtESOP = dtSal_89A.Copy();
            }
        }

        /// <summary>
        /// Copies the DataTable chosen by ITRDetailsTag into sprITRDetails, then recalculates. The
        /// DataTables must already be filled by FillITRDetails.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Setting RowCount to 0 first discards every existing cell, and the sheet is then
            // rebuilt with 2 empty rows.
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            txtITRDetails.Text = Conversions.ToString(0);
            string itrDetailsTag = ITRDetailsTag;
            if (Operators.CompareString(itrDetailsTag, "Sal_89A", false) == 0)
            {
                short num = checked((short)(dtSal_89A.Rows.Count - 1));
                short num2 = 0;
                while (true)
                {
                    if (num2 > num)
                    {
                        break;
                    }
                    // Adds a row whenever the write position reaches the last row, so a blank row
                    // always stays at the end. Example: 3 data rows, starting from 2 rows, grow
                    // the sheet to 3 at index 1 and to 4 at index 2, leaving rows 0 to 2 filled
                    // and row 3 blank.
                    if (num2 >= checked(sprITRDetails_Sheet1.RowCount - 1))
                    {
                        SheetView sheetView;
                        sheetView = sprITRDetails_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    sprITRDetails_Sheet1.Cells[(int)num2, 0].Text = dtSal_89A.Rows[(int)num2]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[(int)num2, 1].Text = dtSal_89A.Rows[(int)num2]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[(int)num2, 2].Text = dtSal_89A.Rows[(int)num2]["col3"].ToString();
                    // Ends after the last table row. An empty table makes the bound -1, so the
                    // earlier check exits and the sheet keeps its blank starting rows.
                    if (num2 == num)
                    {
                        break;
                    }
                    num2 = checked((short)unchecked(num2 + 1));
                }
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_ImproveIndex", false) == 0)
            {
                // LTCG details start with 4 rows, so growth begins only when the write index
                // reaches 3, and four columns are copied instead of three.
                sprITRDetails_Sheet1.RowCount = 4;
                short num3 = checked((short)(dtLTCG_Improve.Rows.Count - 1));
                short num4 = 0;
                while (true)
                {
                    if (num4 > num3)
                    {
                        break;
                    }
                    if (num4 >= checked(sprITRDetails_Sheet1.RowCount - 1))
                    {
                        SheetView sheetView;
                        sheetView = sprITRDetails_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    sprITRDetails_Sheet1.Cells[(int)num4, 0].Text = dtLTCG_Improve.Rows[(int)num4]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[(int)num4, 1].Text = dtLTCG_Improve.Rows[(int)num4]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[(int)num4, 2].Text = dtLTCG_Improve.Rows[(int)num4]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[(int)num4, 3].Text = dtLTCG_Improve.Rows[(int)num4]["col4"].ToString();
                    if (num4 == num3)
                    {
                        break;
                    }
                    num4 = checked((short)unchecked(num4 + 1));
                }
            }
            else if (Operators.CompareString(itrDetailsTag, "ESOP", false) == 0)
            {
                // ESOP rows are copied like Sal_89A, with three columns starting from the 2-row
                // sheet. A tag matching none of the three branches leaves the sheet blank.
                short num5 = checked((short)(dtESOP.Rows.Count - 1));
                short num6 = 0;
                while (true)
                {
                    if (num6 > num5)
                    {
                        break;
                    }
                    if (num6 >= checked(sprITRDetails_Sheet1.RowCount - 1))
                    {
                        SheetView sheetView;
                        sheetView = sprITRDetails_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    sprITRDetails_Sheet1.Cells[(int)num6, 0].Text = dtESOP.Rows[(int)num6]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[(int)num6, 1].Text = dtESOP.Rows[(int)num6]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[(int)num6, 2].Text = dtESOP.Rows[(int)num6]["col3"].ToString();
                    if (num6 == num5)
                    {
                        break;
                    }
                    num6 = checked((short)unchecked(num6 + 1));
                }
            }
            // Runs the details sheet's change handler directly, with null arguments, so anything
            // derived from the grid reflects the rows just loaded.
            sprITRDetails_Change(null, null);
        }

        /// <summary>
        /// Sets up the details grid for the current ITRDetailsTag (column count, labels and cell
        /// types), positions the group box, and then loads the data. Cell types are therefore in
        /// place before ITRDetailsLoad writes the text.
        /// </summary>
        private void ITRDetailsSheet()
        {
            TextCellType cellType = new TextCellType();
            NumberCellType numberCellType = new NumberCellType();
            // The limits are parsed from strings into doubles. Together with 0 decimal places,
            // number columns accept whole values within plus or minus 999999999999.
            numberCellType.MaximumValue = Conversions.ToDouble("999999999999");
            numberCellType.MinimumValue = Conversions.ToDouble("-999999999999");
            numberCellType.DecimalPlaces = 0;
            MaskCellType maskCellType = new MaskCellType();
            // Four digits, a dash, then two digits. It is used only for the improvement-year
            // column in the LTCG layout.
            maskCellType.Mask = "####-##";
            // Resetting to 3 columns first removes the fourth column left over from a previous
            // LTCG layout. An unrecognised tag keeps 3 columns with whatever labels they already
            // have.
            sprITRDetails_Sheet1.Columns.Count = 3;
            string itrDetailsTag = ITRDetailsTag;
            if (Operators.CompareString(itrDetailsTag, "Sal_89A", false) == 0)
            {
                sprITRDetails_Sheet1.Columns.Count = 3;
                grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
                sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
                sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[1].Label = "Country";
                ComboBoxCellType comboBoxCellType = new ComboBoxCellType();
                // The country drop-down takes its items from clsITRItems.arr89ACountryList.
                comboBoxCellType.Items = clsITRItems.arr89ACountryList;
                sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType;
                sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_ImproveIndex", false) == 0)
            {
                grbITRDetails.Text = "LTCG Improvement Details";
                sprITRDetails_Sheet1.Columns.Count = 4;
                sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                sprITRDetails_Sheet1.Columns[2].CellType = maskCellType;
                sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[3].Width = 100f;
            }
            else if (Operators.CompareString(itrDetailsTag, "ESOP", false) == 0)
            {
                sprITRDetails_Sheet1.Columns.Count = 3;
                grbITRDetails.Text = "Tax Attributed Details";
                sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
                sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[1].Label = "Date";
                // ESOP dates use a separate two-digit, two-digit, four-digit mask, so the LTCG
                // year mask object is left unchanged.
                MaskCellType maskCellType2 = new MaskCellType();
                maskCellType2.Mask = "##/##/####";
                sprITRDetails_Sheet1.Columns[1].CellType = maskCellType2;
                sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
            }
            // The size and location are fixed pixel values, applied the same way for every tag,
            // including an unrecognised one.
            grbITRDetails.Size = new Size(540, 196);
            grbITRDetails.Location = new Point(391, 221);
            ITRDetailsLoad();
        }
    }
}
