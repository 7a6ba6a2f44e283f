using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void FillScheduleOS()
        {
            double dblRunTotInv115E = 0;
            double dblRunTotPatent = 0;
            double dblRunTotLtcgicg = 0;
            double dblRunTotBbge = 0;
            double dblRunTotBbdf = 0;
            string othincometype, stroothinfo;

            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'" + " and AY='" + TPITRMod1.strAY.ToString() + "'" + " and MinorNo='" + "0" + "'";
            var dtOtherIncome = Connect.GetTable(TPITRMod1.strsql);
            j = 0;

            for (i = 0; i <= (int)((dtOtherIncome.Rows.Count - 1)); i += 1)
            {
                othincometype = dtOtherIncome.Rows[i]["strOthIncomeSource"].ToString().ToUpper();

                stroothinfo = dtOtherIncome.Rows[i]["OthIncOthInfo"].ToString();

                if ((j >= sprOSOther_Sheet1.RowCount))
                    sprOSOther_Sheet1.RowCount += 1;

                switch (othincometype ?? "")
                {
                    case "DIVIDEND":  // "DIVIDEND
                    case "OTHER DIVIDEND":  // "OTHER DIVIDEND
                    case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":  // "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA
                        {
                            txtDividendOthThan22e.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()));
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            dblRunTotBbdf += Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString());  // total of dividend income 
                            break;
                        }

                    case "DIVIDEND INCOME U/S 2(22)(E)":  // "DIVIDEND INCOME U/S 2(22)(E)
                        {
                            txtDividend22e.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "DIVIDEND INCOME U/S 2(22)(F)":  // "DIVIDEND INCOME U/S 2(22)(F)
                        {
                            txtDividend22f.Text = Conversions.ToString(Conversion.Val(txtDividend22f.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "PPF INTEREST":
                        {
                            break;
                        }

                    case "INCOME FROM OWNING RACE HORSES":  // "INCOME FROM OWNING RACE HORSES
                        {
                            txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString()));
                            break;
                        }

                    case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":  // "DEEMED INCOME CHARGEABLE TO TAX U/S 59
                        {
                            if (stroothinfo == "From Owning or Maintaining Race Horses")
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            }
                            else
                            {
                                txtOSDed59.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            }

                            break;
                        }

                    case "DEDUCTION NOT ALLOWABLE U/S 58":  // "DEDUCTION NOT ALLOWABLE U/S 58
                        {
                            if (stroothinfo == "From Owning or Maintaining Race Horses")
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            }
                            else
                            {
                                txtOSDed58.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            }

                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "INCOME FROM PATENT U/S 115BBF":  // "INCOME FROM PATENT U/S 115BBF
                        {
                            dblRunTotPatent += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "FAMILY PENSION":  // "FAMILY PENSION
                        {
                            sprOSOther_Sheet1.Cells[(int)(j), 0].Text = othincometype;
                            sprOSOther_Sheet1.Cells[(int)(j), 1].Value = Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            j += 1;
                            dblRunTotLtcgicg = dblRunTotLtcgicg + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()) - Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString());
                            break;
                        }

                    case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":  // "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION
                    case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":  // "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)
                        {
                            if (Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()) > 0)
                            {
                                TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'" + "group by AssetType";
                                var dtMoneyImVal = Connect.GetTable(TPITRMod1.strsql);
                                for (short IncRow = 0, loopTo = (short)(dtMoneyImVal.Rows.Count - 1); IncRow <= loopTo; IncRow += 1)
                                {
                                    var incomeType = dtMoneyImVal.Rows[(int)(IncRow)]["AssetType"].ToString();
                                    switch (incomeType ?? "")
                                    {
                                        case "Money":
                                            {
                                                txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtMoneyImVal.Rows[(int)(IncRow)]["Difference"].ToString()));
                                                break;
                                            }

                                        case "ImmovableWithoutConsideration":
                                            {
                                                txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtMoneyImVal.Rows[(int)(IncRow)]["Difference"].ToString()));
                                                break;
                                            }

                                        case "OthWithoutConsideration":
                                            {
                                                txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtMoneyImVal.Rows[(int)(IncRow)]["Difference"].ToString()));
                                                break;
                                            }

                                        case "OthInadequateConsideration":
                                            {
                                                txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtMoneyImVal.Rows[(int)(IncRow)]["Difference"].ToString()));
                                                break;
                                            }

                                        default:
                                            {
                                                txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtMoneyImVal.Rows[(int)(IncRow)]["Difference"].ToString()));
                                                break;
                                            }
                                    }
                                }
                            }

                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":  // "Any specified sum received by a unit holder from a business trust during the previous year referred to in section 56(2)(xii)
                        {
                            txtOS562XII.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOS562XII.Text), dtOtherIncome.Rows[i]["OthIncome"]));
                            break;
                        }

                    case "INVESTMENT INCOME U/S 115E(A)":  // "INVESTMENT INCOME U/S 115E(A)
                        {
                            dblRunTotInv115E += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "BANK SAVING A/C INTEREST":  // "BANK SAVING A/C INTEREST
                    case "POST OFFICE INTEREST":  // "POST OFFICE INTEREST
                        {
                            txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "INTEREST FROM COOPERATIVE SOCIETY":  // "INTEREST FROM COOPERATIVE SOCIETY
                    case "INTEREST ON FIXED DEPOSITES":  // "INTEREST ON FIXED DEPOSITES
                    case "INTEREST ON FIXED(TERM) DEPOSITES":  // "INTEREST ON FIXED(TERM) DEPOSITES
                    case "BANK FDR INTEREST":  // "BANK FDR INTEREST
                        {
                            txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "INTEREST ON IT REFUND":  // "INTEREST ON IT REFUND
                        {
                            txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":  // "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG
                        {
                            dblRunTotBbge += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "DEEMED INCOME U/S 115BBE":  // "DEEMED INCOME U/S 115BBE
                        {
                            switch (stroothinfo ?? "")
                            {
                                case "Cash credits u/s 68":
                                    {
                                        txtOS68.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()));
                                        break;
                                    }

                                case "Unexplained investments u/s 69":
                                    {
                                        txtOS69.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()));
                                        break;
                                    }

                                case "Unexplained money etc. u/s 69A":
                                    {
                                        txtOS69A.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()));
                                        break;
                                    }

                                case "Undisclosed investments etc. u/s 69B":
                                    {
                                        txtOS69B.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()));
                                        break;
                                    }

                                case "Unexplained expenditurte etc. u/s 69C":
                                    {
                                        txtOS69C.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()));
                                        break;
                                    }

                                case "Amount borrowed or repaid on hundi u/s 69D":
                                    {
                                        txtOS69D.Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()));
                                        break;
                                    }
                            }

                            dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                            break;
                        }

                    case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":  // "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES
                        {
                            if (stroothinfo.ToUpper().Contains("EXEMPT"))
                            {
                                break;
                            }
                            else
                            {
                                txtOSPassInc.Text = Conversions.ToString(Conversion.Val(txtOSPassInc.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                            }

                            break;
                        }

                    case "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ":  // "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ
                        {
                            txtWinningfromgame115BBJ.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningfromgame115BBJ.Text), dtOtherIncome.Rows[i]["OthIncome"]));
                            switch (dtOtherIncome.Rows[i]["OthIncOthInfo"].ToString() ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }
                            }

                            break;
                        }

                    case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":  // "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)
                        {
                            dblDividentNonRes += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            switch (dtOtherIncome.Rows[i]["OthIncOthInfo"].ToString() ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }
                            }

                            break;
                        }

                    case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":  // "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)
                        {
                            dblDividendIncome115A1AA += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            break;
                        }

                    case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":  // "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)
                        {
                            dblDividendIncome115AD1I += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            switch (dtOtherIncome.Rows[i]["OthIncOthInfo"].ToString() ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }
                            }

                            break;
                        }

                    case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":  // "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)
                        {
                            dblDividendIncome115AC1B += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            switch (dtOtherIncome.Rows[i]["OthIncOthInfo"].ToString() ?? "")
                            {
                                case "Up to 15/6":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/6 to 15/9":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/9 to 15/12":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/12 to 15/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }

                                case "From 16/3 to 31/3":
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        break;
                                    }
                            }

                            break;
                        }

                    case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":  // "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)
                        {
                            dblDividendIncome115ACA1A += Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                            break;
                        }

                    default:
                        {
                            {
                                if (!(othincometype.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") | othincometype.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") | stroothinfo.ToUpper().Contains("EXEMPT")))
                                {
                                    if (othincometype.Contains("INTEREST"))
                                    {
                                        txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                        dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                                    }
                                    else if (othincometype.Contains("RENT"))
                                    {
                                        txtRentalIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtRentalIncome.Text), dtOtherIncome.Rows[i]["OthIncome"]));
                                        dblRunTotLtcgicg = Conversions.ToDouble(Operators.AddObject(dblRunTotLtcgicg, dtOtherIncome.Rows[i]["OthIncExpenses"]));
                                    }
                                    else if (othincometype.Contains("WINNINGS"))
                                    {
                                        txtWinningFromLotteries.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningFromLotteries.Text), dtOtherIncome.Rows[i]["OthIncome"]));
                                        switch (dtOtherIncome.Rows[i]["OthIncOthInfo"].ToString() ?? "")
                                        {
                                            case "Up to 15/6":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/6 to 15/9":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/9 to 15/12":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/12 to 15/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/3 to 31/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }
                                        }
                                    }
                                    else if (Conversion.Val(dtOtherIncome.Rows[i]["OthIncTaxable"].ToString()) != 0 & !stroothinfo.ToUpper().Contains("EXEMPT"))
                                    {
                                        sprOSOther_Sheet1.Cells[(int)(j), 0].Text = othincometype;
                                        sprOSOther_Sheet1.Cells[(int)(j), 1].Value = Conversion.Val(dtOtherIncome.Rows[i]["OthIncome"].ToString());
                                        j += 1;
                                        dblRunTotLtcgicg += Conversion.Val(dtOtherIncome.Rows[i]["OthIncExpenses"].ToString());
                                    }
                                }

                                break;
                            }
                        }
                }
            }

            DataTable dtOthIncExpDetails20192020;
            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'" + " and AY='" + TPITRMod1.strAY.ToString() + "'";
            dtOthIncExpDetails20192020 = new DataTable();
            dtOthIncExpDetails20192020 = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= (int)((dtOthIncExpDetails20192020.Rows.Count - 1)); i += 1)
            {
                othincometype = Conversions.ToString(dtOthIncExpDetails20192020.Rows[i]["ExpenseDescription"]);
                if (othincometype == "Depreciation")
                {
                    txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(dtOthIncExpDetails20192020.Rows[i]["Amount"].ToString()));
                }
                else
                {
                    dblRunTotLtcgicg = Conversions.ToDouble(Operators.AddObject(dblRunTotLtcgicg, dtOthIncExpDetails20192020.Rows[i]["Amount"]));
                }
            }

            j = 0;
            if (dblRunTotInv115E > 0)
            {
                if ((j >= sprOSSI_Sheet1.RowCount - 1))
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)(j), 0].Value = "5Ea";
                sprOSSI_Sheet1.Cells[(int)(j), 1].Value = dblRunTotInv115E;
                j += 1;
            }

            if (dblRunTotBbge > 0)
            {
                if ((j >= sprOSSI_Sheet1.RowCount - 1))
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)(j), 0].Value = "5BBG";
                sprOSSI_Sheet1.Cells[(int)(j), 1].Value = dblRunTotBbge;
                j += 1;
            }

            if (dblRunTotPatent > 0)
            {
                if ((j >= sprOSSI_Sheet1.RowCount - 1))
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)(j), 0].Text = "5BBF";
                sprOSSI_Sheet1.Cells[(int)(j), 1].Value = dblRunTotPatent;
                j += 1;
            }

            txtExpensesSec57.Text = Conversions.ToString(dblRunTotLtcgicg);
            sprOSOther_Change(null, null);
            sprOSSI_Change(null, null);

            if (dblRunTotBbdf > 0)
            {
                // Schedule of Dividend income
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'" + " And DivDesc='DIV10(34)' order by RowNo";
                dtOtherIncome = new DataTable();
                dtOtherIncome = Connect.GetTable(TPITRMod1.strsql);
                DateTime DivDate = DateTime.MinValue;
                for (i = 0; i <= (int)((dtOtherIncome.Rows.Count - 1)); i += 1)
                {
                    if (Information.IsDate(dtOtherIncome.Rows[i]["DividentDate"].ToString()))
                        DivDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dtOtherIncome.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    var divDt = DivDate;
                    if (DateTime.Compare(divDt, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        // one - Jun Qtr 
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        // two - Sep Qtr 
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        // three - Dec Qtr
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("16/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1))) < 0)
                    {
                        // four- Mar Qtr
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("31/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1))) <= 0)
                    {
                        // five - 16 to 31 Mar 
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                }
                for (i = 5; i >= 1; i -= 1)
                {
                    if (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value) > 0 & dblRunTotBbdf > 0)
                    {
                        if (dblRunTotBbdf > Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value))
                        {
                            dblRunTotBbdf -= Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, i].Value);
                        }
                        else
                        {
                            sprOSAccruDtls_Sheet1.Cells[2, i].Value = dblRunTotBbdf;
                            dblRunTotBbdf = 0;
                        }
                    }
                    else
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, i].Value = 0;
                    }
                }
            }

            if (Conversion.Val(txtDividend22f.Text) > 0)
            {
                // Schedule of Dividend income
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'" + "And DivDesc='DIVUS2(22)F' order by RowNo";
                dtOtherIncome = new DataTable();
                dtOtherIncome = Connect.GetTable(TPITRMod1.strsql);
                DateTime DivDate = DateTime.MinValue;
                for (i = 0; i <= (int)((dtOtherIncome.Rows.Count - 1)); i += 1)
                {
                    if (Information.IsDate(dtOtherIncome.Rows[i]["DividentDate"].ToString()))
                        DivDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dtOtherIncome.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    var divDt = DivDate;
                    if (DateTime.Compare(divDt, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        // one - Jun Qtr 
                        sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        // two - Sep Qtr 
                        sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
                    {
                        // three - Dec Qtr
                        sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("16/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1))) < 0)
                    {
                        // four- Mar Qtr
                        sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(divDt, Conversions.ToDate("31/03/" + Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1))) <= 0)
                    {
                        // five - 16 to 31 Mar 
                        sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value) + Conversion.Val(dtOtherIncome.Rows[i]["DividentInc"].ToString()));
                    }
                }
            }

            int kk = 0;
            if (dblDividentNonRes != 0)
            {
                if ((kk >= sprOSSI_Sheet1.RowCount - 1))
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)(kk), 0].Value = "5A1ai";
                sprOSSI_Sheet1.Cells[(int)(kk), 1].Value = dblDividentNonRes;
                kk += 1;
            }

            if (dblDividendIncome115A1AA > 0)
            {
                if ((kk >= sprOSSI_Sheet1.RowCount - 1))
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)(kk), 0].Value = "5A1aA";
                sprOSSI_Sheet1.Cells[(int)(kk), 1].Value = dblDividendIncome115A1AA;
                kk += 1;
            }

            if (dblDividendIncome115AC1B > 0)
            {
                if ((kk >= sprOSSI_Sheet1.RowCount - 1))
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)(kk), 0].Value = "5AC1abD";
                sprOSSI_Sheet1.Cells[(int)(kk), 1].Value = dblDividendIncome115AC1B;
                kk += 1;
            }

            if (dblDividendIncome115AD1I > 0)
            {
                if ((kk >= sprOSSI_Sheet1.RowCount - 1))
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)(kk), 0].Value = "5AD1iDiv";
                sprOSSI_Sheet1.Cells[(int)(kk), 1].Value = dblDividendIncome115AD1I;
                kk += 1;
            }
        }
    }
}
