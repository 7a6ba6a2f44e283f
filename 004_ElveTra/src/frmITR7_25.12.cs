/*
 * Builds a two-column comparison report and checks the format of a TAN string. ComputationDetails
 * shows frmComputationDetails and writes this form's current figures into column 2 of its report
 * sheet. When dtTaxDetails has a row, it also writes that row's stored figures into column 1,
 * along with a TCS total read from the TDSDetails table. Column 2 of rows 27 and 28 is then
 * aligned to column 1 unless it sits at least 10 below it, every non-empty row whose columns still
 * differ is painted red, and CheckMistakeinITR runs last. ValidateTAN works on its own and shares
 * no state with the report code.
 */
using System;

using System.Linq;
using System.Data.Common;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Data;

using MySql.Data.MySqlClient;

using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using Microsoft.Office.Interop.Word;
using System.Windows.Forms;
using System.Drawing;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElveTra.My;
using SHDocVw;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Column 2 is always written from this form's text boxes and sheets, while column 1
        /// depends on dtTaxDetails. The rounding step and the red highlighting must come after both
        /// columns are filled, because both read the two columns side by side.
        /// </summary>
        private void ComputationDetails()
        {
            // The default instance from MyProject.Forms is used, so while it stays open, repeated
            // calls write into the same report sheet and the same row colours.
            var frmComputationDetails = MyProject.Forms.frmComputationDetails;

            frmComputationDetails.Show();

            frmComputationDetails.BringToFront();

            // Row 0 of column 2 is only cleared here, while column 1 of row 0 later receives
            // SalIncome when a stored row exists.
            frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = "";

            //House Property
            frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Common.Val(txtHPIncome.Text) + Common.Val(txtBt2IncomeFromHP.Text);

            //Business Income
            if (Common.Val(txtProfitGains.Text) > 0)
            {
                // A positive profit figure wins. Otherwise schedule cell [37,4] is used if it is
                // non-zero, falling back to [63,4]. For example, profit 0 with [37,4] = 0 and
                // [63,4] = -8000 writes -8000.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Common.Val(txtProfitGains.Text);
            }
            else
            {
                if (Common.Val(sprSchBP_Sheet1.Cells[37, 4].Value) != 0)
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Common.Val(sprSchBP_Sheet1.Cells[37, 4].Value);
                }
                else
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Common.Val(sprSchBP_Sheet1.Cells[63, 4].Value);
                }
            }
            //Details of Brought Forward adjusted against Capital Gain 15 Per
            if (Common.Val(txtTISTCG15Per.Text) == 0 & Common.Val(txtT2STCG15Per.Text) == 0)
            {
                // Rows 5 to 9 follow one pattern: if both matching text boxes are zero, the row
                // shows the negated set-off figure from row 9 of sprCGSetOffLOsses (columns 3, 4,
                // 5, 7 and 8 in turn), otherwise the sum of the two boxes. For example, 0 and 0
                // with a set-off of 5000 gives -5000.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Common.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Common.Val(txtTISTCG15Per.Text) + Common.Val(txtT2STCG15Per.Text);
            }

            //Details of Brought Forward adjusted against Capital Gain 30 Per
            if (Common.Val(txtTISTCG30Per.Text) == 0 & Common.Val(txtT2STCG30Per.Text) == 0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Common.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Common.Val(txtTISTCG30Per.Text) + Common.Val(txtT2STCG30Per.Text);
            }

            //Details of Brought Forward adjusted against Capital Gain App Rate
            if (Common.Val(txtTISTCGApp.Text) == 0 & Common.Val(txtT2STCGApp.Text) == 0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Common.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Common.Val(txtTISTCGApp.Text) + Common.Val(txtT2STCGApp.Text);
            }

            //Details of Brought Forward adjusted against Capital Gain 10 Per
            if (Common.Val(txtTILTCG10Per.Text) == 0 & Common.Val(txtT2LTCG10Per.Text) == 0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Common.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Common.Val(txtTILTCG10Per.Text) + Common.Val(txtT2LTCG10Per.Text);
            }

            //Details of Brought Forward adjusted against Capital Gain 20 Per
            if (Common.Val(txtTILTCG20Per.Text) == 0 & Common.Val(txtT2LTCG20Per.Text) == 0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Common.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Common.Val(txtTILTCG20Per.Text) + Common.Val(txtT2LTCG20Per.Text);
            }

            //Details of Brought Forward adjusted against Income from other Sources
            if (Common.Val(txtIncomFromOtherSources.Text) == 0)
            {
                // When the main other-sources box is zero, a negative txtIncomeFrmOthSrc is shown
                // as is. Any zero or positive value falls through to txtOtherIncomeOthSource
                // instead.
                if (Common.Val(txtIncomeFrmOthSrc.Text) < 0)
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Common.Val(txtIncomeFrmOthSrc.Text);
                }
                else
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Common.Val(txtOtherIncomeOthSource.Text);
                }
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Common.Val(txtIncomFromOtherSources.Text);
            }

            // Rows 11 to 28 of column 2 are copied straight from single text boxes; row 19 is not
            // written by this method.
            frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Common.Val(txtIncSplRate.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Common.Val(txtBalanceRaceHorseIncome.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Common.Val(txtLossesOfCurrentYear.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Common.Val(txtGrossTotalIncome.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Common.Val(txtSplIncome.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Common.Val(txtDeductionChapVIA.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Common.Val(txtIncChargbleTotal.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Common.Val(txtNetAgriculturalIncome.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Common.Val(txtLossesOfCrYear.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Common.Val(txtNetTaxLiability.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Common.Val(txtTDSPaid.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Common.Val(txtTCSPaid.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Common.Val(txtAdvTaxPaid.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Common.Val(txtSATaxPaid.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Common.Val(txtTotalTaxesPaid.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Common.Val(txtTaxPayable.Text);

            frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Common.Val(txtRefund.Text);

            // Column 1 is filled only when a stored row exists; otherwise it keeps whatever it
            // held, and the rounding and highlighting below still compare against it.
            if (dtTaxDetails.Rows.Count > 0)
            {
                long b;
                // Only the first row of dtTaxDetails is read; any further rows are ignored.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Common.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());

                frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Common.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                // A negative stored house property figure is shown as 0 in column 1, while column
                // 2 keeps the signed sum from the text boxes.
                if (Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value) < 0)
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = 0;

                // DBNull values are replaced by 0 before Val, both here with IIf and with the
                // conditional operator a few lines down.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["BussIncome"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["BussIncome"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["SpeculationProfit"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["SpeculationProfit"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Common.Val((dtTaxDetails.Rows[0]["SpecifiedProfit"] == DBNull.Value ? 0 : dtTaxDetails.Rows[0]["SpecifiedProfit"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["STCG111A"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["STCG111A"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["STCG30"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["STCG30"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["STCGOther"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["STCGOther"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["LTCG10"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["LTCG10"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["LTCG20"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["LTCG20"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["OthIncome"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["OthIncome"]));
                // Row 10 of column 1 is the stored other income plus the clubbing income, each
                // taken as 0 when DBNull.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["ClubbingIncome"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["ClubbingIncome"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["RaceHorsesProfit"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["DeductibleAmtTotal"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));

                // Rows 17 and 20 of column 1 come from the same text boxes as column 2, so those
                // two rows always match and are never painted red.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Common.Val(txtIncChargbleTotal.Text);

                frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["AgriIncome"] == DBNull.Value, 0, dtTaxDetails.Rows[0]["AgriIncome"]));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Common.Val(txtLossesOfCrYear.Text);

                frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Common.Val(Interaction.IIf(dtTaxDetails.Rows[0]["TaxAftRelief"]==DBNull.Value, 0,dtTaxDetails.Rows[0]["TaxAftRelief"]));

                // Sums the TCS amounts claimed for the current assessee and assessment year. The
                // year text has backslashes and single quotes doubled before it is placed inside
                // the quoted literal.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + (TPITRMod1.strAY ?? "").Replace("\\", "\\\\").Replace("'", "''") + "' and TDSTCS='TCS'";

                // SUM over no matching rows gives DBNull, which becomes 0. Otherwise the query
                // runs again, and its value is converted to a whole number.
                b = Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)) ? 0 : Conversions.ToLong(Common.Val(Connect.Getsqlvalue(TPITRMod1.strsql)));

                // Stored TDSTCS holds TDS and TCS together, so the TCS sum is split out. For
                // example, a TDSTCS of 12000 with TCS of 2000 shows 10000 in row 22 and 2000 in
                // row 23.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Common.Val(dtTaxDetails.Rows[0]["TDSTCS"] == DBNull.Value ? 0 : dtTaxDetails.Rows[0]["TDSTCS"]) - b;

                frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = b;

                frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Common.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"] == DBNull.Value ? 0 : dtTaxDetails.Rows[0]["AdvTaxPaid"]);
                
                long varTaxpaid;

                // The SAPaid value (DBNull taken as 0) is rounded before TaxPaidBeforeSA is added.
                // For example, 1500.6 and 200 give 1501 + 200 = 1701 in row 25.
                varTaxpaid =
                    Conversions.ToLong(Common.CLng(Math.Round(Common.Val(dtTaxDetails.Rows[0]["SAPaid"] == DBNull.Value ? 0 : dtTaxDetails.Rows[0]["SAPaid"])))
                    + Common.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()));

                frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = varTaxpaid;

                // The signed balance is split across two rows. A value of 4000 gives row 27 = 4000
                // and row 28 = 0, while -3000 gives row 27 = 0 and row 28 = -3000, keeping its
                // sign. A zero balance puts 0 in both.
                double varBalTax = Common.Val(dtTaxDetails.Rows[0]["TaxOrRefund"] == DBNull.Value ? 0 : dtTaxDetails.Rows[0]["TaxOrRefund"]);

                frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Interaction.IIf(varBalTax >= 0, varBalTax, 0);

                frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Interaction.IIf(varBalTax <= 0, varBalTax, 0);
            }
            
            // Column 2 is replaced by column 1 whenever column 1 minus column 2 is below 10. For
            // example, 5000 vs 4995 (difference 5) and 5000 vs 6000 (difference -1000) are both
            // overwritten with 5000, but 5000 vs 4980 is kept. Running this before the loop keeps
            // these rows from turning red.
            if (
                Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10
                )
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }

            // The same rule applies to row 28. With negative column 1 values, any column 2 value
            // above column 1 minus 10 is overwritten; for example, column 1 of -3000 replaces a
            // column 2 of 3000.
            if (
                Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10
                )
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            // Compares the numeric values of columns 1 and 2 over the sheet's non-empty rows and
            // paints each differing row red. This loop never sets any colour back.
            for (int i = 0; i <= (frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); i++)
            {
                if (Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Common.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                }
            }

            frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
            // Runs only after the report is fully filled, names included.
            CheckMistakeinITR();
        }

        /// <summary>
        /// Returns true only if the first ten characters are letters at positions 1 to 4 and 10 and
        /// numeric at positions 5 to 9. For example, "ABCD12345E" passes, while "ABCD1234EE" fails
        /// at position 9.
        /// </summary>
        public bool ValidateTAN(string strTAN)
        {
            bool functionReturnValue = false;
            bool blnValidate = true;

            // A null argument does not match this test, but it still ends as false through the
            // length check, since Trim of null gives an empty string.
            if (strTAN == "")
            {
                functionReturnValue = false;
            }
            else
            {
                // The length is measured after trimming, but the characters are later read from
                // the untrimmed string. A value with a leading space therefore fails at position
                // 1, and characters past the tenth are never checked.
                if (Strings.Len(Strings.Trim(strTAN)) < 10)
                {
                    blnValidate = false;
                }
                else
                {
                    // The counter is 1-based to match Mid, which takes a 1-based start position.
                    for (int TAN = 1; TAN <= 10; TAN++)
                    {
                        switch (TAN)
                        {
                            case 1:
                            case 2:
                            case 3:
                            case 4:
                            case 10:
                                {
                                    // The character is upper-cased, so lower-case letters pass;
                                    // codes 65 to 90 are the ASCII letters A to Z.
                                    if ((Strings.Asc(Strings.UCase(Strings.Mid(strTAN, TAN, 1)))) >= 65 & (Strings.Asc(Strings.UCase(Strings.Mid(strTAN, TAN, 1)))) <= 90)
                                    {
                                    }
                                    else
                                    {
                                        blnValidate = false;
                                        // This break only leaves the switch, so the loop continues
                                        // over the remaining positions, but blnValidate stays
                                        // false once any check fails.
                                        break;
                                    }
                                    break;
                                }

                            case 5:
                            case 6:
                            case 7:
                            case 8:
                            case 9:
                                {
                                    // Each position is checked on its own as a one-character
                                    // string with IsNumeric, so a digit passes.
                                    if (!Information.IsNumeric(Strings.Mid(strTAN, TAN, 1)))
                                    {
                                        blnValidate = false;
                                        break;
                                    }
                                    break;
                                }
                        }
                    }
                }
                functionReturnValue = blnValidate;
            }
            return functionReturnValue;
        }
    }
}
