/*
 * Loads the assessee's other-source income rows for the current assessment year and sorts each
 * one, by its upper-cased source description, into text boxes, the sprOSOther grid, running totals
 * and the quarterly grid sprOSAccruDtls. A second query adds the common expenses: depreciation
 * goes to its own box and every other expense joins the Sec 57 expense total. That total is
 * written once both queries are done, and the change handlers of the two grids are then called
 * directly. Next, taxable dividends are spread over the quarterly columns by payment date and
 * capped from the latest period back. Last, the accumulated special incomes are written as coded
 * rows into sprOSSI.
 */
using System;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Reads TPITRMod1.intAssesseeNo, strAY and strFY, so these must be set before the call.
        /// Most boxes and the quarterly cells that use "+=" add to what they already show, so
        /// calling this again without clearing them would count the same rows twice. Other targets
        /// are assigned outright, so for those the last matching row wins.
        /// </summary>
        private void FillScheduleOS()
        {
            // There must have values OTHER SOURCES
            double potherexpense = default, pbankinterest = default, pSI5BBG = default, pSI5BBF = default, pOSOtherDistInc = default;
            // Next free row of sprOSOther during the first loop; further down it is set back to 0
            // and used as the sprOSSI row index.
            short intRowSI = default;
            // These are only assigned when a row's date parses. A row with an unreadable date
            // therefore keeps the previous row's date, or DateTime's default on the first row,
            // which sorts before every boundary and so lands in the first column.
            DateTime dtinpdate = default, dtdividentdate = default;
            // Takes only rows whose MinorNo is '0'; the assessee number and year are placed in the
            // SQL text as quoted strings.
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
            var table = Connect.GetTable(TPITRMod1.strsql);
            string strincometype, oti;
            // An empty table gives -1 here, so the loop body never runs and all totals stay at
            // zero.
            var loopTo = checked(table.Rows.Count - 1);
            for (i = 0; i <= loopTo; i++)
            {
                // Upper-casing makes the match ignore the stored case, so every constant case
                // label must be written in capitals to match anything.
                strincometype = Strings.UCase(table.Rows[i]["strOthIncomeSource"].ToString());
                // Compared as stored, case-sensitively, in the exact-label checks below, and
                // upper-cased wherever only "EXEMPT" is looked for.
                oti = table.Rows[i]["OthIncOthInfo"].ToString();
                // Checked for every row, whether or not that row writes to the grid, so row
                // intRowSI always exists before FAMILY PENSION or the default case writes into it.
                // For example, with RowCount 3 and intRowSI 3, one row is added and row 3 becomes
                // writable.
                if (intRowSI >= sprOSOther_Sheet1.RowCount)
                {
                    var withBlock = sprOSOther_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                }

                switch (strincometype ?? "")
                {
                    // All three dividend labels add their taxable amount, not their gross income,
                    // both to the box and to pOSOtherDistInc, which later caps the quarterly
                    // dividend cells.
                    case "DIVIDEND":
                    case "OTHER DIVIDEND":
                    case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
                        {
                            txtDividendOthThan22e.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()));
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            pOSOtherDistInc = pOSOtherDistInc + Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString());
                            break;
                        }

                    // Section 2(22)(e) dividends add the gross OthIncome rather than the taxable
                    // amount; their expenses still join the Sec 57 total.
                    case "DIVIDEND INCOME U/S 2(22)(E)":
                        {
                            txtDividend22e.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Same as 2(22)(e), but the box total built here also decides later whether
                    // the 2(22)(f) quarterly breakdown is loaded at all.
                    case "DIVIDEND INCOME U/S 2(22)(F)":
                        {
                            txtDividend22f.Text = Conversions.ToString(Conversion.Val(txtDividend22f.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // An empty case on purpose: without it, "PPF INTEREST" would reach the
                    // Contains("INTEREST") case further down and be counted as other interest.
                    case "PPF INTEREST":
                        {
                            break;
                        }

                    // Race-horse receipts and their expenses go to their own pair of boxes; these
                    // expenses are not added to potherexpense.
                    case "INCOME FROM OWNING RACE HORSES":
                        {
                            txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString()));
                            break;
                        }

                    // The race-horse variant writes the same box as the race-horse branch of the
                    // U/S 58 case, and both assign rather than add, so the row read last decides
                    // that box.
                    case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
                        {
                            if (Operators.CompareString(oti, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            }
                            else
                            {
                                txtOSDed59.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            }

                            break;
                        }

                    // The value is assigned, not added; only this branch, of the two deduction
                    // cases, also adds the row's expenses to the Sec 57 total.
                    case "DEDUCTION NOT ALLOWABLE U/S 58":
                        {
                            if (Operators.CompareString(oti, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            }
                            else
                            {
                                txtOSDed58.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            }

                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Patent income is only totalled here; it becomes the "5BBF" row of sprOSSI
                    // once the loops are done.
                    case "INCOME FROM PATENT U/S 115BBF":
                        {
                            pSI5BBF = pSI5BBF + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Gets a grid row of its own. The untaxed part counts as an expense: with
                    // OthIncome 30000 and OthIncTaxable 15000, 15000 is added to potherexpense.
                    case "FAMILY PENSION":
                        {
                            sprOSOther_Sheet1.Cells[(int)intRowSI, 0].Text = strincometype;
                            sprOSOther_Sheet1.Cells[(int)intRowSI, 1].Value = Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            intRowSI = (short)(intRowSI + 1);
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncome"].ToString()) - Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString());
                            break;
                        }

                    // The grid query runs only when this row's income is positive, and it reruns
                    // for every such row. Because it assigns the boxes rather than adding to them,
                    // reruns give the same result.
                    case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
                    case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
                        {
                            if (Conversion.Val(table.Rows[i]["OthIncome"].ToString()) > 0d)
                            {
                                // Sums the Difference per AssetType over all of the assessee's
                                // rows for the year, not only the row being read.
                                TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'" + "group by AssetType";
                                var tableimov = Connect.GetTable(TPITRMod1.strsql);
                                // A short loop bound; with no grouped rows the bound is -1 and the
                                // loop is skipped.
                                var loopTo1 = (short)(tableimov.Rows.Count - 1);
                                for (short loopForm = 0; loopForm <= loopTo1; loopForm = (short)(loopForm + 1))
                                {
                                    string assetType = tableimov.Rows[loopForm]["AssetType"].ToString();
                                    // Matches the exact, case-sensitive type names. Any other
                                    // AssetType, including an empty one, falls to the default and
                                    // fills the inadequate-consideration immovable-property box.
                                    switch (assetType ?? "")
                                    {
                                        case "Money":
                                            {
                                                txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(tableimov.Rows[loopForm]["Difference"].ToString()));
                                                break;
                                            }

                                        case "ImmovableWithoutConsideration":
                                            {
                                                txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(tableimov.Rows[loopForm]["Difference"].ToString()));
                                                break;
                                            }

                                        case "OthWithoutConsideration":
                                            {
                                                txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(tableimov.Rows[loopForm]["Difference"].ToString()));
                                                break;
                                            }

                                        case "OthInadequateConsideration":
                                            {
                                                txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(tableimov.Rows[loopForm]["Difference"].ToString()));
                                                break;
                                            }

                                        default:
                                            {
                                                txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(tableimov.Rows[loopForm]["Difference"].ToString()));
                                                break;
                                            }
                                    }
                                }
                            }

                            // Runs whether or not the income was positive, so expenses on a
                            // zero-income row are still counted.
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "Any specified sum received by a unit holder from a business trust during the previous year referred to in section 56(2)(xii)":
                        {
                            txtOS562XII.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOS562XII.Text), table.Rows[i]["OthIncome"]));
                            break;
                        }

                    // Totalled for the "5Ea" row of sprOSSI; the row's expenses still join the Sec
                    // 57 total.
                    case "INVESTMENT INCOME U/S 115E(A)":
                        {
                            pbankinterest = pbankinterest + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Savings-bank and post office interest share one box, and each row adds to
                    // it.
                    case "BANK SAVING A/C INTEREST":
                    case "POST OFFICE INTEREST":
                        {
                            txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Four deposit labels feed the one term-deposit box; these exact labels are
                    // checked before the general INTEREST case, so they never reach it.
                    case "INTEREST FROM COOPERATIVE SOCIETY":
                    case "INTEREST ON FIXED DEPOSITES":
                    case "INTEREST ON FIXED(TERM) DEPOSITES":
                    case "BANK FDR INTEREST":
                        {
                            txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Refund interest has its own box; its exact label keeps it from the general
                    // INTEREST case.
                    case "INTEREST ON IT REFUND":
                        {
                            txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // Totalled for the "5BBG" row of sprOSSI.
                    case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
                        {
                            pSI5BBG = pSI5BBG + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    // The sub-section is picked by the exact, case-sensitive OthIncOthInfo text,
                    // and the taxable amount is assigned, so the last row for each sub-section
                    // wins. A row whose text matches none of the six labels fills no box, but its
                    // expenses are still counted below.
                    case "DEEMED INCOME U/S 115BBE":
                        {
                            if (Operators.CompareString(oti, "Cash credits u/s 68", false) == 0)
                            {
                                txtOS68.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(oti, "Unexplained investments u/s 69", false) == 0)
                            {
                                txtOS69.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(oti, "Unexplained money etc. u/s 69A", false) == 0)
                            {
                                txtOS69A.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(oti, "Undisclosed investments etc. u/s 69B", false) == 0)
                            {
                                txtOS69B.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(oti, "Unexplained expenditurte etc. u/s 69C", false) == 0)
                            {
                                txtOS69C.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(oti, "Amount borrowed or repaid on hundi u/s 69D", false) == 0)
                            {
                                txtOS69D.Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()));
                            }

                            potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
                        {
                            // if it is a EXEMPT INCOME which was the reason why it was added to Other Source, no need to show it again as such
                            if (Strings.UCase(oti).Contains("EXEMPT"))
                            {
                            }
                            else
                            {
                                // Only pass-through income that is not marked exempt is added, and
                                // this case adds no expenses.
                                txtOSPassInc.Text = Conversions.ToString(Conversion.Val(txtOSPassInc.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                            }

                            break;
                        }

                    case "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ":
                        {
                            // Adds the raw OthIncome column value through late-bound addition
                            // rather than parsing it with Val as most cases do.
                            txtWinningfromgame115BBJ.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningfromgame115BBJ.Text), table.Rows[i]["OthIncome"]));
                            table.Rows[i]["OthIncOthInfo"].ToString();
                            {
                                string w = oti;
                                // The period label must match one of the five texts exactly. Each
                                // period writes a fixed column, 1 to 5, of row 1, and the amount
                                // is assigned, so two rows for the same period leave only the
                                // later one. Labels outside these five only add to the total box.
                                switch (w ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                            }

                            break;
                        }

                    case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
                        {
                            // This dividend total and the three below are form-level accumulators
                            // that this method never clears, so they add to whatever they held
                            // when it was called. They become sprOSSI rows at the end of the
                            // method.
                            dblDividentNonRes = dblDividentNonRes + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            {
                                string w1 = oti;
                                switch (w1 ?? "")
                                {
                                    // The same five period labels as before, here writing row 4 of
                                    // the quarterly grid.
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                            }

                            break;
                        }

                    case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
                        {
                            // This total is kept without any quarterly breakdown.
                            dblDividendIncome115A1AA = dblDividendIncome115A1AA + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            break;
                        }

                    case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
                        {
                            // Accumulated for the "5AD1iDiv" row, and each period is also written
                            // to row 7 of the quarterly grid.
                            dblDividendIncome115AD1I = dblDividendIncome115AD1I + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            {
                                string w2 = oti;
                                switch (w2 ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                            }

                            break;
                        }

                    case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
                        {
                            // Accumulated for the "5AC1abD" row, and each period is also written
                            // to row 6 of the quarterly grid.
                            dblDividendIncome115AC1B = dblDividendIncome115AC1B + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            {
                                string w3 = oti;
                                switch (w3 ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                            }

                            break;
                        }

                    case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
                        {
                            // Accumulated into a form-level field; no row of this method's output
                            // uses it.
                            dblDividendIncome115ACA1A = dblDividendIncome115ACA1A + Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                            break;
                        }

                    // The "when" cases are tried in the order written, after the exact labels
                    // above have had their chance. Sukanya interest must come before the INTEREST
                    // case, or it would be counted as other interest.
                    case var @case when @case.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT"):
                    case var case1 when case1.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT"):
                        {
                            break;
                        }
                    // Do Nothing, just a header for that schedule
                    case var case2 when case2.Contains("INTEREST"):
                        {
                            // Catches every remaining description containing INTEREST, for example
                            // "INTEREST ON NSC", unless the other-info text is marked exempt.
                            if (Strings.UCase(oti).Contains("EXEMPT") == false)
                            {
                                txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            }

                            break;
                        }

                    case var case3 when case3.Contains("RENT"):
                        {
                            if (Strings.UCase(oti).Contains("EXEMPT") == false)
                            {
                                // Rent adds the raw column values through late-bound addition for
                                // both the income and the expenses, instead of Val parsing.
                                txtRentalIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtRentalIncome.Text), table.Rows[i]["OthIncome"]));
                                potherexpense = Conversions.ToDouble(Operators.AddObject(potherexpense, table.Rows[i]["OthIncExpenses"]));
                            }

                            break;
                        }

                    // Any remaining WINNINGS description, such as lottery winnings, comes here;
                    // the online-games label was matched earlier by its exact text.
                    case var case4 when case4.Contains("WINNINGS"):
                        {
                            if (Strings.UCase(oti).Contains("EXEMPT") == false)
                            {
                                txtWinningFromLotteries.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningFromLotteries.Text), table.Rows[i]["OthIncome"]));
                                table.Rows[i]["OthIncOthInfo"].ToString();
                                {
                                    string w4 = oti;
                                    // Writes row 0 of the quarterly grid, one column per period,
                                    // and assigns the amount rather than adding it.
                                    switch (w4 ?? "")
                                    {
                                        case "Up to 15/6":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/6 to 15/9":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/9 to 15/12":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/12 to 15/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/3 to 31/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }
                                    }
                                }
                            }

                            break;
                        }

                    default:
                        {
                            // A row gets a grid line only if its taxable amount is non-zero and it
                            // is not marked exempt. Both tests are always evaluated because "&"
                            // does not short-circuit. Its gross OthIncome is shown, and its
                            // expenses count only when the row is shown.
                            if (!(Conversion.Val(table.Rows[i]["OthIncTaxable"].ToString()) == 0d) & Strings.UCase(oti).Contains("EXEMPT") == false)
                            {
                                sprOSOther_Sheet1.Cells[(int)intRowSI, 0].Text = strincometype;
                                sprOSOther_Sheet1.Cells[(int)intRowSI, 1].Value = Conversion.Val(table.Rows[i]["OthIncome"].ToString());
                                intRowSI = (short)(intRowSI + 1);
                                potherexpense = potherexpense + Conversion.Val(table.Rows[i]["OthIncExpenses"].ToString());
                            }

                            break;
                        }
                }
            }

            // The common expenses are not filtered by MinorNo, unlike the income query.
            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            table = new DataTable();
            table = Connect.GetTable(TPITRMod1.strsql);
            var loopTo2 = checked(table.Rows.Count - 1);
            for (i = 0; i <= loopTo2; i++)
            {
                strincometype = Conversions.ToString(table.Rows[i]["ExpenseDescription"]);
                // The match is case-sensitive and exact, so only "Depreciation" goes to the
                // depreciation box; every other description, spelled in any other way, becomes a
                // Sec 57 expense.
                if (Operators.CompareString(strincometype, "Depreciation", false) == 0)
                {
                    txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(table.Rows[i]["Amount"].ToString()));
                }
                else
                {
                    potherexpense = Conversions.ToDouble(Operators.AddObject(potherexpense, table.Rows[i]["Amount"]));
                }
            }

            // OTHER SOURCES - SPECIAL INCOMES OTHER SOURCES
            j = 0;

            // Special Income - INVESTMENT INCOME U/S 115E(A)
            if (pbankinterest > 0d)
            {
                // Growth is tested against RowCount - 1, so one empty row always stays below the
                // last written row: with RowCount 1 and j 0, the sheet grows to 2 rows before row
                // 0 is filled.
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                {
                    var withBlock1 = sprOSSI_Sheet1;
                    withBlock1.RowCount = checked(withBlock1.RowCount + 1);
                }

                // The code text in column 0 and the amount in column 1 form each special-income
                // row.
                sprOSSI_Sheet1.Cells[j, 0].Value = "5Ea";
                sprOSSI_Sheet1.Cells[j, 1].Value = pbankinterest;
                j = checked(j + 1);
            }

            // Special Income - INCOME FROM TRANSFER OF CARBON CREDIT U/S 115BBG
            if (pSI5BBG > 0d)
            {
                // The same spare-row rule as above, applied to the carbon-credit row.
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                {
                    var withBlock2 = sprOSSI_Sheet1;
                    withBlock2.RowCount = checked(withBlock2.RowCount + 1);
                }

                sprOSSI_Sheet1.Cells[j, 0].Value = "5BBG";
                sprOSSI_Sheet1.Cells[j, 1].Value = pSI5BBG;
                j = checked(j + 1);
            }


            // Special Income - INCOME FROM PATENT U/S 115BBF
            if (pSI5BBF > 0d)
            {
                // The same spare-row rule, for the patent-income row.
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                {
                    var withBlock3 = sprOSSI_Sheet1;
                    withBlock3.RowCount = checked(withBlock3.RowCount + 1);
                }

                sprOSSI_Sheet1.Cells[j, 0].Text = "5BBF";
                sprOSSI_Sheet1.Cells[j, 1].Value = pSI5BBF;
                j = checked(j + 1);
            }

            // Written only after both queries, because common expenses are still being added after
            // the income loop.
            txtExpensesSec57.Text = Conversions.ToString(potherexpense);
            // The handlers are invoked directly with null sender and arguments, so they must not
            // rely on either.
            sprOSOther_Change(null, null);
            sprOSSI_Change(null, null);

            // Special Income - DIVIDEND U/S 2(b)(34)
            if (pOSOtherDistInc > 0d)
            {
                // Takes the dividend detail rows tagged DIV10(34) in RowNo order; their per-row
                // amounts fill row 2 of the quarterly grid.
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' And DivDesc='DIV10(34)'" + " order by RowNo";
                table = new DataTable();
                table = Connect.GetTable(TPITRMod1.strsql);
                var loopTo3 = checked(table.Rows.Count - 1);
                for (i = 0; i <= loopTo3; i++)
                {
                    // A parsable date is formatted as dd/MM/yyyy and parsed back, which keeps only
                    // the date part.
                    if (Information.IsDate(table.Rows[i]["DividentDate"].ToString()))
                    {
                        dtdividentdate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(table.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }

                    // The year is the first four characters of strFY. For "2023-24", the
                    // boundaries are 16/06/2023, 16/09/2023, 16/12/2023, 16/03/2024 and
                    // 31/03/2024, so a date of 10/07/2023 lands in column 2.
                    if (DateTime.Compare(dtdividentdate, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtdividentdate, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtdividentdate, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtdividentdate, Conversions.ToDate("16/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1d))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtdividentdate, Conversions.ToDate("31/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1d))) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                }

                var loopTo4 = 5;
                // Walks from the latest period, column 5, back to column 1, taking each positive
                // cell out of the taxable total. The cell where the total runs out is cut to what
                // is left, and every later-checked cell becomes 0. For example, with a total of
                // 50000 and cells 20000, 0, 15000, 0, 30000: column 5 leaves 20000, column 3
                // leaves 5000, and column 1 is cut to 5000.
                for (i = loopTo4; i >= 1; i -= 1)
                {
                    if (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value) > 0d & pOSOtherDistInc > 0d)
                    {
                        // When the remaining total equals the cell exactly, the else branch runs:
                        // the cell keeps its value and the remainder becomes 0.
                        if (pOSOtherDistInc > Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value))
                        {
                            pOSOtherDistInc = pOSOtherDistInc - Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value);
                        }
                        else
                        {
                            sprOSAccruDtls_Sheet1.Cells[2, i].Value = pOSOtherDistInc;
                            pOSOtherDistInc = 0d;
                        }
                    }
                    else
                    {
                        // Zero cells, and every cell reached after the total is used up, are set
                        // to 0. If the total is larger than the sum of the cells, the cells stay
                        // as they are and the excess is not placed anywhere.
                        sprOSAccruDtls_Sheet1.Cells[2, i].Value = 0;
                    }
                }
            }

            // Special Income - DIVIDEND U/S 2(22)(F)
            if (Conversion.Val(txtDividend22f.Text) > 0d)
            {
                // Loaded only when the 2(22)(f) box is positive. These rows fill row 3 of the
                // quarterly grid using the same date boundaries, but no cap is applied to them.
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'" + "And DivDesc='DIVUS2(22)F'" + " order by RowNo";
                table = new DataTable();
                table = Connect.GetTable(TPITRMod1.strsql);
                var loopTo5 = checked(table.Rows.Count - 1);
                for (i = 0; i <= loopTo5; i++)
                {
                    if (Information.IsDate(table.Rows[i]["DividentDate"].ToString()))
                    {
                        dtinpdate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(table.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }

                    // The same boundaries as for row 2; dates after 31 March of the following year
                    // are dropped here too.
                    if (DateTime.Compare(dtinpdate, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtinpdate, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtinpdate, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtinpdate, Conversions.ToDate("16/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1d))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtinpdate, Conversions.ToDate("31/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1d))) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value) + Conversion.Val(table.Rows[i]["DividentInc"].ToString()));
                    }
                }
            }

            // Special Income - DIVIDEND U/S 115A(1)(a)(i)
            intRowSI = 0;
            // From here on, intRowSI counts sprOSSI rows from 0. Unlike the totals below, any
            // non-zero value adds this row, negative ones included.
            if (dblDividentNonRes != 0d)
            {
                // The same spare-row rule as in the earlier sprOSSI blocks, based on RowCount - 1.
                if (intRowSI >= sprOSSI_Sheet1.RowCount - 1)
                {
                    var withBlock4 = sprOSSI_Sheet1;
                    withBlock4.RowCount = checked(withBlock4.RowCount + 1);
                }

                // The rows are written in a fixed order; each block appears only when its total
                // passes its own test.
                sprOSSI_Sheet1.Cells[intRowSI, 0].Value = "5A1ai";
                sprOSSI_Sheet1.Cells[intRowSI, 1].Value = dblDividentNonRes;
                intRowSI = (short)(intRowSI + 1);
            }

            // Special Income - DIVIDEND U/S 115A(1)(a)(aa)
            if (dblDividendIncome115A1AA > 0d)
            {
                // The cast to int only widens the short for the comparison.
                if ((int)intRowSI >= sprOSSI_Sheet1.RowCount - 1)
                {
                    var withBlock5 = sprOSSI_Sheet1;
                    withBlock5.RowCount = checked(withBlock5.RowCount + 1);
                }

                sprOSSI_Sheet1.Cells[intRowSI, 0].Value = "5A1aA";
                sprOSSI_Sheet1.Cells[intRowSI, 1].Value = dblDividendIncome115A1AA;
                intRowSI = (short)(intRowSI + 1);
            }

            // Special Income - DIVIDEND U/S 115AC(1)(b)(i)
            if (dblDividendIncome115AC1B > 0d)
            {
                // The same growth check, for the 115AC(1)(b) dividend row.
                if ((int)intRowSI >= sprOSSI_Sheet1.RowCount - 1)
                {
                    var withBlock6 = sprOSSI_Sheet1;
                    withBlock6.RowCount = checked(withBlock6.RowCount + 1);
                }

                sprOSSI_Sheet1.Cells[intRowSI, 0].Value = "5AC1abD";
                sprOSSI_Sheet1.Cells[intRowSI, 1].Value = dblDividendIncome115AC1B;
                intRowSI = (short)(intRowSI + 1);
            }

            // Special Income - DIVIDEND U/S 115AD(1)(i)
            if (dblDividendIncome115AD1I > 0d)
            {
                // The last special-income row; after it, intRowSI holds the number of rows written
                // in this last stage.
                if (intRowSI >= sprOSSI_Sheet1.RowCount - 1)
                {
                    var withBlock7 = sprOSSI_Sheet1;
                    withBlock7.RowCount = checked(withBlock7.RowCount + 1);
                }

                sprOSSI_Sheet1.Cells[intRowSI, 0].Value = "5AD1iDiv";
                sprOSSI_Sheet1.Cells[intRowSI, 1].Value = dblDividendIncome115AD1I;
                intRowSI = (short)(intRowSI + 1);
            }
        }
    }
}
