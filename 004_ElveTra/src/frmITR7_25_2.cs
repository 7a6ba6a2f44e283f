/*
 * Copies the ScheduleOA section of an ITR7 return object into this form's controls: yes/no combos,
 * the business-activity grid, the accounting-method and stock-valuation combos, and text boxes.
 * Each code is compared case-sensitively against a fixed value and mapped to a fixed
 * SelectedIndex, so the item order in each combo must match those indexes. If ScheduleOA is null,
 * no control is changed.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Data.SqlTypes;
using System.Net.NetworkInformation;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread.Model;
using FarPoint.Win;
using System.Runtime.Remoting.Lifetime;
using System.Security.Principal;
using System.IO.Compression;
using System.Security.AccessControl;
using System.Security.Cryptography;


namespace ElveTra
{
    public partial class frmITR7_25
    {
        /// <summary>
        /// The return object is passed by ref but only read here.
        /// </summary>
        private void ImportScheduleOA(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            if (ITR7.ScheduleOA is object)
            {
                // Any value other than exactly "Y", including null or lowercase "y", shows "No".
                cboOA.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleOA.IncUnHeadBPFlag, "Y", false) == 0, "Yes", "No"));
                if (ITR7.ScheduleOA.NatOfBus is object)
                {
                    // One running row index across every NatOfBus entry, so all nested
                    // NatureOfBusiness records fill consecutive rows from row 0.
                    short i = 0;
                    foreach (var item in ITR7.ScheduleOA.NatOfBus)
                    {
                        foreach (var rec in item.NatureOfBusiness)

                        {
                            // Adds a row whenever i reaches the last row, which keeps one empty
                            // row below the data: starting with RowCount 1, i=0 makes it 2 and i=1
                            // makes it 3. Existing rows are never removed, so older rows below the
                            // new data keep their text.
                            if (i >= (short)(sprBusinessActivity_Sheet1.RowCount - 1))
                                sprBusinessActivity_Sheet1.RowCount += 1;
                            sprBusinessActivity_Sheet1.Cells[i, 0].Text = rec.Code;
                            sprBusinessActivity_Sheet1.Cells[i, 1].Text = rec.TradeName1;
                            i += 1;
                        }
                    }
                }

                // "CASH" selects index 1 and "MERC" selects index 0. Any other value keeps the
                // current selection.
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
                // Load stock valuation
                if (ITR7.ScheduleOA.MethodOfValClgStk is object)
                {
                    // Codes "1" to "3" select indexes 0 to 2. Any other code keeps the previous
                    // selection, and the same holds for the finished-goods code below.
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
                    // "Y" selects index 0 and "N" selects index 1. Any other value keeps the
                    // current selection.
                    if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
                    {
                        cboStockValuation.SelectedIndex = 0;
                    }
                    else if (Operators.CompareString(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg, "N", false) == 0)
                    {
                        cboStockValuation.SelectedIndex = 1;
                    }
                    // Set only when MethodOfValClgStk is present. Otherwise the box keeps its
                    // earlier text.
                    txtEffectOnProfitLoss.Text = Conversions.ToString(ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL);
                }

                // Set whenever ScheduleOA exists, whether or not the stock-valuation block was
                // present.
                txtNoOfBranches.Text = Conversions.ToString(ITR7.ScheduleOA.NumberOfBranches);
            }
        }
    }
}
