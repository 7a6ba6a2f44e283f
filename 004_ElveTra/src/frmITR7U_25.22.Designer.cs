using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        bool blnDoNotRoundChallan = false;

        private void sprSchKPartB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotOpeningBlc.Text = Conversions.ToString(0d);
            txtTotReceivedCorpus.Text = Conversions.ToString(0d);
            txtTotAppliedPY.Text = Conversions.ToString(0d);
            txtTotAmtDepositedBack.Text = Conversions.ToString(0d);
            txtTotAmtDepositedBack2.Text = Conversions.ToString(0d);
            txtTotClosingBlc.Text = Conversions.ToString(0d);
            txtTotInvestment_11_5.Text = Conversions.ToString(0d);
            txtAmtTaxed.Text = Conversions.ToString(0d);
            txtTotInvestment_11_5_Other.Text = Conversions.ToString(0d);
            double dbl80G2B = default(double);
            double dblOther = default(double);
            double dblOTIA = default(double);
            short intLastRow = checked((short)(sprSchKPartB_Sheet1.NonEmptyRowCount - 1));
            for (short intRow = 0; intRow <= intLastRow; intRow = checked((short)unchecked(intRow + 1)))
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 3].Value)) < 0.0)
                {
                    sprSchKPartB_Sheet1.Cells[intRow, 7].Value = 0;
                }
                else
                {
                    sprSchKPartB_Sheet1.Cells[intRow, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 3].Value));
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 9].Value)) < 0.0)
                {
                    sprSchKPartB_Sheet1.Cells[intRow, 10].Value = 0;
                }
                else
                {
                    sprSchKPartB_Sheet1.Cells[intRow, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 9].Value));
                }

                txtTotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtTotOpeningBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 1].Value)));
                txtTotReceivedCorpus.Text = Conversions.ToString(Conversion.Val(txtTotReceivedCorpus.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 2].Value)));
                txtTotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtTotAppliedPY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 3].Value)));
                txtTotAmtDepositedBack.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 4].Value)));
                txtTotAmtDepositedBack2.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 5].Value)));
                txtTotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtTotClosingBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 7].Value)));
                txtTotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 8].Value)));
                txtAmtTaxed.Text = Conversions.ToString(Conversion.Val(txtAmtTaxed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 9].Value)));
                txtTotInvestment_11_5_Other.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5_Other.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 10].Value)));
                if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 0].Value), "80G2B", TextCompare: false))
                {
                    dbl80G2B += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 7].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 0].Value), "OTIA", TextCompare: false))
                {
                    dblOTIA += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 7].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 0].Value), "OTHER", TextCompare: false))
                {
                    dblOther += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[intRow, 7].Value));
                }
            }

            txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text));
            SprScheduleR_Sheet1.Cells[0, 1].Value = dbl80G2B;
            SprScheduleR_Sheet1.Cells[0, 2].Value = dblOTIA;
            SprScheduleR_Sheet1.Cells[0, 3].Value = dblOther;
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[5, 1].Value);
            sprBalanceSheet_Sheet1.Cells[3, 6].Value = RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[5, 2].Value);
            sprBalanceSheet_Sheet1.Cells[4, 6].Value = RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[5, 3].Value);
        }

        private void txtRefund_TextChanged(object eventSender, EventArgs eventArgs)
        {
            if (blnDoNotRoundChallan)
            {
                txtRefund.Text = Conversions.ToString(Conversion.Val(txtRefund.Text));
            }
            else
                txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }

        private void FillHPInterestonBorrowedcapital()
        {
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                short intLastRow = checked((short)(dt.Rows.Count - 1));
                short intRow = 0;
                while (true)
                {
                    if (intRow > intLastRow)
                    {
                        break;
                    }

                    if (intRow >= sprHPInterest_Sheet1.RowCount)
                    {
                        sprHPInterest_Sheet1.RowCount = checked(sprHPInterest_Sheet1.RowCount + 1);
                    }

                    sprHPInterest_Sheet1.Cells[intRow, 0].Text = dt.Rows[intRow]["HPNo"].ToString();
                    sprHPInterest_Sheet1.Cells[intRow, 1].Text = dt.Rows[intRow]["InterestFrom"].ToString();
                    sprHPInterest_Sheet1.Cells[intRow, 2].Text = dt.Rows[intRow]["BankName"].ToString();
                    sprHPInterest_Sheet1.Cells[intRow, 3].Text = dt.Rows[intRow]["LoanACNo"].ToString();
                    if (Information.IsDate(dt.Rows[intRow]["LoanSanctionDate"].ToString()))
                    {
                        sprHPInterest_Sheet1.Cells[intRow, 4].Text = dt.Rows[intRow]["LoanSanctionDate"].ToString();
                    }

                    sprHPInterest_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[intRow]["LoanTotAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[intRow]["LoanOutStandingAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[intRow]["IntAmt"].ToString()));
                    intRow = checked((short)unchecked(intRow + 1));
                }
            }

            sprHPInterest_Change(null, null);
        }

        private void HPCalculation(short intCol)
        {
            double dblAnnualValue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, intCol].Value));
            double dblRentUnrealised = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, intCol].Value));
            double dblTaxesPaid = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intCol].Value));
            double dblTotal = dblRentUnrealised + dblTaxesPaid;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblTotal;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblAnnualValue - dblTotal;
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)) < 0.0)
            {
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }

            sprHouseProperty_Sheet1.Cells[16, intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, intCol].Value));
            sprHouseProperty_Sheet1.Cells[18, intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, intCol].Value));
            txtTotalAnnualLetableValue.Text = "";
            txtRentUnrealised.Text = "";
            txtTaxesPaidToLA.Text = "";
            txtTotalBPlusC.Text = "";
            txtTotalBalance.Text = "";
            txtTotal30Perct.Text = "";
            txtTotalInterestPayable.Text = "";
            txtTotalHPIncome.Text = "";
            txtTotalHousePropIncome.Text = "";
            txtHPArrears.Text = "";
            int intLastCol = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            int intIndex = 1;
            while (true)
            {
                if (intIndex <= intLastCol)
                {
                    txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, intIndex].Value)));
                    txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, intIndex].Value)));
                    txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intIndex].Value)));
                    txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, intIndex].Value)));
                    txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intIndex].Value)));
                    txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intIndex].Value)));
                    txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, intIndex].Value)));
                    txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intIndex].Value)));
                    txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, intIndex].Value)));
                    txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, intIndex].Value))));
                    intIndex = checked(intIndex + 1);
                    continue;
                }

                break;
            }
        }
    }
}
