/*
 * Event handlers and helpers for an ITR-2 Windows Forms screen. They enable or zero the
 * health-premium boxes according to the senior-citizen choices, add a row to a grid when the user
 * advances past its end, and roll grid amounts up into text boxes or into another grid. A shared
 * detail grid is driven by ITRDetailsTag: FillITRDetails loads the backing DataTables from
 * IT_TablePrint, and ITRDetailsSheet builds the columns for the current tag and then calls
 * ITRDetailsLoad to copy the matching table in. WordPrintBySyncfusion fills a Word template
 * through a chain of section writers that share one bookmark navigator, document and bold format.
 * It then saves the file and either opens it or converts it to PDF.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Selects the detail layout and source table. ITRDetailsSheet and ITRDetailsLoad compare
        /// it case-sensitively with "Sal_89A", "LTCG_ImproveIndex" and "ESOP", so it must be set
        /// before ITRDetailsSheet runs.
        /// </summary>
        private string ITRDetailsTag;
        /// <summary>
        /// Backing rows for the detail grid. ITRDetailsLoad reads them through the columns col1 to
        /// col3 (col4 as well for the improvement table), so FillITRDetails must have filled them
        /// first.
        /// </summary>
        private System.Data.DataTable dtSal_89A;
        private System.Data.DataTable dtLTCG_Improve;
        private System.Data.DataTable dtESOP;
        /// <summary>
        /// CompareString with false compares case-sensitively, so only the exact texts "Yes" and
        /// "No" select a branch. Any other text, including empty, falls to the last branch.
        /// </summary>
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Only one set of premium and check-up boxes is open at a time. The set that gets
            // disabled is reset to 0 so a stale amount cannot linger in a box the user can no
            // longer edit.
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
                // Neither "Yes" nor "No" has been chosen, so every box is locked and zeroed,
                // including the senior-citizen medical-expense box.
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
        /// Mirrors the self-and-family handler for parents, but it has no else branch. Any text
        /// other than exactly "Yes" or "No" leaves the enabled state and the amounts as they were.
        /// </summary>
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, System.EventArgs e)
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
        /// Recomputes the total from four boxes. Conversion.Val reads the leading number of each
        /// text and treats blank or non-numeric text as 0. For example, 60000 + 0 + 50000 + 0 =
        /// 110000, which is above 100001, so the total is replaced by 100000.
        /// </summary>
        private void txtSelfAndFamily_TextChanged(object sender, System.EventArgs e)
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001.0)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
        }

        /// <summary>
        /// When the user moves forward past the sheet's last cell, one row is added so entry can go
        /// on. The checked block makes an overflowing row count throw instead of wrapping.
        /// </summary>
        private void sprSchITR2FA2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { sprSchITR2FA2_Sheet1.RowCount++; }
            }
        }

        private void sprSchITR2FA3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { sprSchITR2FA3_Sheet1.RowCount++; }
            }
        }

        private void sprSchITR2FA4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { sprSchITR2FA4_Sheet1.RowCount++; }
            }
        }

        private void sprITR2SchFAG_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { sprITR2SchFAG_Sheet1.RowCount++; }
            }
        }

        /// <summary>
        /// Hides the entry panel, then splits the amounts in column 4 of the first NonEmptyRowCount
        /// rows by the case-sensitive flag in column 5. "Yes" rows go to one total and every other
        /// value goes to the other. With no rows the loop bound is -1, so both totals stay 0.
        /// </summary>
        private void btnLTCG7_Click(object sender, EventArgs e)
        {
            pnlLTCG7.Visible = false;
            FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double num = 0.0;
            double num2 = 0.0;
            checked
            {
                int num3 = sprDeduct7_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num3; i++)
                {
                    if (Operators.CompareString(sprDeduct7_Sheet1.Cells[i, 5].Text, "Yes", false) == 0)
                    {
                        num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct7_Sheet1.Cells[i, 4].Value));
                    }
                    else
                    {
                        num2 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct7_Sheet1.Cells[i, 4].Value));
                    }
                }
                // Example: rows (1000, Yes), (500, No) and (200, Yes) give 1200 and 500. Row 143
                // of the LTCG grid gets 1200 as both the button caption and the value in column 4,
                // and 500 in column 5.
                buttonCellType.Text = Conversions.ToString(num);
                sprLTCG_Sheet1.Cells[143, 4].CellType = buttonCellType;
                sprLTCG_Sheet1.Cells[143, 4].Value = num;
                sprLTCG_Sheet1.Cells[143, 5].Value = num2;
                // Called directly with null arguments so the LTCG grid's change logic reruns on
                // the new values, since setting cells in code is not treated here as a user edit.
                sprLTCG_Change(null, null);
            }
        }

        /// <summary>
        /// Both totals are reset to 0 and rebuilt from every row on each change, so repeated edits
        /// never add a row twice.
        /// </summary>
        private void sprDeduct8_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            checked
            {
                int num = sprDeduct8_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num; i++)
                {
                    // Column 9 gets the smaller of columns 5 and 8, with each read through
                    // Conversion.Val so blanks count as 0. For example, 10 and 15 give 10, and 0
                    // and 15 give 0.
                    sprDeduct8_Sheet1.Cells[i, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[i, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[i, 8].Value)), (object)Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[i, 5].Value)), (object)Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[i, 8].Value))));
                    // A zero (or blank) in column 5 puts the row's column 0 amount in the
                    // not-chargeable total. Any other value puts it in the special-rate total. For
                    // example, a row with 10000 and a rate of 0 adds 10000 to the first box.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[i, 5].Value)) == 0.0)
                    {
                        txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[i, 0].Value)));
                    }
                    else
                    {
                        txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[i, 0].Value)));
                    }
                }
            }
        }

        private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { sprTenantDetails_Sheet1.RowCount++; }
            }
        }

        /// <summary>
        /// After a combo choice, a row whose column 0 holds exactly "AE" gets fixed texts in
        /// columns 2 and 3. Any other value leaves those cells as they are.
        /// </summary>
        private void sprCG112A_ComboSelChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG112A_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG112A_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }

        private void sprCG115AD_ComboSelChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG115AD_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }

        /// <summary>
        /// Hands the grid to TPITRMod1.MaximiseSpread on entry. The Leave handler below passes it
        /// to TPITRMod1.MinimisedSprad.
        /// </summary>
        private void sprImmovableAsset_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprImmovableAsset);
        }

        private void sprImmovableAsset_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprImmovableAsset);
        }

        private void sprImmovableAsset_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { sprImmovableAsset_Sheet1.RowCount++; }
            }
        }

        /// <summary>
        /// Records this grid in TPITRMod1.activeSpread so that code reading that field acts on the
        /// grid last clicked.
        /// </summary>
        private void sprImmovableAsset_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprImmovableAsset;
        }

        /// <summary>
        /// In "Saved" mode, loads the rows for the current assessee and AY, one query per
        /// Description. Any other mode loads one result for assessee number -1 and gives each of
        /// the three tables its own copy.
        /// </summary>
        private void FillITRDetails(string strMode)
        {
            string a = strMode;
            // Single quotes in the AY are doubled so that the value can sit inside the quoted SQL
            // literal below.
            string strAY = Conversions.ToString(TPITRMod1.strAY).Replace("'", "''");
            if (Operators.CompareString(a, "Saved", false) == 0)
            {
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-2' and Description='Sal_89A'";
                dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-2' and Description='LTCG_ImproveIndex'";
                dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
            }
            else
            {
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAY + "' and ITRType='ITR-2'";
                dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                // Copy gives each table separate rows, so edits made through one detail layout do
                // not show up in the others.
                dtLTCG_Improve = dtSal_89A.Copy();
                dtESOP = dtSal_89A.Copy();
            }
        }

        /// <summary>
        /// Clearing to 0 and then setting 2 drops any rows left from the last layout. A row is
        /// added whenever the index reaches the last row, so one empty row always follows the data.
        /// </summary>
        private void ITRDetailsLoad()
        {
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            txtITRDetails.Text = Conversions.ToString(0);
            string a = ITRDetailsTag;
            if (Operators.CompareString(a, "Sal_89A", false) == 0)
            {
                checked
                {
                    int num = dtSal_89A.Rows.Count - 1;
                    for (int i = 0; i <= num; i++)
                    {
                        // Trace with three data rows: at i=0, 0 < 1 and no row is added; at i=1, 1
                        // >= 1 and the count grows to 3; at i=2, 2 >= 2 and it grows to 4. That
                        // leaves rows 0 to 2 filled and row 3 empty.
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        {
                            sprITRDetails_Sheet1.RowCount++;
                        }
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtSal_89A.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtSal_89A.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtSal_89A.Rows[i]["col3"].ToString();
                    }
                }
            }
            else if (Operators.CompareString(a, "LTCG_ImproveIndex", false) == 0)
            {
                // The improvement layout starts with 4 rows instead of 2. The same growth rule
                // then keeps one empty row after the data once the data reaches the last row.
                sprITRDetails_Sheet1.RowCount = 4;
                checked
                {
                    int num2 = dtLTCG_Improve.Rows.Count - 1;
                    for (int j = 0; j <= num2; j++)
                    {
                        if (j >= sprITRDetails_Sheet1.RowCount - 1)
                        {
                            sprITRDetails_Sheet1.RowCount++;
                        }
                        sprITRDetails_Sheet1.Cells[j, 0].Text = dtLTCG_Improve.Rows[j]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[j, 1].Text = dtLTCG_Improve.Rows[j]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[j, 2].Text = dtLTCG_Improve.Rows[j]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[j, 3].Text = dtLTCG_Improve.Rows[j]["col4"].ToString();
                    }
                }
            }
            else if (Operators.CompareString(a, "ESOP", false) == 0)
            {
                checked
                {
                    int num3 = dtESOP.Rows.Count - 1;
                    for (int k = 0; k <= num3; k++)
                    {
                        if (k >= sprITRDetails_Sheet1.RowCount - 1)
                        {
                            sprITRDetails_Sheet1.RowCount++;
                        }
                        sprITRDetails_Sheet1.Cells[k, 0].Text = dtESOP.Rows[k]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[k, 1].Text = dtESOP.Rows[k]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[k, 2].Text = dtESOP.Rows[k]["col3"].ToString();
                    }
                }
            }
            // Runs the grid's change handler with null arguments so the loaded values are
            // processed as if the user had edited them.
            sprITRDetails_Change(null, null);
        }

        /// <summary>
        /// Builds the column layout for the current tag, then fills it. An unknown tag keeps 3
        /// columns with whatever labels and cell types they last had, and still loads.
        /// </summary>
        private void ITRDetailsSheet()
        {
            new FarPoint.Win.Spread.CellType.TextCellType();
            FarPoint.Win.Spread.CellType.NumberCellType numberCellType = new FarPoint.Win.Spread.CellType.NumberCellType();
            FarPoint.Win.Spread.CellType.MaskCellType maskCellType = new FarPoint.Win.Spread.CellType.MaskCellType();
            maskCellType.Mask = "####-##";
            // Number cells accept whole values from -999999999999 to 999999999999, with no
            // decimals. The same instance is shared by every numeric column below.
            numberCellType.MaximumValue = Conversions.ToDouble("999999999999");
            numberCellType.MinimumValue = Conversions.ToDouble("-999999999999");
            numberCellType.DecimalPlaces = 0;
            // Resetting to 3 first means a 4-column improvement layout from an earlier call does
            // not carry into the other layouts.
            sprITRDetails_Sheet1.Columns.Count = 3;
            string a = ITRDetailsTag;
            if (Operators.CompareString(a, "Sal_89A", false) == 0)
            {
                sprITRDetails_Sheet1.Columns.Count = 3;
                grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
                sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
                sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[1].Label = "Country";
                FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                // The country column offers only the items of clsITRItems.arr89ACountryList.
                comboBoxCellType.Items = clsITRItems.arr89ACountryList;
                sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType;
                sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
            }
            else if (Operators.CompareString(a, "ESOP", false) == 0)
            {
                sprITRDetails_Sheet1.Columns.Count = 3;
                grbITRDetails.Text = "Tax Attributed Details";
                sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
                sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[1].Label = "Date";
                FarPoint.Win.Spread.CellType.MaskCellType maskCellType2 = new FarPoint.Win.Spread.CellType.MaskCellType();
                maskCellType2.Mask = "##/##/####";
                sprITRDetails_Sheet1.Columns[1].CellType = maskCellType2;
                sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
            }
            else if (Operators.CompareString(a, "LTCG_ImproveIndex", false) == 0)
            {
                grbITRDetails.Text = "LTCG Improvement Details";
                sprITRDetails_Sheet1.Columns.Count = 4;
                sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                sprITRDetails_Sheet1.Columns[1].Label = "(a)Improvement Cost";
                sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[2].Label = "(b)Improvement F.Y.";
                // Improvement F.Y. is entered through the mask "####-##", four digits, a dash,
                // then two digits. The ESOP date uses "##/##/####" instead.
                sprITRDetails_Sheet1.Columns[2].CellType = maskCellType;
                sprITRDetails_Sheet1.Columns[3].Label = "(c)Cost Of Improvement Index";
                sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
                sprITRDetails_Sheet1.Columns[3].Width = 100f;
            }
            // The group box gets the same size and position for every tag before the data is
            // loaded.
            grbITRDetails.Size = new System.Drawing.Size(540, 196);
            grbITRDetails.Location = new System.Drawing.Point(391, 221);
            ITRDetailsLoad();
        }

        /// <summary>
        /// Stops with a message when PAN is empty, because PAN is part of the output file name.
        /// </summary>
        private void WordPrintBySyncfusion()
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
                return;
            }
            Cursor = System.Windows.Forms.Cursors.WaitCursor;
            // The template path has no extension. Its load format is given by the numeric
            // FormatType cast on the next line.
            string inputFileName = System.Windows.Forms.Application.StartupPath + "\\Report\\ITR2-25";
            WordDocument wordDocument = new WordDocument(inputFileName, (Syncfusion.DocIO.FormatType)2);
            BookmarksNavigator navigator = new BookmarksNavigator(wordDocument);
            // characterFormat (bold) is passed to every section writer. characterFormat2 (regular)
            // goes only to WordSalary_HP. Both use 9-point Times New Roman.
            WCharacterFormat characterFormat = new WCharacterFormat(wordDocument);
            WCharacterFormat characterFormat2 = new WCharacterFormat(wordDocument);
            characterFormat.Bold = true;
            characterFormat.FontSize = 9f;
            characterFormat.FontName = "Times New Roman";
            characterFormat2.Bold = false;
            characterFormat2.FontSize = 9f;
            characterFormat2.FontName = "Times New Roman";
            // Every writer receives the same navigator, format and document by reference, so their
            // bookmark changes build up in one document before the single save below.
            WordGeneralInfo(ref navigator, ref characterFormat, ref wordDocument);
            WordSalary_HP(ref navigator, ref characterFormat, ref wordDocument, ref characterFormat2);
            WordCG(ref navigator, ref characterFormat, ref wordDocument);
            WordOS(ref navigator, ref characterFormat, ref wordDocument);
            WordCYLA_BFLA_CFL(ref navigator, ref characterFormat, ref wordDocument);
            WordVIA(ref navigator, ref characterFormat, ref wordDocument);
            Word80G_GGA(ref navigator, ref characterFormat, ref wordDocument);
            WordAMT_SI_SPI_PTI(ref navigator, ref characterFormat, ref wordDocument);
            WordFSI_TR(ref navigator, ref characterFormat, ref wordDocument);
            Word5A_AL(ref navigator, ref characterFormat, ref wordDocument);
            WordBTI_BTII(ref navigator, ref characterFormat, ref wordDocument);
            WordIT_TDS(ref navigator, ref characterFormat, ref wordDocument);
            WordFA(ref navigator, ref characterFormat, ref wordDocument);
            Word112A_115AD(ref navigator, ref characterFormat, ref wordDocument);
            WordHRA_80E(ref navigator, ref characterFormat, ref wordDocument);
            // When the print-date box is checked, a bold line with the current local date and time
            // is written at the FooterPrintdate bookmark.
            if (chkprintdate.Checked)
            {
                navigator.MoveToBookmark("FooterPrintdate");
                navigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(characterFormat);
            }
            // Saved as <PAN>ITR2 AY <AY>.docx under ITRWord. The PDF call below gets the same path
            // without ".docx", so both must stay in step.
            wordDocument.Save(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR2 AY " + TPITRMod1.strAY.ToString() + ".docx");
            if (chkPDF.Checked)
            {
                TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR2 AY " + TPITRMod1.strAY.ToString());
            }
            else
            {
                // Without PDF, the saved .docx is opened through the shell with its associated
                // program.
                System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR2 AY " + TPITRMod1.strAY.ToString() + ".docx");
            }
            // The wait cursor is reset only here, after a save and open that completed normally.
            Cursor = System.Windows.Forms.Cursors.Default;
        }
    }
}
