/*
 * Builds the ScheduleOA section of an ITR7 JSON object from form controls: a yes/no combo, a
 * two-column business-activity grid, a branch count, accounting-method combos and closing-stock
 * valuation fields. The method replaces any existing ScheduleOA with a new object and fills it
 * field by field. Its row counter i is not declared in the method, so it is shared with other code
 * in the class.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {

        private void GenerateScheduleOA(ref global::BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            ITR7.ScheduleOA = new global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson();
            // The false argument makes this a case-sensitive compare, so only exactly "Yes" gives
            // "Y" and any other text gives "N".
            if (Operators.CompareString(cboOA.Text, "Yes", false) == 0)
            {
                ITR7.ScheduleOA.IncUnHeadBPFlag = "Y";
            }
            else
            {
                ITR7.ScheduleOA.IncUnHeadBPFlag = "N";
            }

            // The grid is read only when its first cell has text. Otherwise NatOfBus is left
            // unset, not set to an empty list.
            if (Operators.CompareString(sprBusinessActivity_Sheet1.Cells[0, 0].Text, "", false) != 0)
            {
                ITR7.ScheduleOA.NatOfBus = new List<global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson>();
                global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson O = new global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson();
                O.NatureOfBusiness = new List<global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson>();
                // A NonEmptyRowCount of 3 gives indices 0 to 2. Every row goes into the single
                // NatOfBusJson entry O as code and trade-name pairs.
                var loopTo = checked(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo)
                {
                    global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson NatureOfBusiness = new global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson();
                    NatureOfBusiness.Code = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                    NatureOfBusiness.TradeName1 = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
                    O.NatureOfBusiness.Add(NatureOfBusiness);
                    i = checked(i + 1);
                }

                ITR7.ScheduleOA.NatOfBus.Add(O);
            }

            // Val reads the leading number and gives 0 for non-numeric text. "12.6" rounds to 13,
            // and the checked cast throws if the result is beyond the int range.
            ITR7.ScheduleOA.NumberOfBranches = checked((int)Math.Round(Conversion.Val(txtNoOfBranches.Text)));
            // Only index 1 maps to "CASH". Any other index, including -1 when nothing is selected,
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

            ITR7.ScheduleOA.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfit.Text)));
            ITR7.ScheduleOA.MethodOfValClgStk = new global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOAJson.MethodOfValClgStkJson();
            // An empty combo stores the string "1"; otherwise the combo text is stored as it is.
            ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboRawMaterial.Text, "", false) == 0, 1, cboRawMaterial.Text));
            ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboFinishedGoods.Text, "", false) == 0, 1, cboFinishedGoods.Text));
            // The flag depends only on whether a valuation-change choice was made, not on which
            // one.
            ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboStockValuation.Text, "", false) == 0, "N", "Y"));
            ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfitLoss.Text)));


        }

    }
}
