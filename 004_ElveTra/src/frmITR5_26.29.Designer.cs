using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void FillScheduleOS()
        {
            double totOthIncExp = 0.0, totTaxable5XA = 0.0, totTaxable5XBBF = 0.0, totTaxable5XBBG = 0.0, totDividend = 0.0;
            string othIncSource;
            DataTable dt = new DataTable();
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            int othSIndex = 0;
            for (i = 0; i <= dt.Rows.Count - 1; i++)
            {
                othIncSource = Strings.UCase(dt.Rows[i]["strOthIncomeSource"].ToString());
                string othInfo = dt.Rows[i]["OthIncOthInfo"].ToString();
                if (othSIndex >= sprOSOther_Sheet1.RowCount)
                    sprOSOther_Sheet1.RowCount += 1;
                switch (othIncSource ?? "")
                {
                    case "DIVIDEND":
                    case "OTHER DIVIDEND":
                    case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
                        {
                            txtDividendOthThan22e.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()));
                            totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                            totDividend += Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString());
                            break;
                        }

                    case "DIVIDEND INCOME U/S 2(22)(E)":
                            {
                                txtDividend22e.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "DIVIDEND INCOME U/S 2(22)(F)":
                            {
                                txtDividend22f.Text = Conversions.ToString(Conversion.Val(txtDividend22f.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "PPF INTEREST":
                        {
                            break;
                        }

                    case "INCOME FROM OWNING RACE HORSES":
                            {
                                txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString()));
                                break;
                            }

                    case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
                            {
                                if (Operators.CompareString(othInfo, "From Owning or Maintaining Race Horses", false) == 0)
                                {
                                    txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                }
                                else
                                {
                                    txtOSDed59.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                }

                                break;
                            }

                    case "DEDUCTION NOT ALLOWABLE U/S 58":
                            {
                                if (Operators.CompareString(othInfo, "From Owning or Maintaining Race Horses", false) == 0)
                                {
                                    txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                }
                                else
                                {
                                    txtOSDed58.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                }

                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "INCOME FROM PATENT U/S 115BBF":
                        {
                            totTaxable5XBBF += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                            totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "FAMILY PENSION":
                        {
                            sprOSOther_Sheet1.Cells[othSIndex, 0].Text = othIncSource;
                            sprOSOther_Sheet1.Cells[othSIndex, 1].Value = Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                            othSIndex += 1;
                            totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncome"].ToString()) - Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString());
                            break;
                        }

                    case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
                    case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
                            {
                                if (Conversion.Val(dt.Rows[i]["OthIncome"].ToString()) > 0)
                                {
                                    TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
                                    DataTable dt1 = Connect.GetTable(TPITRMod1.strsql);
                                    for (int j = 0; j <= dt1.Rows.Count - 1; j++)
                                    {
                                        string assetType = dt1.Rows[j]["AssetType"].ToString();
                                        switch (assetType ?? "")
                                        {
                                            case "Money":
                                                {
                                                    txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(dt1.Rows[j]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "ImmovableWithoutConsideration":
                                                {
                                                    txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dt1.Rows[j]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "OthWithoutConsideration":
                                                {
                                                    txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dt1.Rows[j]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "OthInadequateConsideration":
                                                {
                                                    txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dt1.Rows[j]["Difference"].ToString()));
                                                    break;
                                                }

                                            default:
                                                {
                                                    txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dt1.Rows[j]["Difference"].ToString()));
                                                    break;
                                                }
                                        }
                                    }
                                }

                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":
                        {
                            txtOS562XII.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOS562XII.Text), dt.Rows[i]["OthIncome"]));
                            break;
                        }

                    case "INVESTMENT INCOME U/S 115E(A)":
                        {
                            totTaxable5XA += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                            totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "BANK SAVING A/C INTEREST":
                    case "POST OFFICE INTEREST":
                            {
                                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "INTEREST FROM COOPERATIVE SOCIETY":
                    case "INTEREST ON FIXED DEPOSITES":
                    case "INTEREST ON FIXED(TERM) DEPOSITES":
                    case "BANK FDR INTEREST":
                            {
                                txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "INTEREST ON IT REFUND":
                            {
                                txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
                        {
                            totTaxable5XBBG += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                            totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "DEEMED INCOME U/S 115BBE":
                            {
                                switch (othInfo ?? "")
                                {
                                    case "Cash credits u/s 68":
                                        {
                                            txtOS68.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained investments u/s 69":
                                        {
                                            txtOS69.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained money etc. u/s 69A":
                                        {
                                            txtOS69A.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Undisclosed investments etc. u/s 69B":
                                        {
                                            txtOS69B.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained expenditurte etc. u/s 69C":
                                        {
                                            txtOS69C.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Amount borrowed or repaid on hundi u/s 69D":
                                        {
                                            txtOS69D.Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }
                                }

                                totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                    case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
                            {
                                if (Strings.UCase(othInfo).Contains("EXEMPT"))
                                {
                                    break;
                                }
                                else
                                {
                                    txtOSPassInc.Text = Conversions.ToString(Conversion.Val(txtOSPassInc.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                }

                                break;
                            }

                    case "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ":
                            {
                                txtWinningfromgame115BBJ.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningfromgame115BBJ.Text), dt.Rows[i]["OthIncome"]));
                                string acrdDateStr = dt.Rows[i]["OthIncOthInfo"].ToString();
                                {
                                    string switchExpr27 = acrdDateStr;
                                    switch (switchExpr27)
                                    {
                                        case "Up to 15/6":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/6 to 15/9":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/9 to 15/12":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/12 to 15/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/3 to 31/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }
                                    }
                                }

                                break;
                            }

                    case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
                            {
                                {
                                    dblDividentNonRes += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                                    string acrdStr = dt.Rows[i]["OthIncOthInfo"].ToString();
                                    switch (acrdStr ?? "")
                                    {
                                        case "Up to 15/6":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/6 to 15/9":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/9 to 15/12":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/12 to 15/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/3 to 31/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }
                                    }

                                    break;
                                }
                            }

                    case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
                            {
                                dblDividendIncome115A1AA += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                                break;
                            }

                    case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
                            {
                                dblDividendIncome115AD1I += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                                string acrd = dt.Rows[i]["OthIncOthInfo"].ToString();
                                {
                                    string switchExpr28 = acrd;
                                    switch (switchExpr28)
                                    {
                                        case "Up to 15/6":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/6 to 15/9":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/9 to 15/12":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/12 to 15/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/3 to 31/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }
                                    }
                                }

                                break;
                            }

                    case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
                            {
                                dblDividendIncome115AC1B += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                                string acrdDt = dt.Rows[i]["OthIncOthInfo"].ToString();
                                {
                                    string switchExpr29 = acrdDt;
                                    switch (switchExpr29)
                                    {
                                        case "Up to 15/6":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/6 to 15/9":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/9 to 15/12":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/12 to 15/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }

                                        case "From 16/3 to 31/3":
                                            {
                                                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                break;
                                            }
                                    }
                                }

                                break;
                            }

                    case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
                            {
                                dblDividendIncome115ACA1A += Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                                break;
                            }

                    default:
                            {
                                if (!othIncSource.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") && !othIncSource.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") && !Strings.UCase(othInfo).Contains("EXEMPT"))
                                {
                                    if (othIncSource.Contains("INTEREST"))
                                    {
                                        txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                        totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                    }
                                    else if (othIncSource.Contains("RENT"))
                                    {
                                        txtRentalIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtRentalIncome.Text), dt.Rows[i]["OthIncome"]));
                                        totOthIncExp = Conversions.ToDouble(Operators.AddObject(totOthIncExp, dt.Rows[i]["OthIncExpenses"]));
                                    }
                                    else if (othIncSource.Contains("WINNINGS"))
                                    {
                                        txtWinningFromLotteries.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningFromLotteries.Text), dt.Rows[i]["OthIncome"]));
                                        string acrdDate = dt.Rows[i]["OthIncOthInfo"].ToString();
                                        {
                                            string switchExpr30 = acrdDate;
                                            switch (switchExpr30)
                                            {
                                                case "Up to 15/6":
                                                    {
                                                        sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/6 to 15/9":
                                                    {
                                                        sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/9 to 15/12":
                                                    {
                                                        sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/12 to 15/3":
                                                    {
                                                        sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/3 to 31/3":
                                                    {
                                                        sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                                                        break;
                                                    }
                                            }
                                        }
                                    }
                                    else if ((Conversion.Val(dt.Rows[i]["OthIncTaxable"].ToString()) != 0 & !Strings.UCase(othInfo).Contains("EXEMPT")) == true)
                                    {
                                        sprOSOther_Sheet1.Cells[othSIndex, 0].Text = othIncSource;
                                        sprOSOther_Sheet1.Cells[othSIndex, 1].Value = Conversion.Val(dt.Rows[i]["OthIncome"].ToString());
                                        othSIndex += 1;
                                        totOthIncExp += Conversion.Val(dt.Rows[i]["OthIncExpenses"].ToString());
                                    }
                                }

                                break;
                            }
                }
            }

            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= dt.Rows.Count - 1; i++)
            {
                string IT_Txt = Conversions.ToString(dt.Rows[i]["ExpenseDescription"]);
                if (Operators.CompareString(IT_Txt, "Depreciation", false) == 0)
                {
                    txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(dt.Rows[i]["Amount"].ToString()));
                }
                else
                {
                    totOthIncExp = Conversions.ToDouble(Operators.AddObject(totOthIncExp, dt.Rows[i]["Amount"]));
                }
            }

            j = 0;
            if (totTaxable5XA > 0)
            {
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[j, 0].Value = "5Ea";
                sprOSSI_Sheet1.Cells[j, 1].Value = totTaxable5XA;
                j += 1;
            }

            if (totTaxable5XBBG > 0)
            {
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[j, 0].Value = "5BBG";
                sprOSSI_Sheet1.Cells[j, 1].Value = totTaxable5XBBG;
                j += 1;
            }

            if (totTaxable5XBBF > 0)
            {
                if (j >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[j, 0].Text = "5BBF";
                sprOSSI_Sheet1.Cells[j, 1].Value = totTaxable5XBBF;
                j += 1;
            }

            txtExpensesSec57.Text = Conversions.ToString(totOthIncExp);
            sprOSOther_Change(null, null);
            sprOSSI_Change(null, null);

            if (totDividend > 0)
            {
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' And DivDesc='DIV10(34)' order by RowNo";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                var divDate = default(DateTime);
                for (i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    if (Information.IsDate(dt.Rows[i]["DividentDate"].ToString()))
                    {
                        divDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dt.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }

                    if (DateTime.Compare(divDate, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("16/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1).ToString())) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("31/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1).ToString())) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                }

                for (i = 5; i >= 1; i -= 1)
                {
                    if (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value) > 0 & totDividend > 0)
                    {
                        if (totDividend > Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value))
                        {
                            totDividend -= Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value);
                        }
                        else
                        {
                            sprOSAccruDtls_Sheet1.Cells[2, i].Value = totDividend;
                            totDividend = 0;
                        }
                    }
                    else
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, i].Value = 0;
                    }
                }
            }

            // for 22f
            if (Conversion.Val(txtDividend22f.Text) > 0)
            {
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'And DivDesc='DIVUS2(22)F' order by RowNo";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                var divDate = default(DateTime);
                for (i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    if (Information.IsDate(dt.Rows[i]["DividentDate"].ToString()))
                    {
                        divDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dt.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }

                    if (DateTime.Compare(divDate, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("16/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1).ToString())) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDate, Conversions.ToDate("31/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1).ToString())) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value) + Conversion.Val(dt.Rows[i]["DividentInc"].ToString()));
                    }
                }
            }

            int k = 0;
            if (dblDividentNonRes != 0d)
            {
                if (k >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[k, 0].Value = "5A1ai";
                sprOSSI_Sheet1.Cells[k, 1].Value = dblDividentNonRes;
                k += 1;
            }

            if (dblDividendIncome115A1AA > 0d)
            {
                if (k >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[k, 0].Value = "5A1aA";
                sprOSSI_Sheet1.Cells[k, 1].Value = dblDividendIncome115A1AA;
                k += 1;
            }

            if (dblDividendIncome115AC1B > 0d)
            {
                if (k >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[k, 0].Value = "5AC1abD";
                sprOSSI_Sheet1.Cells[k, 1].Value = dblDividendIncome115AC1B;
                k += 1;
            }

            if (dblDividendIncome115AD1I > 0d)
            {
                if (k >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[k, 0].Value = "5AD1iDiv";
                sprOSSI_Sheet1.Cells[k, 1].Value = dblDividendIncome115AD1I;
                k += 1;
            }
        }
    }
}
