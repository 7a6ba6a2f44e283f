/*
 * Fills and maintains parts of the ITR-5 form. It loads capital gain set-off records from the
 * CGSetoff table into a spread sheet and reacts to tab, spread and return-type events. Choosing a
 * return type builds file paths for the assessee under DBPath\ITR, then either imports a saved
 * file or offers to refill the form from computation. Several spreads record themselves in the
 * shared TPITRMod1.activeSpread on mouse down, and their Advance handlers add a row to their
 * sheet. Each TextChanged handler recomputes one summary box from others; because assigning Text
 * raises that box's own TextChanged, handlers attached to those boxes pass a change along the
 * chain from total income down to tax payable or refund.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds the capital gain set-off grid for the current assessee and assessment year. It
        /// first blanks part of the sheet, then writes each stored record's amounts into the row
        /// chosen by its TypeOfCapital label. Rows 0, 7 and 8 are not blanked first, so they change
        /// only when a record maps to them.
        /// </summary>
        private void CGIntraSetoff()
        {
            // The query uses the shared assessee number and AY held in TPITRMod1, and it is stored
            // in the shared strsql field.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            DataTable dt = new DataTable();
            // Connect.GetTable replaces the empty table created on the previous line.
            dt = Connect.GetTable(TPITRMod1.strsql);
            string strAssetType = "";
            short rcin = 0;


            // Blanks columns 3, 4, 5, 7 and 8 of rows 1 to 6 before any record is written, so
            // those cells show nothing when the table has no record for that row.
            for (int sprrows = 1; sprrows <= 6; sprrows++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[sprrows, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[sprrows, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[sprrows, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[sprrows, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[sprrows, 8].Text = "";
            }

            // With no stored records, the grid stays as cleared above.
            if (dt.Rows.Count > 0)
            {

                for (short i = 0, loopTo = (short)(dt.Rows.Count - 1); i <= loopTo; i = (short)(i + 1))
                {
                    // Assign Name
                    strAssetType = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[i]["TypeOfCapital"].ToString()), (object)"", dt.Rows[i]["TypeOfCapital"].ToString()));
                    // Records whose label contains any of these three rate texts are skipped
                    // entirely. Contains is case-sensitive and matches anywhere in the label.
                    if (!(strAssetType.Contains("Short Term Capital Gain @ 15 %") | strAssetType.Contains("Long Term Capital Gain @ 10%") | strAssetType.Contains("Long Term Capital Gain @20%")))
                    {
                        // Labels must match exactly, including the trailing space in the last two
                        // cases. No label maps to rows 4 or 6.
                        switch (strAssetType ?? "") // Switch with case sensitive string comparison
                        {
                            case "Loss to be set off":
                                {
                                    rcin = 0;
                                    break;
                                }

                            case "Short Term Capital Gain @ 20 %":
                                {
                                    rcin = 1;
                                    break;
                                }

                            case "Short Term Capital Gain @ 30 %":
                                {
                                    rcin = 2;
                                    break;
                                }

                            case "Short Term Capital Gain @ App.":
                                {
                                    rcin = 3;
                                    break;
                                }

                            case "Long Term Capital Gain @ 12.5 %":
                                {
                                    rcin = 5;
                                    break;
                                }

                            case "Total Loss set off ":
                                {
                                    rcin = 7;
                                    break;
                                }

                            case "Loss remaining after set off ":
                                {
                                    rcin = 8;
                                    break;
                                }
                        }

                        // Conversion.Val reads only the leading number of the text, so empty text,
                        // including a DBNull field turned into text, gives 0, and "1,500" gives 1.
                        // Each field goes to a fixed column: Income to 2, STCG20 to 3, STCG30 to
                        // 4, STCGApp to 5, LTCG125 to 7 and CGafterSetOff to 9.
                        sprCGSetOffLOsses_Sheet1.Cells[rcin, 2].Value = Conversion.Val(dt.Rows[i]["Income"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[rcin, 3].Value = Conversion.Val(dt.Rows[i]["STCG20"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[rcin, 4].Value = Conversion.Val(dt.Rows[i]["STCG30"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[rcin, 5].Value = Conversion.Val(dt.Rows[i]["STCGApp"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[rcin, 7].Value = Conversion.Val(dt.Rows[i]["LTCG125"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[rcin, 9].Value = Conversion.Val(dt.Rows[i]["CGafterSetOff"].ToString());
                    }
                }
            }

        }

        /// <summary>
        /// Adds one row to the deduction sheet when the Advance event reports a forward move, so
        /// entry can continue past the current last row.
        /// </summary>
        private void sprDeduct9_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduct9_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Tab index 30 runs the XML file check with argument 0 and skips resizing. Every other tab
        /// passes its index, cast to Int16, to SetSpreadWidth.
        /// </summary>
        private void TabControl1_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex == 30)
            {
                CheckXMLFileForValidation(0);
                return;
            }
            SetSpreadWidth((Int16)TabControl1.SelectedIndex);
        }

        /// <summary>
        /// Owner-draws each tab header. The selected tab is drawn in bold navy using the tab
        /// control's font, left-aligned and centred vertically in its bounds. The others are drawn
        /// in black at a computed point.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            var tabControl = (TabControl)sender;
            Graphics g = e.Graphics;
            string tabName = tabControl.TabPages[e.Index].Text;
            SizeF sizeOfTabName = g.MeasureString(tabName, tabControl.Font);
            // yPosition holds the horizontal offset, 6 pixels inside the left edge, and xPosition
            // the vertical one, which centres the text. For example, bounds top 10, height 24 and
            // text height 14 give 10 + (24 - 14) / 2 = 15.
            int yPosition = e.Bounds.Left + 6;
            int xPosition = Convert.ToInt32(Math.Round(e.Bounds.Top + (e.Bounds.Height - sizeOfTabName.Height) / 2f));

            if (tabControl.SelectedIndex == e.Index)
            {
                var tabHeaderTextFormat = new StringFormat();
                tabHeaderTextFormat.Alignment = StringAlignment.Near;
                tabHeaderTextFormat.LineAlignment = StringAlignment.Center;
                var boldFont = new Font(TabControl1.Font, FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, boldFont, Brushes.Navy, e.Bounds, new StringFormat(tabHeaderTextFormat));
            }
            else
            {
                g.DrawString(tabName, Font, Brushes.Black, yPosition, xPosition);
            }
        }

        /// <summary>
        /// Chooses where the ITR data comes from for the selected return type. The four paths share
        /// the base name "ITR-5 &lt;assessee&gt; &lt;AY&gt;" under DBPath\ITR, with suffix R, T or
        /// D. They are set before the blnLoadFormITR check, so they stay current even during form
        /// loading, when the rest of the method is skipped.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Save Selected Return Type to Return File Path
            streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            if (blnLoadFormITR)
            {
                return;
            }

            // Operators.CompareString with false is a binary comparison, so the combo text must
            // match exactly; a result of 0 means the two are equal.
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                // FileSystem.Dir returns the file name when the file exists and an empty string
                // otherwise, so a non-empty result means a saved revised file is present.
                if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                {
                    // Fills form with blank
                    FillITRDetails("");
                    // Load data From Exported File
                    ImportFromJson(streReturnFileRevised);
                    // Load Latest Data from Computation Note:- Currently Loads from Manual Data only,Do not load from computation data if user made changes in calculations 
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                {
                    // Clears entire form including original data
                    ClearForm();
                    // Passing null for sender and args runs the fill-from-computation handler
                    // directly, after ClearForm has emptied the form.
                    PicFillFrmComputation_Click(null, null);
                }
                else
                {                 // Load OLd data
                    lblFillFrom.Text = "Fill from Original Data";
                    lblFillFrom.ForeColor = Color.Blue;
                }
                // These three assignments run on every revised path, whichever data source was
                // chosen above. The receipt number and date come from strAckNo and strAckDate.
                cboReturnCode.Text = "17-Revised Return-139(5)";
                txtReceiptNo.Text = strAckNo;
                mskRetDate.Text = strAckDate;
            }
            else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
            {
                // Shows the rectification notice before anything is loaded.
                TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                txtOrgName.Focus();
                // Rectification looks for the saved file with suffix T.
                if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                {
                    // Fills form with blank
                    FillITRDetails("");
                    // Load data From Exported File
                    ImportFromJson(streReturnFileIntimation);
                    // Load Latest Data from Computation Note:- Currently Loads from Manual Data only,Do not load from computation data if user made changes in calculations 
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Blue;
                    // Returning here skips setting the receipt number and date below, so those are
                    // filled only when no saved T file exists.
                    return;
                }
                else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                {
                    // Clears entire form including original data
                    ClearForm();
                    PicFillFrmComputation_Click(null, null);
                }
                else
                {               // Load OLd data
                    lblFillFrom.Text = "Fill from Original Data";
                    lblFillFrom.ForeColor = Color.Blue;
                }
                txtReceiptNo.Text = strAckNo;
                mskRetDate.Text = strAckDate;
            }
            else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                // Defective returns use the saved file with suffix D and, below, set return code
                // 18.
                if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                {
                    // Fills form with blank
                    FillITRDetails("");
                    // Load data From Exported File
                    ImportFromJson(streReturnFileDefective);
                    // Load Latest Data from Computation Note:- Currently Loads from Manual Data only,Do not load from computation data if user made changes in calculations 
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                {
                    // Clears entire form including original data
                    ClearForm();
                    PicFillFrmComputation_Click(null, null);
                }
                else
                {
                    // Load OLd data
                    lblFillFrom.Text = "Fill from Original Data";
                    lblFillFrom.ForeColor = Color.Blue;
                }
                cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                txtReceiptNo.Text = strAckNo;
                mskRetDate.Text = strAckDate;
            }
            else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
            {
                ImportFromJson(streReturnFile);
                lblFillFrom.Text = "Fill from Saved Data";
                lblFillFrom.ForeColor = Color.Red;
            }
            else
            {
                // No saved file exists: only the label changes, pointing the user to fill from
                // computation, and nothing is loaded here.
                lblFillFrom.Text = "Fill from Computation";
                lblFillFrom.ForeColor = Color.Blue;
            }
        }

        /// <summary>
        /// Stores this spread in the shared TPITRMod1.activeSpread, so any later reader of that
        /// field gets the spread clicked last.
        /// </summary>
        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

        /// <summary>
        /// Recomputes total remuneration from column 10 of rows 0 through NonEmptyRowCount - 1. The
        /// running sum is written back into the box at each step, so cells of 1000 and 2500 give
        /// "1000" and then "3500".
        /// </summary>
        private void sprMemberInfo_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalRenumeration.Text = Conversions.ToString(0);

            for (int i = 0, loopTo = sprMemberInfo_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                txtTotalRenumeration.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration.Text) + Conversion.Val(sprMemberInfo_Sheet1.Cells[i, 10].Value));
        }

        /// <summary>
        /// After the combo closes, column 0 holds text of the form "A | B | C". It is split on "|";
        /// the trimmed third part goes to column 0 and the second part to column 1. Items must
        /// contain at least two separators, since part 2 is read.
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCode = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (strCode.Contains("|"))
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strCode, "|")[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strCode, "|")[1]);
            }
        }

        /// <summary>
        /// Marks the business activity spread as the active spread.
        /// </summary>
        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }

        /// <summary>
        /// Adds a row to the goods traded sheet on a forward advance.
        /// </summary>
        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprGoodsTraded_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Marks the goods traded spread as the active spread.
        /// </summary>
        private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGoodsTraded;
        }

        /// <summary>
        /// Adds a row to the raw material sheet on a forward advance.
        /// </summary>
        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprRawmaterial_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Marks the raw material spread as the active spread.
        /// </summary>
        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRawmaterial;
        }

        /// <summary>
        /// Adds a row to the finished product sheet on a forward advance.
        /// </summary>
        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprFinishedProduct_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Marks the finished product spread as the active spread.
        /// </summary>
        private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFinishedProduct;
        }

        private void txtHPIncome_TextChanged(object sender, System.EventArgs e)
        {
            // txtTotal uses txtTotalCGTI as it stands before the next line recomputes that box
            // from the VDA and other capital gain amounts.
            txtTotal.Text = Conversions.ToString((Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text)) + Conversion.Val(txtTotalOtherSourceIncome.Text));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtVDACG.Text) + Conversion.Val(txtCGIncome.Text));
        }

        private void txtPGFromBusiness_TextChanged(object sender, System.EventArgs e)
        {
            // Business income is the sum of the four business income boxes.
            txtBusinessIncome.Text = Conversions.ToString(((Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text)) + Conversion.Val(txtPFFromSpecifiedBusiness.Text)) + Conversion.Val(txtBP115BBF.Text));
        }

        private void txtSTCG30Per_TextChanged(object sender, EventArgs e)
        {
            // Total short-term capital gain adds the 20%, 30%, applicable-rate and DTAA-rate
            // boxes.
            txtTotalSTCG.Text = Conversions.ToString(((Conversion.Val(txtSTCG20Per.Text) + Conversion.Val(txtSTCG30Per.Text)) + Conversion.Val(txtSTCGAppRate.Text)) + Conversion.Val(txtSTCGDTAARate.Text));
        }

        private void txtLTCG125Per_TextChanged(object sender, EventArgs e)
        {
            // Long-term capital gain adds the 12.5% and DTAA-rate boxes.
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCGDTAARate.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            // Capital gain income is total short-term plus long-term gain.
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            // Other source income adds other income, special-rate income and race horse income.
            txtTotalOtherSourceIncome.Text = Conversions.ToString((Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text)) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        /// <summary>
        /// Floors the current-year set-off at zero. For example, a total of 500000 with losses of
        /// 120000 gives 380000, while losses of 600000 give 0.
        /// </summary>
        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) < 0d)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
        }

        /// <summary>
        /// Gross total income is the balance less brought-forward losses, never below 0.
        /// </summary>
        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        /// <summary>
        /// Both deductions come off gross total income together, and any excess gives 0. For
        /// example, 200000 less 150000 and 80000 gives 0 rather than -30000.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text) - Conversion.Val(txtDeduction10A.Text) < 0d)
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text) - Conversion.Val(txtDeduction10A.Text));
            }
        }

        private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
        }

        /// <summary>
        /// Public, so other code can also call it. It first writes back the value after
        /// TPITRMod1.RoundNumberToNearest10 and Math.Round, so the remaining lines read the rounded
        /// figure. Aggregate income is that figure less txtSchSITotalIncome plus agricultural
        /// income, floored at 0: 1000 - 1500 + 300 = -200, which gives 0.
        /// </summary>
        public void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
            }
            // Item 13 copies the rounded balance.
            txtTotalIncItem13.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
        }

        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of deemed income plus surcharge, rounded half away from zero to a whole
            // number: 12345 gives 493.8, which becomes 494. Convert.ToInt32 throws
            // OverflowException beyond the Int32 range. The cess box is written before the next
            // line reads it, so this order is required.
            txtdeemedEducation.Text = Conversions.ToString(Convert.ToInt32(Math.Round(Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04, 0, MidpointRounding.AwayFromZero))));
            txtdeemedTax.Text = Conversions.ToString((Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) + Conversion.Val(txtdeemedEducation.Text));
        }

        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            // Gross tax payable is the larger of deemed tax and gross tax liability; when they are
            // equal, the liability value is used, which is the same number.
            txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
            // Copies both figures into column 5 of rows 0 and 1 of the AMTC sheet.
            sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
            sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
        }

        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            // Tax on total income is normal-rate tax plus special-rate tax less rebate, and it is
            // set to 0 when that result is zero or negative.
            if (Conversion.Val(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text)) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Uses the same 4% rounding as the deemed-tax cess: tax of 20000 with surcharge 0
            // gives a cess of 800 and a gross liability of 20800.
            txtEduCess.Text = Conversions.ToString(Convert.ToInt32(Math.Round(Math.Round(Conversion.Val(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04, 0, MidpointRounding.AwayFromZero))));
            txtGrossTaxLiability.Text = Conversions.ToString((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text)) + Conversion.Val(txtEduCess.Text));
        }

        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // Subtracts tax paid under 115JD, floored at 0.
            if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0.0)
            {
                txtTaxPayable115JD.Text = Conversions.ToString(0);
            }
            else
            {
                txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
            }
        }

        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            // Subtracts total relief, floored at 0.
            if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0.0)
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
            }
        }

        private void txtRelief90_TextChanged(object sender, EventArgs e)
        {
            // Total relief is the sum of the two relief boxes.
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            // Aggregate liability is net tax liability plus total interest.
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtInt234A_TextChanged(object sender, EventArgs e)
        {
            // Total interest sums the 234A, 234B, 234C, 234F and 234I boxes.
            txtTotalInterest.Text = Conversions.ToString(((Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text)) + Conversion.Val(txtInt234C.Text)) + Conversion.Val(txtInt234F.Text) + Conversion.Val(txtInt234I.Text));
        }

        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            // At most one of tax payable and refund is non-zero. A liability of 50000 with 42000
            // paid gives a payable of 8000 and a refund of 0; the reverse gives a refund of 8000;
            // equal amounts give 0 for both. IIf evaluates both branches, which here only compute
            // numbers.
            txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
            txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
        }
    }
}
