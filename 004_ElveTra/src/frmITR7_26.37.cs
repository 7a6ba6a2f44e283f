/*
 * Builds the ScheduleOA section of an ITR7 JSON object from the form's controls. Yes/no combos
 * become "Y"/"N" flags, the business-activity grid rows become one nature-of-business group, and
 * text boxes are parsed into numbers. The method replaces any existing ScheduleOA, so only the
 * latest call's values remain.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR7_26MainJson.ITR7Json;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {

        private void GenerateScheduleOA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            ITR7.ScheduleOA = new ScheduleOAJson();
            // The comparison is case-sensitive, so "yes" yields "N".
            if (Operators.CompareString(cboOA.Text, "Yes", false) == 0)
            {
                ITR7.ScheduleOA.IncUnHeadBPFlag = "Y";
            }
            else
            {
                ITR7.ScheduleOA.IncUnHeadBPFlag = "N";
            }
            // NatOfBus is assigned only when the grid's first cell has text.
            if (Operators.CompareString(sprBusinessActivity_Sheet1.Cells[0, 0].Text, "", false) != 0)
            {
                ITR7.ScheduleOA.NatOfBus = new List<ScheduleOAJson.NatOfBusJson>();
                ScheduleOAJson.NatOfBusJson A = new ScheduleOAJson.NatOfBusJson();
                A.NatureOfBusiness = new List<ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson>();
                int loopTo = sprBusinessActivity_Sheet1.NonEmptyRowCount - 1;
                // The loop counter i is a form-level field, not a local. Every non-empty row is
                // added to the same single NatOfBusJson entry.
                for (i = 0; i <= loopTo; i++)
                {
                    ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson B = new ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson();
                    B.Code = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                    B.TradeName1 = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
                    A.NatureOfBusiness.Add(B);
                }
                ITR7.ScheduleOA.NatOfBus.Add(A);
            }

            // Val reads only the leading number, so "12abc" gives 12. Math.Round rounds half to
            // even, so 2.5 gives 2. Values outside the int range throw OverflowException.
            ITR7.ScheduleOA.NumberOfBranches = checked((int)Math.Round(Conversion.Val(txtNoOfBranches.Text)));
            // Only index 1 gives "CASH". Any other index, including -1 when nothing is selected,
            // gives "MERC".
            if (cboAccountingMethod.SelectedIndex == 1)
            {
                ITR7.ScheduleOA.MethodOfAcct = "CASH";
            }
            else
            {
                ITR7.ScheduleOA.MethodOfAcct = "MERC";
            }

            if (cboChangeInAccounting.SelectedIndex == 0)
            {
                ITR7.ScheduleOA.ChangeInAcctMethFlg = "Y";
            }
            else
            {
                ITR7.ScheduleOA.ChangeInAcctMethFlg = "N";
            }

            // The number goes from double to string to long, so "1500.75" becomes 1501.
            ITR7.ScheduleOA.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfit.Text)));
            ITR7.ScheduleOA.MethodOfValClgStk = new ScheduleOAJson.MethodOfValClgStkJson();
            // An empty combo yields the string "1".
            ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboRawMaterial.Text, "", false) == 0, 1, cboRawMaterial.Text));
            ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboFinishedGoods.Text, "", false) == 0, 1, cboFinishedGoods.Text));
            // Any text at all in the combo sets the flag to "Y".
            ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboStockValuation.Text, "", false) == 0, "N", "Y"));
            ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfitLoss.Text)));
        }
    }
}
