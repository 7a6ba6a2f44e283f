/*
 * Loads the stored other-income data for the current assessee and assessment year into the
 * Schedule OS controls of this form. FillScheduleOS reads the OthIncome rows and sends each one,
 * by its upper-cased source name, to one of four places: text boxes, the free-form grid
 * sprOSOther_Sheet1, the accrual-period grid sprOSAccruDtls_Sheet1, or running totals. It then
 * adds the OthIncomeCommonExpenses rows and writes the special-rate totals as coded rows of
 * sprOSSI_Sheet1. After calling the two grid change handlers, it spreads ordinary dividends over
 * the accrual periods by dividend date. Many boxes and cells are added to rather than set, so
 * their values on entry are part of the result. The counters i and j and four dividend totals are
 * not declared in the method, so they keep their values between calls.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Works in a fixed order: per-source rows, then common expenses, then the special-income
        /// grid and change handlers, then dividend accrual, then the non-resident dividend codes.
        /// Every query filters on TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so both must be set
        /// first. Amounts pass through Conversion.Val, which gives 0 for empty or non-numeric text,
        /// so a blank column adds nothing instead of throwing.
        /// </summary>
        private void FillScheduleOS()
        {

            // Patent, carbon-credit and section 115E(a) income are totalled in these locals. After
            // the loop, each one above zero becomes a coded row of sprOSSI_Sheet1.
            double dblPatentLicense = default;
            double dblOthCarbonCredits = default;
            double dblForeignIncomeinOtherSource = default;
            // Sum of the taxable column of ordinary dividend rows. It decides whether the accrual
            // step runs at the end, and that step then uses it up as the cap spread back over the
            // periods.
            double dblDividentOthThan22e = default;
            // Stays at DateTime.MinValue until a dividend row with a parseable date is read. That
            // value is earlier than any boundary, so it falls in the first accrual column.
            DateTime dtDividendDate = default;

            // Next free row of sprOSOther_Sheet1. It advances only for family pension and for
            // residual taxable rows in the default branch.
            short OthIncomeSourceRowNo = default;
            string strSource;
            string otherInfo;

            // Collects expenses claimed against these sources. Most kinds add their OthIncExpenses
            // here, and common-expense rows are added later. The final sum goes to
            // txtExpensesSec57.
            double dblOSCommonExp = 0;

            // Only rows with MinorNo '0' are read. Five columns are fetched and used by name
            // below.
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
            var dataTable = Connect.GetTable(TPITRMod1.strsql);

            // k is the last row index, so an empty result runs the loop zero times and leaves
            // every control as it was.
            int k = dataTable.Rows.Count - 1;
            for (i = 0; i <= k; i++)
            {
                // Source names are upper-cased so they match the capitalised case labels.
                // OthIncOthInfo is kept as stored and compared exactly below, except where it is
                // upper-cased for the EXEMPT test.
                strSource = (Strings.UCase(dataTable.Rows[i]["strOthIncomeSource"].ToString()));
                otherInfo = dataTable.Rows[i]["OthIncOthInfo"].ToString();
                // Grows the grid by one row whenever the counter has reached the row count. This
                // runs before the switch, so a row written at OthIncomeSourceRowNo in this pass
                // always exists. It runs for every source, even though the counter moves only when
                // a row is written.
                if (OthIncomeSourceRowNo >= sprOSOther_Sheet1.RowCount)
                    sprOSOther_Sheet1.RowCount += 1;
                // Exact match on the upper-cased name, spelling included. Names not listed fall to
                // the default branch, which sorts them by keyword.
                switch (strSource ?? "")
                {

                    // All three dividend labels use OthIncTaxable, not OthIncome, for both the box
                    // and dblDividentOthThan22e, so the later accrual cap is the taxable amount.
                    // Their expenses go to the common total.
                    case "DIVIDEND":
                    case "OTHER DIVIDEND":
                    case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
                        {
                            txtDividendOthThan22e.Text = (Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString())).ToString();
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            dblDividentOthThan22e += Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString());
                            break;
                        }

                    // PPF interest rows are matched and left out. No control, total or expense is
                    // touched.
                    case "PPF INTEREST":
                        {
                            break;
                        }

                    // Receipts and deductions both accumulate across rows, so several race-horse
                    // rows are summed in their two boxes.
                    case "INCOME FROM OWNING RACE HORSES":
                        {
                            txtReceiptRaceHorse.Text = (Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString())).ToString();
                            txtDeductionSec57RaceHorse.Text = (Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString().ToString())).ToString();
                            break;
                        }

                    // The value is assigned, not added, so with several matching rows only the
                    // last one shows. The race-horse variant needs an exact, case-sensitive match
                    // of the info text, and any other text goes to txtOSDed59.
                    case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
                        {
                            if (Operators.CompareString(otherInfo, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                            }

                            else
                            {
                                txtOSDed59.Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                            }

                            break;
                        }

                    // Writes the same race-horse box as the section 59 case, so whichever of those
                    // rows comes later in the result sets it. Unlike that case, this one adds the
                    // row's expenses to the common total.
                    case "DEDUCTION NOT ALLOWABLE U/S 58":
                        {
                            if (Operators.CompareString(otherInfo, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                            }

                            else
                            {
                                txtOSDed58.Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                            }

                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Patent income is only totalled here. It reaches the special-income grid as
                    // code 5BBF after the loop.
                    case "INCOME FROM PATENT U/S 115BBF":
                        {
                            dblPatentLicense += Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Family pension is listed in the free-form grid at full OthIncome. The
                    // untaxed part, OthIncome minus OthIncTaxable, is added to the common
                    // expenses: 30000 received with 15000 taxable adds 15000.
                    case "FAMILY PENSION":
                        {
                            sprOSOther_Sheet1.Cells[(int)OthIncomeSourceRowNo, 0].Text = strSource;
                            sprOSOther_Sheet1.Cells[(int)OthIncomeSourceRowNo, 1].Value = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());
                            OthIncomeSourceRowNo = Conversions.ToShort(OthIncomeSourceRowNo + 1);
                            dblOSCommonExp = dblOSCommonExp + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()) - Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString());
                            break;
                        }

                    // Both labels run the same lookup when OthIncome is positive. That lookup
                    // copies the per-asset-type sums of Difference from OthIncomeImmovable into
                    // the five section 56(2)(x) boxes. It does not filter on MinorNo and runs
                    // again for each qualifying row; the boxes are assigned, so a repeat writes
                    // the same sums again.
                    case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
                    case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
                        {
                            if (Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()) > 0d)
                            {
                                TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
                                var dataTable1 = Connect.GetTable(TPITRMod1.strsql);
                                // p is the last index of the grouped result, so an empty result
                                // skips the inner loop.
                                short p = Conversions.ToShort(dataTable1.Rows.Count - 1);
                                for (short j = 0; j <= p; j++)
                                {
                                    string valType = dataTable1.Rows[j]["AssetType"].ToString();
                                    // AssetType is matched case-sensitively. Any value outside the
                                    // four named types, an empty one included, goes to the
                                    // immovable-inadequate box.
                                    switch (valType ?? "")
                                    {
                                        case "Money":
                                            {
                                                txtOSaggrtvaluewithoutcons562x.Text = (Conversion.Val(dataTable1.Rows[j]["Difference"].ToString())).ToString();
                                                break;
                                            }
                                        case "ImmovableWithoutConsideration":
                                            {
                                                txtimmovpropwithoutcons562x.Text = (Conversion.Val(dataTable1.Rows[j]["Difference"].ToString())).ToString();
                                                break;
                                            }
                                        case "OthWithoutConsideration":
                                            {
                                                txtanyotherpropwithoutcons562x.Text = (Conversion.Val(dataTable1.Rows[j]["Difference"].ToString())).ToString();
                                                break;
                                            }
                                        case "OthInadequateConsideration":
                                            {
                                                txtanyotherpropinadeqcons562x.Text = (Conversion.Val(dataTable1.Rows[j]["Difference"].ToString())).ToString();
                                                break;
                                            }
                                        default:
                                            {
                                                txtimmovpropinadeqcons562x.Text = (Conversion.Val(dataTable1.Rows[j]["Difference"].ToString())).ToString();
                                                break;
                                            }
                                    }
                                }
                            }

                            // Expenses are added whether or not the lookup ran, including for rows
                            // with zero or negative OthIncome.
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Operators.AddObject adds the parsed box value to the raw column object
                    // through late binding, so this column is not passed through Conversion.Val.
                    // The sum is then turned back into text.
                    case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":
                        {
                            txtOS562XII.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOS562XII.Text), dataTable.Rows[i]["OthIncome"]));
                            break;
                        }

                    // Income under section 115E(a) is only totalled here. It becomes the 5Ea row
                    // of the special-income grid.
                    case "INVESTMENT INCOME U/S 115E(A)":
                        {
                            dblForeignIncomeinOtherSource += Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Both labels add to the savings-interest box, so bank and post office amounts
                    // are combined.
                    case "BANK SAVING A/C INTEREST":
                    case "POST OFFICE INTEREST":
                        {
                            txtOSbnksaving.Text = (Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString())).ToString();
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Four labels, written with their stored spellings, share the term-deposit box
                    // and accumulate into it.
                    case "INTEREST FROM COOPERATIVE SOCIETY":
                    case "INTEREST ON FIXED DEPOSITES":
                    case "INTEREST ON FIXED(TERM) DEPOSITES":
                    case "BANK FDR INTEREST":
                        {
                            txtOSTermDeposit.Text = (Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString())).ToString();
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Refund interest accumulates in its own box, and its expenses join the common
                    // total.
                    case "INTEREST ON IT REFUND":
                        {
                            txtOSTaxRefund.Text = (Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString())).ToString();
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Carbon-credit income is totalled for the 5BBG row of the special-income
                    // grid.
                    case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
                        {
                            dblOthCarbonCredits += Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());
                            dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // The six headings from section 68 to 69D are chosen by exact, case-sensitive
                    // comparison of the info text with fixed strings, so the stored text must
                    // match them character for character. The taxable column is assigned, so a
                    // later row for the same heading replaces an earlier one. A row matching none
                    // of them sets no box but still adds its expenses.
                    case "DEEMED INCOME U/S 115BBE":
                        {
                            {
                                if (Operators.CompareString(otherInfo, "Cash credits u/s 68", false) == 0)
                                {
                                    txtOS68.Text = (Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString())).ToString();
                                }

                                else if (Operators.CompareString(otherInfo, "Unexplained investments u/s 69", false) == 0)
                                {
                                    txtOS69.Text = (Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString())).ToString();
                                }

                                else if (Operators.CompareString(otherInfo, "Unexplained money etc. u/s 69A", false) == 0)
                                {
                                    txtOS69A.Text = (Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString())).ToString();
                                }

                                else if (Operators.CompareString(otherInfo, "Undisclosed investments etc. u/s 69B", false) == 0)
                                {
                                    txtOS69B.Text = (Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString())).ToString();
                                }

                                else if (Operators.CompareString(otherInfo, "Unexplained expenditurte etc. u/s 69C", false) == 0)
                                {
                                    txtOS69C.Text = (Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString())).ToString();
                                }

                                else if (Operators.CompareString(otherInfo, "Amount borrowed or repaid on hundi u/s 69D", false) == 0)
                                {
                                    txtOS69D.Text = (Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString())).ToString();
                                }

                                dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());

                                break;
                            }
                        }

                    // Rows whose info text contains EXEMPT, in any case, are skipped. The rest add
                    // OthIncome to txtOSPassInc. No expenses are taken from these rows.
                    case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
                        {
                            if (Strings.UCase(otherInfo).Contains("EXEMPT"))
                            {
                            }

                            else
                            {
                                txtOSPassInc.Text = (Conversion.Val(txtOSPassInc.Text) + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString())).ToString();
                            }

                            break;
                        }

                    // Online-game winnings accumulate in their box and are also placed in row 1 of
                    // the accrual grid, in the column chosen by the period text: columns 1 to 5 in
                    // the order listed. The cell is assigned, so two rows for one period leave
                    // only the last amount, and unknown period text writes no cell.
                    case "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ":
                        {
                            txtWinningfromgame115BBJ.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningfromgame115BBJ.Text), dataTable.Rows[i]["OthIncome"]));

                            // Accrual details for other than dividend vs other annual info details
                            string drPeriodOth = dataTable.Rows[i]["OthIncOthInfo"].ToString();
                            switch (drPeriodOth ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)1, 1].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)1, 2].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)1, 3].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)1, 4].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)1, 5].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }
                            }

                            break;
                        }

                    // Same period-to-column mapping, here into accrual row 3. The amount is also
                    // added to dblDividentNonRes, which becomes code 5A1ai.
                    case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
                        {
                            dblDividentNonRes = dblDividentNonRes + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());

                            // Accrual details for other than dividend vs other annual info details
                            string drPeriodOth = dataTable.Rows[i]["OthIncOthInfo"].ToString();
                            switch (drPeriodOth ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)3, 1].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)3, 2].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)3, 3].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)3, 4].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)3, 5].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }
                            }

                            break;
                        }

                    // Totalled only, with no accrual cells written. The total becomes code 5A1aA
                    // when positive.
                    case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
                        {
                            dblDividendIncome115A1AA = dblDividendIncome115A1AA + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());
                            break;
                        }

                    // Added to the total for code 5AC1abD and mapped by period into accrual row 5.
                    case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
                        {
                            dblDividendIncome115AC1B = dblDividendIncome115AC1B + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());

                            // Accrual details for other than dividend vs other annual info details
                            string drPeriodOth = dataTable.Rows[i]["OthIncOthInfo"].ToString();
                            switch (drPeriodOth ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }
                            }

                            break;
                        }

                    // Added to the total for code 5AD1iDiv and mapped by period into accrual row
                    // 6.
                    case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
                        {
                            dblDividendIncome115AD1I = dblDividendIncome115AD1I + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());

                            // Accrual details for other than dividend vs other annual info details
                            string drPeriodOth = dataTable.Rows[i]["OthIncOthInfo"].ToString();
                            switch (drPeriodOth ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)6, 1].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)6, 2].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)6, 3].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)6, 4].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[(int)6, 5].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                        break;
                                    }
                            }

                            break;
                        }

                    // Totalled into dblDividendIncome115ACA1A, which this method never writes to a
                    // grid or box.
                    case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
                        {
                            dblDividendIncome115ACA1A = dblDividendIncome115ACA1A + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());
                            break;
                        }

                    // Unlisted sources are screened first. Names containing either of the two
                    // listed phrases, and rows whose info contains EXEMPT, are dropped with their
                    // expenses. The rest are sorted by keyword in the order INTEREST, RENT,
                    // WINNINGS, so a name containing both INTEREST and RENT counts as interest.
                    default:
                        {
                            if (!(strSource.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") || strSource.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT")))
                            {
                                if (Strings.UCase(otherInfo).Contains("EXEMPT") == false)
                                {
                                    if (strSource.Contains("INTEREST"))
                                    {
                                        txtOSotherinterest.Text = (Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString())).ToString();
                                        dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                                    }

                                    else if (strSource.Contains("RENT"))
                                    {
                                        // Rent rows add the raw income and expense columns through
                                        // AddObject instead of Conversion.Val.
                                        txtRentalIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtRentalIncome.Text), dataTable.Rows[i]["OthIncome"]));
                                        dblOSCommonExp = Conversions.ToDouble(Operators.AddObject(dblOSCommonExp, dataTable.Rows[i]["OthIncExpenses"]));
                                    }

                                    else if (strSource.Contains("WINNINGS"))
                                    {
                                        // Other winnings accumulate in the lottery box and are
                                        // mapped by period into row 0 of the accrual grid. Those
                                        // cells are assigned, not added.
                                        txtWinningFromLotteries.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningFromLotteries.Text), dataTable.Rows[i]["OthIncome"]));

                                        // Accrual details for other than dividend vs other annual info details
                                        string drPeriodOth = dataTable.Rows[i]["OthIncOthInfo"].ToString();
                                        switch (drPeriodOth ?? "")
                                        {
                                            case "Up to 15/6":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                                    break;
                                                }

                                            case "From 16/6 to 15/9":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                                    break;
                                                }

                                            case "From 16/9 to 15/12":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                                    break;
                                                }

                                            case "From 16/12 to 15/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                                    break;
                                                }

                                            case "From 16/3 to 31/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()).ToString();
                                                    break;
                                                }
                                        }
                                    }

                                    else if (Conversion.Val(dataTable.Rows[i]["OthIncTaxable"].ToString()) != 0d & Strings.UCase(otherInfo).Contains("EXEMPT") == false)
                                    {
                                        // Any other row with a nonzero taxable amount goes to the
                                        // next free-form grid row, using its full OthIncome, and
                                        // the counter advances. Rows with zero taxable amount add
                                        // neither income nor expenses.
                                        sprOSOther_Sheet1.Cells[(int)OthIncomeSourceRowNo, 0].Text = strSource;
                                        sprOSOther_Sheet1.Cells[(int)OthIncomeSourceRowNo, 1].Value = Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString());
                                        OthIncomeSourceRowNo = Conversions.ToShort(OthIncomeSourceRowNo + 1);
                                        dblOSCommonExp += Conversion.Val(dataTable.Rows[i]["OthIncExpenses"].ToString());
                                    }
                                }
                            }

                            break;
                        }
                }
            }

            // Start : Common Deduction

            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            // Reuses dataTable for the common-expense rows, which have no per-source split.
            dataTable = new DataTable();
            dataTable = Connect.GetTable(TPITRMod1.strsql);
            int k1 = dataTable.Rows.Count - 1;
            // Reuses the form-level counter i. Only the exact text Depreciation goes to
            // txtDepreciationSec57; every other description is added to the common total.
            for (i = 0; i <= k1; i++)
            {
                strSource = Conversions.ToString(dataTable.Rows[i]["ExpenseDescription"]);
                switch (strSource ?? "")
                {
                    case "Depreciation":
                        {
                            txtDepreciationSec57.Text = (Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(dataTable.Rows[i]["Amount"].ToString())).ToString();
                            break;
                        }

                    default:
                        {
                            dblOSCommonExp = Conversions.ToDouble(Operators.AddObject(dblOSCommonExp, dataTable.Rows[i]["Amount"]));
                            break;
                        }
                }
            }

            // j is a form-level counter reset here to mark the next row of sprOSSI_Sheet1. Each
            // block grows the grid while j is at or past its last row, leaving one spare row after
            // the last one written. With RowCount 1 and j 0, the grid grows to 2 and row 0 is
            // filled.
            j = 0;
            if ((dblForeignIncomeinOtherSource > 0d))
            {
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                // Each filled row pairs a fixed code in column 0 with its total in column 1, in
                // the order 5Ea, 5BBG, 5BBF, skipping any total not above zero.
                sprOSSI_Sheet1.Cells[j, 0].Value = "5Ea";
                sprOSSI_Sheet1.Cells[j, 1].Value = dblForeignIncomeinOtherSource;
                j = j + 1;
            }

            if ((dblOthCarbonCredits > 0d))
            {
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[j, 0].Value = "5BBG";
                sprOSSI_Sheet1.Cells[j, 1].Value = dblOthCarbonCredits;
                j = j + 1;
            }

            if ((dblPatentLicense > 0d))
            {
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[j, 0].Text = "5BBF";
                sprOSSI_Sheet1.Cells[j, 1].Value = dblPatentLicense;
                j = j + 1;
            }

            // Common expenses are written only after both the per-source loop and the
            // common-expense table have been summed. The change handlers are then called directly,
            // with null sender and arguments, so they act on the grids as just filled.
            txtExpensesSec57.Text = Conversions.ToString(dblOSCommonExp);
            sprOSOther_Change(null, null);
            sprOSSI_Change(null, null);

            // Schedule OS accrual details of dividend
            if ((dblDividentOthThan22e > 0d))
            {
                // Runs only when ordinary dividends have a positive taxable total. Rows are read
                // in RowNo order and added by DividentDate into columns 1 to 5 of accrual row 2,
                // on top of what each cell already holds.
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
                dataTable = new DataTable();
                dataTable = Connect.GetTable(TPITRMod1.strsql);
                int k2 = dataTable.Rows.Count - 1;
                for (i = 0; i <= k2; i++)
                {
                    // Only a parseable date updates dtDividendDate. Otherwise the row is placed
                    // using the previous row's date, or the first column if no date has been read
                    // yet.
                    if (Information.IsDate(dataTable.Rows[i]["DividentDate"].ToString()))
                    {
                        dtDividendDate = Conversions.ToDate(Strings.Format(Convert.ToDateTime(dataTable.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }

                    // The first four characters of TPITRMod1.strFY are read as the start year. A
                    // value starting 2023 gives nextYear 2024, so the boundaries are 16/06/2023,
                    // 16/09/2023, 16/12/2023, 16/03/2024 and 31/03/2024.
                    string nextYear = (Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1d).ToString();

                    // Each test is strictly before the next boundary, so a date of exactly 16/06
                    // falls in column 2. The last band includes 31/03, and a later date is added
                    // nowhere.
                    if (DateTime.Compare(dtDividendDate, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = (Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)) + Conversion.Val(dataTable.Rows[i]["DividentInc"].ToString())).ToString();
                    }

                    else if (DateTime.Compare(dtDividendDate, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = (Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)) + Conversion.Val(dataTable.Rows[i]["DividentInc"].ToString())).ToString();
                    }

                    else if (DateTime.Compare(dtDividendDate, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = (Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)) + Conversion.Val(dataTable.Rows[i]["DividentInc"].ToString())).ToString();
                    }

                    else if (DateTime.Compare(dtDividendDate, Conversions.ToDate("16/03/" + nextYear)) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = (Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)) + Conversion.Val(dataTable.Rows[i]["DividentInc"].ToString())).ToString();
                    }

                    else if (DateTime.Compare(dtDividendDate, Conversions.ToDate("31/03/" + nextYear)) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = (Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)) + Conversion.Val(dataTable.Rows[i]["DividentInc"].ToString())).ToString();
                    }
                }

                // Walks the periods from latest to earliest and keeps amounts until their sum
                // reaches the taxable dividend total; the rest are trimmed. With a total of 10000
                // and cells 0, 2000, 5000, 6000, 0 for columns 1 to 5, column 5 stays 0 and column
                // 4 keeps 6000, leaving 4000. Column 3 is cut to 4000 and columns 2 and 1 become
                // 0, so the row sums to 10000.
                for (i = 5; i >= 1; i -= 1)
                {
                    // A cell is zeroed if it holds nothing or if the remaining total is already
                    // used up. The & evaluates both sides, which is harmless here.
                    if (Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, i].Value)) > 0d & dblDividentOthThan22e > 0d)
                    {
                        if (dblDividentOthThan22e > Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, i].Value)))
                        {
                            dblDividentOthThan22e = dblDividentOthThan22e - Conversion.Val(System.Convert.ToString(sprOSAccruDtls_Sheet1.Cells[2, i].Value));
                        }

                        else
                        {
                            // When the remaining total is at most the cell, including exactly
                            // equal, the cell takes the remainder and the remainder drops to zero.
                            // Every earlier column then falls to the else branch.
                            sprOSAccruDtls_Sheet1.Cells[2, i].Value = dblDividentOthThan22e;
                            dblDividentOthThan22e = 0d;
                        }
                    }

                    else
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, i].Value = 0;
                    }
                }
            }

            // SSORows counts from row 0 of sprOSSI_Sheet1 separately from j and uses the same
            // keep-one-spare growth rule.
            short SSORows = 0;

            // The four dividend totals here are not declared in the method and are not reset by
            // it, so their values on entry are included. The non-resident total is written
            // whenever it is nonzero, a negative sum included, while the other three must be above
            // zero.
            if ((dblDividentNonRes != 0d))
            {
                if (SSORows >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)SSORows, 0].Value = "5A1ai";
                sprOSSI_Sheet1.Cells[(int)SSORows, 1].Value = dblDividentNonRes;
                SSORows = Conversions.ToShort(SSORows + 1);
            }

            if ((dblDividendIncome115A1AA > 0d))
            {
                if (SSORows >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)SSORows, 0].Value = "5A1aA";
                sprOSSI_Sheet1.Cells[(int)SSORows, 1].Value = dblDividendIncome115A1AA;
                SSORows = Conversions.ToShort(SSORows + 1);
            }

            if ((dblDividendIncome115AC1B > 0d))
            {
                if (SSORows >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)SSORows, 0].Value = "5AC1abD";
                sprOSSI_Sheet1.Cells[(int)SSORows, 1].Value = dblDividendIncome115AC1B;
                SSORows = Conversions.ToShort(SSORows + 1);
            }

            if ((dblDividendIncome115AD1I > 0d))
            {
                if (SSORows >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)SSORows, 0].Value = "5AD1iDiv";
                sprOSSI_Sheet1.Cells[(int)SSORows, 1].Value = dblDividendIncome115AD1I;
                SSORows = Conversions.ToShort(SSORows + 1);
            }
        }
    }
}
