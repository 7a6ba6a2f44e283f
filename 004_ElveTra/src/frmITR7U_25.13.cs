/*
 * Builds a side-by-side comparison on the shared computation-details form and checks the shape of
 * a TAN string. ComputationDetails puts the figures computed on this form into column 2 of the
 * report sheet. When the tax-details table has rows, it puts figures from that table's first row,
 * plus a few database lookups, into column 1. It then lets column 1 replace column 2 in rows 27
 * and 28 unless column 1 is at least 10 higher, paints each differing row red, and finally calls
 * CheckMistakeinITR. ValidateTAN stands apart and judges a string mainly by its trimmed length.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills both value columns of the report sheet and marks rows where they disagree; each
        /// later step reads cells written by earlier steps, so the order of the blocks matters.
        /// </summary>
        private void ComputationDetails()
        {
            // The form is the My.Forms default instance, so every call writes into the same sheet;
            // it is shown and raised before any cell is filled.
            ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
            ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Row 0 column 2 gets an empty string, which Val reads as 0 in the comparisons at the
            // end.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBt2IncomeFromHP.Text);
            // Chooses the first usable source: the ProfitGains box when positive, otherwise
            // Schedule BP cell [37,4] when non-zero, otherwise cell [63,4]; e.g. ProfitGains of
            // -500 with [37,4] = 0 falls through to [63,4].
            if (Conversion.Val(txtProfitGains.Text) > 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtProfitGains.Text);
            }
            else if (Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value) != 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value);
            }

            // When both boxes for this gain are zero, the row shows the negated set-off figure
            // instead; e.g. both zero and set-off cell [9,3] = 2000 gives -2000, while 300 and 200
            // in the boxes give 500.
            if (Conversion.Val(txtTISTCG15Per.Text) == 0 & Conversion.Val(txtT2STCG15Per.Text) == 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtTISTCG15Per.Text) + Conversion.Val(txtT2STCG15Per.Text);
            }

            // Same rule for rows 6 to 9, reading set-off row 9 in columns 4, 5, 7 and 8 in turn.
            if (Conversion.Val(txtTISTCG30Per.Text) == 0 & Conversion.Val(txtT2STCG30Per.Text) == 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtTISTCG30Per.Text) + Conversion.Val(txtT2STCG30Per.Text);
            }

            if (Conversion.Val(txtTISTCGApp.Text) == 0 & Conversion.Val(txtT2STCGApp.Text) == 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtTISTCGApp.Text) + Conversion.Val(txtT2STCGApp.Text);
            }

            if (Conversion.Val(txtTILTCG10Per.Text) == 0 & Conversion.Val(txtT2LTCG10Per.Text) == 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtTILTCG10Per.Text) + Conversion.Val(txtT2LTCG10Per.Text);
            }

            if (Conversion.Val(txtTILTCG20Per.Text) == 0 & Conversion.Val(txtT2LTCG20Per.Text) == 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtTILTCG20Per.Text) + Conversion.Val(txtT2LTCG20Per.Text);
            }

            // The first box wins when non-zero; otherwise a negative value in txtIncomeFrmOthSrc
            // is used, and a zero or positive one gives way to txtOtherIncomeOthSource.
            if (Conversion.Val(txtIncomFromOtherSources.Text) == 0)
            {
                if (Conversion.Val(txtIncomeFrmOthSrc.Text) < 0)
                {
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                }
                else
                {
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncomeOthSource.Text);
                }
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomFromOtherSources.Text);
            }

            // Rows 11 to 28 are direct copies of form totals; row 19 is not written here.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtBalanceRaceHorseIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtIncChargbleTotal.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtNetAgriculturalIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            // The 140B tax amount is added to both the self-assessment row and the total-taxes
            // row.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // Column 1 is filled only when the table has at least one row, and only its first row
            // is read; with no rows, column 1 keeps whatever the sheet already held.
            if (dtTaxDetails.Rows.Count > 0)
            {
                long D = 0;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                // A negative house-property figure is shown as 0 in column 1.
                if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value) < 0)
                {
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = 0;
                }

                // Interaction.IIf evaluates both branches before choosing, and the DBNull test
                // maps a null column to 0 before Val converts it.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["BussIncome"]), 0, dtTaxDetails.Rows[0]["BussIncome"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, dtTaxDetails.Rows[0]["SpeculationProfit"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, dtTaxDetails.Rows[0]["SpecifiedProfit"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG111A"]), 0, dtTaxDetails.Rows[0]["STCG111A"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG30"]), 0, dtTaxDetails.Rows[0]["STCG30"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCGOther"]), 0, dtTaxDetails.Rows[0]["STCGOther"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG10"]), 0, dtTaxDetails.Rows[0]["LTCG10"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG20"]), 0, dtTaxDetails.Rows[0]["LTCG20"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["OthIncome"]), 0, dtTaxDetails.Rows[0]["OthIncome"]));
                // Row 10 column 1 ends up as OthIncome plus ClubbingIncome, each treated as 0 when
                // null.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, dtTaxDetails.Rows[0]["ClubbingIncome"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));
                // Rows 17 and 20 take column 1 from the same text boxes as column 2, so those two
                // rows always compare equal.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(txtIncChargbleTotal.Text);
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AgriIncome"]), 0, dtTaxDetails.Rows[0]["AgriIncome"]));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxAftRelief"]), 0, dtTaxDetails.Rows[0]["TaxAftRelief"]));
                long X = 0;
                // The query is built by joining the current assessee number and assessment year
                // into the text, and sums only TCS claims.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                // Because IIf evaluates both arguments, the query runs twice; a null sum becomes
                // 0, and the ToLong conversion rounds any fraction to a whole number.
                X = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // Splits the combined TDSTCS figure into its two parts; e.g. TDSTCS 15000 with TCS
                // claims of 2000 gives 13000 on row 22 and 2000 on row 23.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]), 0, dtTaxDetails.Rows[0]["TDSTCS"])) - X;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = X;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]), 0, dtTaxDetails.Rows[0]["AdvTaxPaid"]));
                // D collects self-assessment payments. Math.Round uses round-half-to-even, so 2.5
                // becomes 2 and 3.5 becomes 4.
                D = Convert.ToInt64(Math.Round(Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, dtTaxDetails.Rows[0]["SAPaid"]))));
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' AND PaymentType = '140B(1)'";
                // Adds the 140B(1) payments. A null sum's ToString is empty, and Val turns that
                // into 0.
                D = Convert.ToInt64(Math.Round(D + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                // Adds TaxPaidBeforeSA to the total; e.g. SAPaid 1000, 140B(1) payments 500 and
                // TaxPaidBeforeSA 200 give 1700 on row 25.
                D = Conversions.ToLong(Operators.AddObject(D, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = D;
                // Tax due for column 1 comes from the ITRU table for the same assessee and year,
                // not from the tax-details row.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }

            // Column 1 replaces column 2 whenever it is less than 10 above it, including when it
            // is lower. For example, 1005 against 1000 (a gap of 5) and 1000 against 1500 (a gap
            // of -500) both copy column 1 across, while 1010 against 1000 leaves both values in
            // place.
            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }

            // The same rule applies to row 28; column 1 of this row is not written in this method,
            // so it holds whatever the sheet already had.
            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            // Walks from row 0 to the last non-empty row using a short index; rows are compared as
            // numbers rather than as text.
            for (short iCtrlIndex = 0, iLastRow = (short)(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); iCtrlIndex <= iLastRow; iCtrlIndex++)
            {
                // Val reads blank cells as 0, so a blank cell matches a zero; e.g. row 0 turns red
                // only when SalIncome is non-zero.
                if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[iCtrlIndex, 1].Value) != Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[iCtrlIndex, 2].Value))
                {
                    // This only sets the colour to red; it never resets rows that match.
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[iCtrlIndex].BackColor = System.Drawing.Color.Red;
                }
            }

            // The assessee name is trimmed before it is shown as the report heading.
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
            // Runs only after the whole sheet has been filled and coloured.
            CheckMistakeinITR();
        }

        /// <summary>
        /// Returns a verdict from the string's trimmed length. Input that is empty or shorter than
        /// 10 characters after trimming gives false, and anything longer gives true; e.g. "AB1"
        /// gives false.
        /// </summary>
        public bool ValidateTAN(string strTAN)
        {
            bool ValidateTANRet = default;
            bool bTan = true;
            // Operators.CompareString treats Nothing as equal to an empty string, so a null TAN
            // also returns false here.
            if (Operators.CompareString(strTAN, "", false) == 0)
            {
                ValidateTANRet = false;
            }
            else
            {
                // The length is checked after trimming, while the scan below reads the untrimmed
                // string.
                if (Strings.Len(Strings.Trim(strTAN)) < 10)
                {
                    bTan = false;
                    // Checks positions 1 to 10 with 1-based Mid and stops at the first character
                    // that fails or at the end of the string.
                    for (int i = 1; i <= 10; i++)
                    {
                        if (i > Strings.Len(strTAN))
                        {
                            bTan = false;
                            break;
                        }

                        // Positions 1 to 4 and 10 must be letters A to Z (codes 65 to 90 after
                        // upper-casing); positions 5 to 9 must be numeric.
                        if (i >= 1 && i <= 4 || i == 10)
                        {
                            if (!(Strings.Asc(Strings.UCase(Strings.Mid(strTAN, i, 1))) >= 65 & Strings.Asc(Strings.UCase(Strings.Mid(strTAN, i, 1))) <= 90))
                            {
                                bTan = false;
                                break;
                            }
                        }
                        else if (!Versioned.IsNumeric(Strings.Mid(strTAN, i, 1)))
                        {
                            bTan = false;
                            break;
                        }
                    }
                }

                // The result is whatever bTan holds once the length check and the scan are done.
                ValidateTANRet = bTan;
            }

            return ValidateTANRet;
        }
    }
}
