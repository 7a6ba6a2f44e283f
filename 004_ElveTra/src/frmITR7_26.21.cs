/*
 * Copies the ScheduleOA section of a parsed ITR7 JSON object onto this form's controls. Yes/no
 * flags become "Yes" or "No" combo text, coded values pick combo indices, and each
 * nature-of-business entry fills one grid row. Numeric fields are written to text boxes as
 * strings. Nothing changes when ScheduleOA is null, and the NatOfBus and MethodOfValClgStk parts
 * are skipped when null, leaving their controls as they were.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// The parameter is passed by ref but is only read here.
        /// </summary>
        private void ImportScheduleOA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            short incr;
            if (Information.IsNothing(ITR7.ScheduleOA) == false)
            {
                // The comparison is binary, so any value other than exactly "Y" shows "No",
                // including "y".
                cboOA.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleOA.IncUnHeadBPFlag, "Y", false) == 0, "Yes", "No"));
                if (Information.IsNothing(ITR7.ScheduleOA.NatOfBus) == false)
                {
                    // incr is the next grid row to write, and it carries on across all NatOfBus
                    // groups, so their entries land in consecutive rows.
                    incr = 0;
                    foreach (var NatOfBus in ITR7.ScheduleOA.NatOfBus)
                    {
                        foreach (var NatureOfBus in NatOfBus.NatureOfBusiness)
                        {
                            // A row is added when incr reaches the last existing row. For example,
                            // with RowCount 3, writing row 2 first grows RowCount to 4.
                            if ((incr >= sprBusinessActivity_Sheet1.RowCount - 1))
                                sprBusinessActivity_Sheet1.RowCount += 1;
                            sprBusinessActivity_Sheet1.Cells[Conversions.ToInteger(incr), 0].Text = NatureOfBus.Code;
                            sprBusinessActivity_Sheet1.Cells[Conversions.ToInteger(incr), 1].Text = NatureOfBus.TradeName1;
                            incr = Conversions.ToShort(incr + 1);
                        }
                    }
                }
                // "CASH" selects index 1 and "MERC" selects index 0. Any other value leaves the
                // previous selection in place.
                if (Operators.CompareString(ITR7.ScheduleOA.MethodOfAcct, "CASH", false) == 0)
                {
                    cboAccountingMethod.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfAcct, "MERC", false) == 0)
                {
                    cboAccountingMethod.SelectedIndex = 0;
                }
                cboChangeInAccounting.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleOA.ChangeInAcctMethFlg, "Y", false) == 0, "Yes", "No"));
                txtEffectOnProfit.Text = Conversions.ToString(ITR7.ScheduleOA.ProfDeviatDueAcctMeth);
                if (Information.IsNothing(ITR7.ScheduleOA.MethodOfValClgStk) == false)
                {
                    // Valuation codes "1", "2" and "3" map to indices 0, 1 and 2. Any other code
                    // leaves the combo unchanged, and the same mapping is used for finished goods
                    // below.
                    if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial, "1", false) == 0)
                    {
                        cboRawMaterial.SelectedIndex = 0;
                    }
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial, "2", false) == 0)
                    {
                        cboRawMaterial.SelectedIndex = 1;
                    }
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial, "3", false) == 0)
                    {
                        cboRawMaterial.SelectedIndex = 2;
                    }
                    if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods, "1", false) == 0)
                    {
                        cboFinishedGoods.SelectedIndex = 0;
                    }
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods, "2", false) == 0)
                    {
                        cboFinishedGoods.SelectedIndex = 1;
                    }
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods, "3", false) == 0)
                    {
                        cboFinishedGoods.SelectedIndex = 2;
                    }
                    // Unlike the Yes/No combos above, this flag sets an index, with "Y" at 0 and
                    // "N" at 1. Any other value keeps the current selection.
                    if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
                    {
                        cboStockValuation.SelectedIndex = 0;
                    }
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg, "N", false) == 0)
                    {
                        cboStockValuation.SelectedIndex = 1;
                    }
                    txtEffectOnProfitLoss.Text = Conversions.ToString(ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL);
                }
                txtNoOfBranches.Text = Conversions.ToString(ITR7.ScheduleOA.NumberOfBranches);
            }
        }
    }
}
