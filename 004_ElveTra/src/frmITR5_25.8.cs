/*
 * Builds and recalculates an ITR-5 return form. CGIntraSetoff reads the capital gain set-off rows
 * for the current assessee and assessment year from the CGSetoff table, then writes each row into
 * a grid row chosen by its TypeOfCapital label. Other handlers do three jobs: they add grid rows
 * when the user advances forward, they record the last grid clicked in the shared
 * TPITRMod1.activeSpread, and they load saved JSON return files or computation data when the
 * return type changes. The TextChanged handlers form a chain when wired to their boxes: each
 * writes a total into another box, whose own handler computes the next figure, running from head
 * incomes through gross total income to aggregate liability.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        #region CGIntraSetoff
        /// <summary>
        /// Fills the capital gain set-off grid from the database. Stale cells are blanked first,
        /// then each stored row is copied into the grid row its label maps to.
        /// </summary>
        private void CGIntraSetoff()
        {
            string strTypeOfCapital;
            short intRowIndex = 0;
            DataTable dtLosses;

            // Apostrophes in the year string are doubled so that a quote stays inside the SQL
            // literal. The assessee number is concatenated as it stands.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            dtLosses = new DataTable();
            dtLosses = Connect.GetTable(TPITRMod1.strsql);

            // Blanks columns 3–5 and 7–11 of rows 1 to 9 only. Row 0, rows 10 and 11, and columns
            // 2, 6 and 12 keep their earlier values until a data row overwrites them.
            for (int i = 1; i <= 9; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            if (dtLosses.Rows.Count > 0)
            {
                for (short i = 0, loopTo = (short)(dtLosses.Rows.Count - 1); i <= loopTo; i++)
                {
                    // The label text read here is the only thing that decides which grid row
                    // receives this record's amounts.
                    strTypeOfCapital = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtLosses.Rows[i]["TypeOfCapital"].ToString()), "", dtLosses.Rows[i]["TypeOfCapital"].ToString()));
                    // Labels must match exactly, including the trailing space in the two total
                    // labels. Grid rows 5 and 9 never receive data. An unmatched label leaves
                    // intRowIndex unchanged, so its amounts overwrite row 0 if it comes first, or
                    // else the row used by the previous record.
                    switch (strTypeOfCapital ?? "")
                    {
                        case "Loss to be set off":
                            {
                                intRowIndex = 0;
                                break;
                            }

                        case "Short Term Capital Gain @ 15 %":
                            {
                                intRowIndex = 1;
                                break;
                            }

                        case "Short Term Capital Gain @ 20 %":
                            {
                                intRowIndex = 2;
                                break;
                            }

                        case "Short Term Capital Gain @ 30 %":
                            {
                                intRowIndex = 3;
                                break;
                            }

                        case "Short Term Capital Gain @ App.":
                            {
                                intRowIndex = 4;
                                break;
                            }

                        case "Long Term Capital Gain @ 10%":
                            {
                                intRowIndex = 6;
                                break;
                            }

                        case "Long Term Capital Gain @ 12.5 %":
                            {
                                intRowIndex = 7;
                                break;
                            }

                        case "Long Term Capital Gain @20%":
                            {
                                intRowIndex = 8;
                                break;
                            }

                        case "Total Loss set off ":
                            {
                                intRowIndex = 10;
                                break;
                            }

                        case "Loss remaining after set off ":
                            {
                                intRowIndex = 11;
                                break;
                            }

                        default:
                            {
                                break;
                            }
                    }

                    // Amounts go to columns 2–6, 8–10 and 12, skipping 7 and 11. Conversion.Val
                    // reads the leading number from the text, so "" gives 0 and "12abc" gives 12.
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 2].Value = Conversion.Val(dtLosses.Rows[i]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 3].Value = Conversion.Val(dtLosses.Rows[i]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 4].Value = Conversion.Val(dtLosses.Rows[i]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 5].Value = Conversion.Val(dtLosses.Rows[i]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 6].Value = Conversion.Val(dtLosses.Rows[i]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 8].Value = Conversion.Val(dtLosses.Rows[i]["LTCG10"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 9].Value = Conversion.Val(dtLosses.Rows[i]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 10].Value = Conversion.Val(dtLosses.Rows[i]["LTCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[intRowIndex, 12].Value = Conversion.Val(dtLosses.Rows[i]["CGafterSetOff"].ToString());
                }
            }
        }
        #endregion

        /// <summary>
        /// When the spread reports a forward advance, one row is appended so the user can keep
        /// typing deduction entries without adding rows by hand.
        /// </summary>
        private void sprDeduct9_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext)
            {
                sprDeduct9_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Tab index 30 runs XML validation with argument 0 instead of resizing. Every other tab
        /// passes its index, cast to short, to SetSpreadWidth.
        /// </summary>
        private void TabControl1_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex == 30)
                CheckXMLFileForValidation(0);
            else
                SetSpreadWidth((short)TabControl1.SelectedIndex);
        }


        /// <summary>
        /// Owner-draw handler for the tab headers. The selected tab is drawn in bold navy inside
        /// its bounds and centred vertically by the StringFormat. The other tabs are drawn in black
        /// in the form's font, 6 pixels in from the left edge.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            TabControl tabs = (TabControl)sender;
            Graphics g = e.Graphics;
            string tabName = tabs.TabPages[e.Index].Text;
            SizeF sizeF = g.MeasureString(tabName, tabs.Font);
            int X = e.Bounds.Left + 6;
            // Centres the text vertically by hand. For example, Top 0, Height 20 and a text height
            // of 14 give Y = 0 + (20 − 14) / 2 = 3.
            int Y = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2f);
            if (tabs.SelectedIndex == e.Index)
            {
                var sf = new StringFormat();
                sf.Alignment = StringAlignment.Near;
                sf.LineAlignment = StringAlignment.Center;
                var boldFont = new System.Drawing.Font(TabControl1.Font, FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, boldFont, Brushes.Navy, (RectangleF)e.Bounds, new StringFormat(sf));
            }

            else
                g.DrawString(tabName, this.Font, Brushes.Black, X, Y);
        }

        /// <summary>
        /// The attribute stops the JIT from inlining or optimizing this handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The four return-file paths differ only by suffix: none, R, T or D. For assessee 7
            // and year text "X", the revised path ends in "ITR-5 7 XR".
            streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-5 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-5 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-5 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-5 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "D";
            // While blnLoadFormITR is true, only the paths are refreshed and nothing is loaded or
            // prompted.
            if (blnLoadFormITR == false)
            {
                if (cboReturnType.Text == "Revised")
                {
                    // FileSystem.Dir returns "" when no file matches, so a non-empty result means
                    // a saved revised file exists. FillITRDetails("") runs before the JSON import,
                    // and the JSON values then override what it filled.
                    if (FileSystem.Dir(streReturnFileRevised) != "")
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        // On Yes, the form is cleared before the fill-from-computation click
                        // handler runs, called with null sender and null arguments.
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    // Whichever branch ran above, a revised return gets its return code, plus the
                    // acknowledgement number and date from strAckNo and strAckDate.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (cboReturnType.Text == "Rectification")
                {
                    // Rectification first shows an explanatory message and moves focus to the
                    // organisation name box.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtOrgName.Focus();
                    if (FileSystem.Dir(streReturnFileIntimation) != "")
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                        // This early return skips the acknowledgement number and date assignments
                        // below, which run only for the two other rectification paths.
                        return;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (cboReturnType.Text == "Defective Return u/s139(9)")
                {
                    if (FileSystem.Dir(streReturnFileDefective) != "")
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    // A defective return gets return code 18, then the acknowledgement number and
                    // date, the same way the revised case does.
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (FileSystem.Dir(streReturnFile) != "")
                {
                    // Any other return type loads the base file directly, without calling
                    // FillITRDetails first. No return code is set and the user is not prompted.
                    ImportFromJson(streReturnFile);
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else
                {
                    // With no saved file, only the label changes. No data is loaded until the user
                    // chooses to fill from computation.
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = Color.Blue;
                }
            }
        }

        /// <summary>
        /// Records this grid as the active spread in shared state so that module-level code can act
        /// on the grid the user last clicked.
        /// </summary>
        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

        /// <summary>
        /// Resets the total to 0, then adds column 10 of each row up to NonEmptyRowCount, keeping
        /// the running sum as text. For example, rows holding 1000 and 2500 give "3500".
        /// </summary>
        private void sprMemberInfo_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalRenumeration.Text = Conversions.ToString(0);
            for (int i = 0; i <= sprMemberInfo_Sheet1.NonEmptyRowCount - 1; i++)
                txtTotalRenumeration.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration.Text) + Conversion.Val(sprMemberInfo_Sheet1.Cells[i, 10].Value));
        }

        /// <summary>
        /// When the picked text contains "|", the third piece goes to column 0 and the second piece
        /// to column 1, each trimmed. For example, "A | 1234 | Trading" gives "Trading" and "1234".
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strDesc;
            strDesc = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (Strings.Split(strDesc, "|").Count() > 1)
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "|")[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "|")[1]);
            }
        }

        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }

        /// <summary>
        /// Appends a row on forward advance, so the goods-traded grid grows as the user types.
        /// </summary>
        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext)
            {
                sprGoodsTraded_Sheet1.RowCount += 1;
            }
        }


        /// <summary>
        /// Marks the goods-traded grid as the active spread.
        /// </summary>
        private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGoodsTraded;
        }


        /// <summary>
        /// Appends a row on forward advance in the raw-material grid.
        /// </summary>
        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext)
            {
                sprRawmaterial_Sheet1.RowCount += 1;
            }
        }


        /// <summary>
        /// Marks the raw-material grid as the active spread.
        /// </summary>
        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRawmaterial;
        }


        /// <summary>
        /// Appends a row on forward advance in the finished-product grid.
        /// </summary>
        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext)
            {
                sprFinishedProduct_Sheet1.RowCount += 1;
            }
        }


        /// <summary>
        /// Marks the finished-product grid as the active spread.
        /// </summary>
        private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFinishedProduct;
        }

        private void txtHPIncome_TextChanged(object sender, EventArgs e)
        {
            // The total uses whatever text txtTotalCGTI holds at this moment, because that box is
            // recomputed only on the next line.
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtVDACG.Text) + Conversion.Val(txtCGIncome.Text));
        }

        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            // Business income is the sum of the four business profit boxes, with blank boxes
            // counted as 0.
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txtBP115BBF.Text));
        }

        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            // The short-term total adds the 15%, 20% and 30% boxes, the applicable-rate box and
            // the DTAA-rate box.
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG20Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGDTAARate.Text));
        }

        private void txtLTCG10Per_TextChanged(object sender, EventArgs e)
        {
            // The long-term total adds the 10%, 12.5% and 20% boxes and the DTAA-rate box.
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            // Capital gain income is the short-term total plus the long-term total.
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            // Other-source income adds ordinary income, special-rate income and race horse income.
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            // Current-year losses are taken from the total, floored at zero. For example, 50000 −
            // 70000 gives 0, while 90000 − 70000 gives 20000.
            if ((Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text)) < 0d)
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            else
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            // Brought-forward losses are taken from the balance, also floored at zero, to give
            // gross total income.
            if ((Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text)) < 0d)
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            else
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
        }

        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Chapter VI-A and section 10A deductions are both taken off gross total income, and a
            // negative result is shown as 0.
            if ((Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text) - Conversion.Val(txtDeduction10A.Text)) < 0d)
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            else
                txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text) - Conversion.Val(txtDeduction10A.Text));
        }

        private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
        {
            // Chapter VI-A is the sum of its two parts.
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
        }

        public void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Rounds the box's own text to the nearest 10 through RoundNumberToNearest10, then
            // Math.Round, and writes it back before the aggregate below reads it.
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
            // Aggregate income is the rounded total, minus the special-rate income in
            // txtSchSITotalIncome, plus agricultural income, floored at zero.
            if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text)) < 0d)
                txtAggregateIncome.Text = Conversions.ToString(0);
            else
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));


            // Item 13 mirrors the rounded balance total income.
            txtTotalIncItem13.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
        }

        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of deemed tax plus surcharge, rounded. For example, (10000 + 1000) × 0.04
            // = 440. Math.Round on a double rounds halves to the even number, so 62.5 becomes 62.
            txtdeemedEducation.Text = Conversions.ToString(Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }

        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            // Gross tax payable is the larger of the deemed tax and the normal gross liability.
            // IIf evaluates both values before choosing.
            txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));

            // Copies the two compared figures into column 5 of the AMT credit grid: deemed tax in
            // row 0 and normal liability in row 1.
            sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
            sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
        }

        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            // Tax on total income is normal-rate tax plus special-rate tax minus the rebate. A
            // result of zero or less is written as 0.
            if (Conversion.Val(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text)) > 0d)
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
            else
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of tax plus surcharge, rounded half-to-even, and the gross liability is
            // the sum of all three. The liability line reads the cess box after it has been
            // updated.
            txtEduCess.Text = Conversions.ToString(Math.Round(Conversion.Val(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // Tax already paid under 115JD is subtracted from gross tax payable, floored at zero.
            if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0d)
                txtTaxPayable115JD.Text = Conversions.ToString(0);
            else
                txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
        }

        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            // Total relief is subtracted from the 115JD balance, floored at zero, to give net tax
            // liability.
            if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0d)
                txtNetTaxLiability.Text = Conversions.ToString(0);
            else
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
        }

        private void txtRelief90_TextChanged(object sender, EventArgs e)
        {
            // Total relief is the section 90 relief plus the section 91 relief.
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            // Aggregate liability is net tax liability plus total interest.
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

    }
}
