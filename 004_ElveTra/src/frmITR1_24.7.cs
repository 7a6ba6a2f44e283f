/*
 * Event handlers that keep a tax-return form's derived amounts current by recomputing them from
 * text boxes and spreadsheet grids whenever an input changes. Values are read with Conversion.Val,
 * which parses the leading numeric part of the text, so an empty box counts as 0 and "12abc"
 * counts as 12. The text boxes themselves hold all the shared state, and setting a box's Text
 * raises its own TextChanged event. That lets results cascade: the grid sums feed txtTDSPaid, the
 * tax-paid parts feed txtTotalTaxPaid, and that total feeds the payable and refund boxes.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Remote;
using OpenQA.Selenium.Support.UI;
using ElveTra;

namespace ElveTra
{
public partial class frmITR1_24 : System.Windows.Forms.Form
{
    private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
    {
        // The same four-part sum appears in each tax-paid handler, so editing any part refreshes
        // the total, e.g. 100 + 200 + 0 + 50 gives 350.
        this.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val(this.txtTCSPaid.Text));
    }

    private void txtTDSPaid_TextChanged(object sender, EventArgs e)
    {
        this.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val(this.txtTCSPaid.Text));
    }

    private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
    {
        this.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val(this.txtTCSPaid.Text));
    }

    private void txtTCSPaid_TextChanged(object sender, EventArgs e)
    {
        this.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val(this.txtTCSPaid.Text));
    }

    private void txtTotalTaxPaid_TextChanged_1(object sender, EventArgs e)
    {
        // A liability above the tax paid leaves an amount payable; equal values fall to the else
        // branch, so they are treated as a refund of the difference.
        if ((double)Conversion.Val(this.txtTotTxplsIntrst.Text) > (double)Conversion.Val(this.txtTotalTaxPaid.Text))
        {
            // Example: tax plus interest of 1500 and 1200 paid gives payable =
            // RoundNumberToNearest10(300) and refund 0.
            this.txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTotTxplsIntrst.Text) - Conversion.Val(this.txtTotalTaxPaid.Text)));
            this.txtRefund.Text = Conversions.ToString(0);
        }
        else
        {
            this.txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTotalTaxPaid.Text) - Conversion.Val(this.txtTotTxplsIntrst.Text)));
            this.txtTaxPayable.Text = Conversions.ToString(0);
        }
    }

    private void txt87A_TextChanged(object sender, EventArgs e)
    {
        // The result is not clamped, so a rebate larger than the tax yields a negative value.
        this.txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableIncome.Text) - Conversion.Val(this.txt87A.Text));
    }

    private void txtTaxPayableAfterRebate_TextChanged(object sender, EventArgs e)
    {
        // The cess is 4% of the tax after rebate, rounded with Math.Round's default
        // midpoint-to-even rule, e.g. 12345 * 0.04 = 493.8 becomes 494.
        this.txtEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxPayableAfterRebate.Text) * 0.04));
        // When the computed cess is exactly 1 more than the EduCess stored in the first row of
        // dtTaxDetails, the stored value is used instead, e.g. 494 against a stored 493 gives 493.
        // This line needs that first row to exist.
        if (Conversion.Val(this.txtEducationCess.Text) - Conversion.Val(this.dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1.0)
            this.txtEducationCess.Text = Conversions.ToString(Conversion.Val(this.dtTaxDetails.Rows[0]["EduCess"].ToString()));
        // The total is rebuilt here as well as in the cess handler, because changing the text here
        // only re-raises that event when the cess text actually changes.
        this.txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableAfterRebate.Text) + Conversion.Val(this.txtEducationCess.Text));
    }

    private void txtEducationCess_TextChanged(object sender, EventArgs e)
    {
        this.txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableAfterRebate.Text) + Conversion.Val(this.txtEducationCess.Text));
    }

    private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
    {
        // Rows are added only when navigation moves forward, not backward.
        if (!e.AdvanceNext)
            return;
        // Appends one blank row after the last row, at index RowCount, so entry can continue past
        // the end of the grid.
        this.sprDeduction_Sheet1.AddRows(this.sprDeduction_Sheet1.RowCount, 1);
    }

    private void sprDeduction_Change(object sender, ChangeEventArgs e) => this.CallDeduction();

    private void txtSalIncome_TextChanged(object sender, EventArgs e)
    {
        // The compare is case-sensitive, and the non-short-circuit & evaluates both tests. Under
        // the new regime a negative house income is left out, e.g. salary 500000, house -20000 and
        // other 10000 give 510000 rather than 490000.
        if (Operators.CompareString(this.cboNewTaxRegime.Text, "Yes", false) == 0 & (double)Conversion.Val(this.txtHouseIncome.Text) < 0.0)
            this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtSalIncome.Text) + Conversion.Val(this.txtOtherIncome.Text));
        else
            this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtSalIncome.Text) + Conversion.Val(this.txtHouseIncome.Text) + Conversion.Val(this.txtOtherIncome.Text));
    }

    private void sprTxPayment_Change(object sender, ChangeEventArgs e)
    {
        // The total is reset and then accumulated through the text box itself, which is re-parsed
        // on each pass. With no non-empty rows, the upper bound is -1, the loop is skipped and the
        // total stays 0.
        this.txtTotAdvTxAmt.Text = Conversions.ToString(0);
        // The checked cast to short throws on overflow if the row count goes past 32767.
        short num1 = checked((short)(this.sprTxPayment_Sheet1.NonEmptyRowCount - 1));
        short num2 = 0;
        while (num2 <= num1)
        {
            this.txtTotAdvTxAmt.Text = Conversions.ToString(Conversion.Val(this.txtTotAdvTxAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTxPayment_Sheet1.Cells[num2, 4].Value)));
            checked { ++num2; }
        }
    }

    private void sprTDS16AB_Change(object sender, ChangeEventArgs e)
    {
        this.txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
        short num1 = checked((short)(this.sprTDS16AB_Sheet1.NonEmptyRowCount - 1));
        short num2 = 0;
        while (num2 <= num1)
        {
            this.txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(this.txtTotTaxDeductedFrmSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16AB_Sheet1.Cells[num2, 3].Value)));
            checked { ++num2; }
        }
        // TDS paid combines the salary-TDS total, the amount claimed from the other TDS grid and
        // the 26QC box.
        this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotTaxDeductedFrmSal.Text) + Conversion.Val(this.txtTotAmtClaimed.Text) + Conversion.Val(this.txtTDS26QC.Text));
    }

    private void sprTDS16A_Change(object sender, ChangeEventArgs e)
    {
        this.txtTotTaxDctdOthThanSal.Text = Conversions.ToString(0);
        this.txtTotAmtClaimed.Text = Conversions.ToString(0);
        int num1 = checked(this.sprTDS16A_Sheet1.NonEmptyRowCount - 1);
        int num2 = 0;
        while (num2 <= num1)
        {
            // Column 4 is added to the running total by late-bound object addition of the raw cell
            // value, while column 5 on the next line is parsed with Val.
            this.txtTotTaxDctdOthThanSal.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(this.txtTotTaxDctdOthThanSal.Text), this.sprTDS16A_Sheet1.Cells[num2, 4].Value));
            this.txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(this.txtTotAmtClaimed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[num2, 5].Value)));
            checked { ++num2; }
        }
        // This repeats the formula used after the salary-TDS grid, so a change in either grid
        // refreshes TDS paid.
        this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotTaxDeductedFrmSal.Text) + Conversion.Val(this.txtTotAmtClaimed.Text) + Conversion.Val(this.txtTDS26QC.Text));
    }
}
}
