/*
 * Fills this form's controls from the Schedule OA section of a parsed return object, and does
 * nothing if that section is absent. Yes/no flags become "Yes" or "No" text, code strings select
 * fixed combo-box indices, and nature-of-business entries are written into spreadsheet rows.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// The ref parameter is only read. The method relies on the combo boxes and the sheet
        /// already being set up by the form.
        /// </summary>
        private void ImportScheduleOA(ref ITR7U_24MainJson.ITR7Json ITR7)
        {
            short i;
            if (!(ITR7.ScheduleOA == null))
            {
                // The comparison is case-sensitive, so only exactly "Y" shows "Yes" and any other
                // value shows "No".
                cboOA.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleOA.IncUnHeadBPFlag, "Y", false) == 0, "Yes", "No"));
                if (!(ITR7.ScheduleOA.NatOfBus == null))
                {
                    // One counter runs across every outer item, so all nested entries land in
                    // consecutive rows starting at row 0.
                    i = 0;
                    foreach (var item in ITR7.ScheduleOA.NatOfBus)
                    {
                        foreach (var item1 in item.NatureOfBusiness)
                        {
                            // When the counter reaches the last row, the sheet grows by one row so
                            // that one blank row always trails the data. For example, RowCount 3
                            // and i = 2 gives RowCount 4. Checked arithmetic throws on overflow
                            // instead of wrapping.
                            if (i >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
                            {
                                sprBusinessActivity_Sheet1.RowCount = checked(sprBusinessActivity_Sheet1.RowCount + 1);
                            }
                            sprBusinessActivity_Sheet1.Cells[i, 0].Text = item1.Code;
                            sprBusinessActivity_Sheet1.Cells[i, 1].Text = item1.TradeName1;
                            i = checked((short)(i + 1));
                        }
                    }
                }
                // "CASH" selects index 1 and "MERC" selects index 0. Any other code leaves the
                // current selection unchanged.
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
                if (!(ITR7.ScheduleOA.MethodOfValClgStk == null))
                {
                    // Codes "1" to "3" map to indices 0 to 2. Other codes keep the existing
                    // selection, and the same rule applies to finished goods.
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
                    // "Y" selects index 0 and "N" selects index 1. Any other value changes
                    // nothing.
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
