/*
 * Copies the Schedule OA part of a parsed ITR7 return into this form's controls. Yes/no flags,
 * method codes and numbers go to combo boxes and text boxes, and each listed business activity is
 * written as one row of the business activity sheet.
 */
using System.Windows.Forms;
using static BriteRex.API21.ITR7U_25MainJson;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Does nothing when ScheduleOA is missing, so controls keep whatever values they already
        /// had.
        /// </summary>
        private void ImportScheduleOA(ref ITR7Json ITR7)
        {
            // Next sheet row to write; it is shared by every nested business entry, and the
            // checked increment throws once it would pass 32767.
            short x = 0;
            if (!Information.IsNothing(ITR7.ScheduleOA))
            {
                // Only an exact "Y" shows Yes; any other flag shows No.
                cboOA.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleOA.IncUnHeadBPFlag, "Y", false) == 0, "Yes", "No"));
                if (!Information.IsNothing(ITR7.ScheduleOA.NatOfBus))
                {
                    foreach (ITR7Json.ScheduleOAJson.NatOfBusJson NatOfBus in ITR7.ScheduleOA.NatOfBus)
                    {
                        // The nested lists are flattened into consecutive rows: code in column 0,
                        // trade name in column 1.
                        foreach (ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson NatureOfBusiness in NatOfBus.NatureOfBusiness)
                        {

                            {
                                // Grows the sheet before the last row is used; with RowCount 3,
                                // writing at x=2 first raises RowCount to 4, leaving a blank row
                                // after the written one.
                                if (x >= sprBusinessActivity_Sheet1.RowCount - 1)
                                    sprBusinessActivity_Sheet1.RowCount += 1;

                                sprBusinessActivity_Sheet1.Cells[x, 0].Text = NatureOfBusiness.Code;
                                sprBusinessActivity_Sheet1.Cells[x, 1].Text = NatureOfBusiness.TradeName1;

                                x = checked((short)(x + 1));
                            }
                        }
                    }
                }
                // CASH selects index 1 and MERC index 0; any other value leaves the current
                // selection unchanged.
                if (Operators.CompareString(ITR7.ScheduleOA.MethodOfAcct, "CASH", false) == 0)
                    cboAccountingMethod.SelectedIndex = 1;
                else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfAcct, "MERC", false) == 0)
                    cboAccountingMethod.SelectedIndex = 0;
                // Same rule as above: only "Y" gives Yes.
                cboChangeInAccounting.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleOA.ChangeInAcctMethFlg, "Y", false) == 0, "Yes", "No"));
                txtEffectOnProfit.Text = Conversions.ToString(ITR7.ScheduleOA.ProfDeviatDueAcctMeth);
                if (!Information.IsNothing(ITR7.ScheduleOA.MethodOfValClgStk))
                {
                    // Codes "1" to "3" map to indexes 0 to 2 for both stock combos; other codes
                    // leave the selection as it was.
                    if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial, "1", false) == 0)
                        cboRawMaterial.SelectedIndex = 0;
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial, "2", false) == 0)
                        cboRawMaterial.SelectedIndex = 1;
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial, "3", false) == 0)
                        cboRawMaterial.SelectedIndex = 2;
                    if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods, "1", false) == 0)
                        cboFinishedGoods.SelectedIndex = 0;
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods, "2", false) == 0)
                        cboFinishedGoods.SelectedIndex = 1;
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods, "3", false) == 0)
                        cboFinishedGoods.SelectedIndex = 2;
                    // Unlike the Yes/No combos, any value other than Y or N leaves this selection
                    // unchanged.
                    if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
                        cboStockValuation.SelectedIndex = 0;
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg, "N", false) == 0)
                        cboStockValuation.SelectedIndex = 1;
                    txtEffectOnProfitLoss.Text = Conversions.ToString(ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL);
                }
                // The branch count is shown as text.
                txtNoOfBranches.Text = Conversions.ToString(ITR7.ScheduleOA.NumberOfBranches);
            }
        }
    }
}
