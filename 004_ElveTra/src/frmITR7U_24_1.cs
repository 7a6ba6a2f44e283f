/*
 * Fills the shared computation-details report so that two sources of the same return figures can
 * be compared. Column 2 comes from this form's text boxes and schedule grids. Column 1 comes from
 * the first row of dtTaxDetails, plus database queries for TCS, 140B payments and tax due. Rows
 * whose two columns differ are painted red, and then CheckMistakeinITR runs. ValidateTAN
 * separately checks a ten-character pattern of letters and digits.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using MySql.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Text is read through Conversion.Val, so a blank or non-numeric box becomes 0 rather than
        /// an error. The report form must already have its sheet laid out with the row positions
        /// used below.
        /// </summary>
        private void ComputationDetails()
        {
            // The default form instance is shown first, so every value written below lands on the
            // visible report.
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Row 0 of column 2 is cleared rather than filled from a text box, while column 1 of
            // that row gets the stored salary figure.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = "";
            // House property in column 2 is the sum of the two house-property boxes.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBt2IncomeFromHP.Text);
            // Business income takes the first usable source in order: the profit box if it is
            // positive, else schedule BP row 37 if nonzero, else schedule BP row 63. For example,
            // a profit box of -500 is skipped and the grid value is used.
            if (Conversion.Val(txtProfitGains.Text) > 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtProfitGains.Text);
            }
            else if (Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value) != 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value);
            }

            // Rows 5 to 9 follow one rule. If both income boxes for that capital-gain class are
            // zero, the report shows the negated set-off-losses row 9 value from columns 3, 4, 5,
            // 7 or 8. Otherwise it shows the sum of the two boxes. For example, both boxes 0 and a
            // grid cell of 1200 give -1200.
            if (Conversion.Val(txtTISTCG15Per.Text) == 0d & Conversion.Val(txtT2STCG15Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtTISTCG15Per.Text) + Conversion.Val(txtT2STCG15Per.Text);
            }

            if (Conversion.Val(txtTISTCG30Per.Text) == 0d & Conversion.Val(txtT2STCG30Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtTISTCG30Per.Text) + Conversion.Val(txtT2STCG30Per.Text);
            }

            if (Conversion.Val(txtTISTCGApp.Text) == 0d & Conversion.Val(txtT2STCGApp.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtTISTCGApp.Text) + Conversion.Val(txtT2STCGApp.Text);
            }

            if (Conversion.Val(txtTILTCG10Per.Text) == 0d & Conversion.Val(txtT2LTCG10Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtTILTCG10Per.Text) + Conversion.Val(txtT2LTCG10Per.Text);
            }

            if (Conversion.Val(txtTILTCG20Per.Text) == 0d & Conversion.Val(txtT2LTCG20Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtTILTCG20Per.Text) + Conversion.Val(txtT2LTCG20Per.Text);
            }

            // When the main other-sources box is zero, a negative txtIncomeFrmOthSrc is used.
            // Otherwise, including when it is zero, txtOtherIncomeOthSource is used.
            if (Conversion.Val(txtIncomFromOtherSources.Text) == 0d)
            {
                if (Conversion.Val(txtIncomeFrmOthSrc.Text) < 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncomeOthSource.Text);
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomFromOtherSources.Text);
            }

            // Rows 11 to 28 are copied straight from their text boxes. Row 19 is not written in
            // this method.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtBalanceRaceHorseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtIncChargbleTotal.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtNetAgriculturalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            // The 140B tax amount is added both to self-assessment tax (row 25) and to total taxes
            // paid (row 26).
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // Column 1 is filled only when dtTaxDetails has at least one row, and only its first
            // row is read. With no rows, column 1 is not written here before the comparisons
            // below.
            if (dtTaxDetails.Rows.Count > 0)
            {
                long intSAPaidSA = 0L;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                // A negative stored house-property figure is clamped to 0 in column 1, while
                // column 2 is not clamped. A negative house-property total in the boxes therefore
                // shows as a difference.
                if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value) < 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = 0;
                }
                // IIf evaluates both branches; a DBNull column yields 0 before Conversion.Val is
                // applied. The same pattern is used for each stored column below.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["BussIncome"]), 0, dtTaxDetails.Rows[0]["BussIncome"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, dtTaxDetails.Rows[0]["SpeculationProfit"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, dtTaxDetails.Rows[0]["SpecifiedProfit"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG111A"]), 0, dtTaxDetails.Rows[0]["STCG111A"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG30"]), 0, dtTaxDetails.Rows[0]["STCG30"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCGOther"]), 0, dtTaxDetails.Rows[0]["STCGOther"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG10"]), 0, dtTaxDetails.Rows[0]["LTCG10"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG20"]), 0, dtTaxDetails.Rows[0]["LTCG20"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["OthIncome"]), 0, dtTaxDetails.Rows[0]["OthIncome"])));
                // Clubbed income is added onto the other-income figure already written to row 10.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, dtTaxDetails.Rows[0]["ClubbingIncome"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"])));
                // Rows 17 and 20 in column 1 are taken from the same text boxes as column 2, so
                // those two rows always match.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(txtIncChargbleTotal.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AgriIncome"]), 0, dtTaxDetails.Rows[0]["AgriIncome"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxAftRelief"]), 0, dtTaxDetails.Rows[0]["TaxAftRelief"])));
                long intTCSPaid = 0L;
                // The query is built by string concatenation from the module-level assessee number
                // and assessment year, and sums the TCS entries only.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                // Getsqlvalue is called twice, once for the DBNull test and once for the value. A
                // null sum becomes 0 before conversion to long.
                intTCSPaid = Conversions.ToLong(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))));
                // The stored TDSTCS total is split into TDS and TCS. For example, a stored 50000
                // with 8000 of TCS entries puts 42000 in row 22 and 8000 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]), 0, dtTaxDetails.Rows[0]["TDSTCS"]))) - intTCSPaid;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = intTCSPaid;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]), 0, dtTaxDetails.Rows[0]["AdvTaxPaid"])));
                // The checked cast throws OverflowException if the rounded amount exceeds the
                // range of long.
                intSAPaidSA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, dtTaxDetails.Rows[0]["SAPaid"])))));
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' AND PaymentType = '140B(1)'";
                // Adds the sum of ITRU tax payments of type 140B(1) for the same assessee and
                // year.
                intSAPaidSA = checked((long)Math.Round(intSAPaidSA + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                // Adds the tax paid before self-assessment. For example, SAPaid 10000, 140B
                // payments 2000 and 500 paid before gives 12500 in row 25.
                intSAPaidSA = Conversions.ToLong(Operators.AddObject(intSAPaidSA, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = intSAPaidSA;
                // Tax due in column 1 comes straight from the ITRU table for this assessee and
                // year.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }
            // Tolerance step for tax due. Whenever column 1 minus column 2 is below 10, column 2
            // is overwritten with column 1 so the row will not be flagged. This includes every
            // case where column 2 is larger. For example, 1005 against 1000 gives 5 and the row is
            // equalised, and 900 against 1000 gives -100 and it is equalised too. Only a shortfall
            // of 10 or more survives.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }
            // Refund gets the same rule as tax due, comparing column 1 and column 2 of row 28.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }
            // Only rows up to NonEmptyRowCount are compared. A row is painted red when the numeric
            // values differ. Rows that match are left with whatever colour they already had.
            short intRowCtr = 0;
            // The checked cast to short throws if the sheet reports more non-empty rows than short
            // can hold.
            short intRowCtr2 = checked((short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1));
            for (intRowCtr = 0; intRowCtr <= intRowCtr2; intRowCtr = checked((short)unchecked(intRowCtr + 1)))
            {
                if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRowCtr, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRowCtr, 2].Value))
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRowCtr].BackColor = Color.Red;
                }
            }
            // The report header shows the trimmed assessee name from this form.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
            // The mistake check runs only after both report columns and the highlighting are
            // complete.
            CheckMistakeinITR();
        }

        /// <summary>
        /// Returns true only for a ten-character code whose positions 1 to 4 and 10 are letters and
        /// positions 5 to 9 are digits. For example, "abcd12345e" passes because letters are
        /// upper-cased before the range test, and "ABCD1234EF" fails at position 9.
        /// </summary>
        public bool ValidateTAN(string strTAN)
        {
            bool functionReturnValue;
            bool funcresults = true;
            // An empty string returns false at once, before any length or character checks.
            if (Operators.CompareString(strTAN, "", false) == 0)
            {
                functionReturnValue = false;
                return functionReturnValue;
            }
            // Length is measured after Trim, but the characters are read from the untrimmed
            // string. " ABCD12345E" has a trimmed length of 10 yet fails because position 1 is a
            // space.
            if (Strings.Len(Strings.Trim(strTAN)) != 10)
            {
                funcresults = false;
            }
            else
            {
                int i = 1;
                do
                {
                    switch (i)
                    {
                        case 1:
                        case 2:
                        case 3:
                        case 4:
                        case 10:
                            {
                                // After UCase, the character code must fall within 65 to 90, the
                                // ASCII range of A to Z. Digits or symbols in these positions
                                // fail.
                                if (Strings.Asc(Strings.UCase(Strings.Mid(strTAN, i, 1))) < 65 | Strings.Asc(Strings.UCase(Strings.Mid(strTAN, i, 1))) > 90)
                                {
                                    funcresults = false;
                                }
                                break;
                            }

                        case 5:
                        case 6:
                        case 7:
                        case 8:
                        case 9:
                            {
                                // IsNumeric is applied to a single character, so only a digit
                                // passes here.
                                if (!Versioned.IsNumeric(Strings.Mid(strTAN, i, 1)))
                                {
                                    funcresults = false;
                                }

                                break;
                            }
                    }

                    i = checked(i + 1);
                }
                while (i <= 10 & funcresults);
            }

            functionReturnValue = funcresults;
            return functionReturnValue;
        }
    }
}
