/*
 * Declares a group of this form's controls: labels, text boxes, a masked text box, a combo box,
 * two check boxes and three FarPoint Spread grids with their sheet views. Controls that react to
 * input sit behind a private field and a property whose setter moves event subscriptions: it
 * unhooks the handlers from the control being replaced, stores the new control, then hooks the
 * same handlers onto it. Several text boxes share one TextChanged handler, so an edit in any box
 * of such a group runs the same handler. Controls declared as auto-properties get no event wiring
 * here.
 */
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Plain auto-property with no event wiring, so assigning a label here attaches nothing;
        /// the labels below follow the same pattern.
        /// </summary>
        internal virtual Label Label696 { get; set; }

        internal virtual Label Label700 { get; set; }

        /// <summary>
        /// Backing field for sprOS2. Assign the grid through the property, not this field, or its
        /// Change and MouseDown subscriptions will not follow the grid.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprOS2;
        /// <summary>
        /// Swaps the grid and its Change and MouseDown handlers in one step, so only the stored
        /// grid reports to this form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get { return _sprOS2; }
            set
            {
                // The null check covers the first assignment, when nothing is stored yet.
                // Unhooking the old grid stops a replaced grid from still raising Change or
                // MouseDown into this form.
                if (_sprOS2 != null)
                {
                    _sprOS2.Change -= sprOS2_Change;
                    _sprOS2.MouseDown -= sprOS2_MouseDown;
                }
                // The new grid is stored between the two blocks so the removal acts on the old
                // grid and the addition on the new one. Assigning null only detaches and leaves no
                // handler attached.
                _sprOS2 = value;
                if (_sprOS2 != null)
                {
                    // Because the stored grid is always detached before the new one is attached,
                    // reassigning the same grid instance ends with exactly one subscription per
                    // event, not two.
                    _sprOS2.Change += sprOS2_Change;
                    _sprOS2.MouseDown += sprOS2_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet view of sprOS2, held without event wiring; its events are not routed through this
        /// property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1 { get; set; }

        internal virtual Label Label701 { get; set; }

        /// <summary>
        /// Backing field for txtOtherGrossIncome; like the other backing fields, it must change
        /// only through the property so the TextChanged subscription stays in step.
        /// </summary>
        private TextBox _txtOtherGrossIncome;
        /// <summary>
        /// The only box in this group wired to txtOtherGrossIncome_TextChanged. TextChanged also
        /// fires when code assigns a different Text, so loading a value into this box runs the
        /// handler too.
        /// </summary>
        internal virtual TextBox txtOtherGrossIncome
        {
            get { return _txtOtherGrossIncome; }
            set
            {
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged -= txtOtherGrossIncome_TextChanged;
                }
                _txtOtherGrossIncome = value;
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label539 { get; set; }

        internal virtual Label Label540 { get; set; }

        private TextBox _txtOSOthers;
        /// <summary>
        /// One of five boxes, with txtTot562x, txtDividendsIncome, txtInterestIncome and
        /// txtRentalIncome, whose TextChanged runs txtDividendsIncome_TextChanged. The handler name
        /// does not match this box, so a change to the handler affects all five.
        /// </summary>
        internal virtual TextBox txtOSOthers
        {
            get { return _txtOSOthers; }
            set
            {
                if (_txtOSOthers != null)
                {
                    _txtOSOthers.TextChanged -= txtDividendsIncome_TextChanged;
                }
                _txtOSOthers = value;
                if (_txtOSOthers != null)
                {
                    _txtOSOthers.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label541 { get; set; }

        /// <summary>
        /// Backing field for the second grid that carries events.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprOSOther;
        /// <summary>
        /// Hooks Change and Advance rather than MouseDown. It follows the same detach, store and
        /// attach order as sprOS2.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
        {
            get { return _sprOSOther; }
            set
            {
                if (_sprOSOther != null)
                {
                    _sprOSOther.Change -= sprOSOther_Change;
                    _sprOSOther.Advance -= sprOSOther_Advance;
                }
                _sprOSOther = value;
                if (_sprOSOther != null)
                {
                    _sprOSOther.Change += sprOSOther_Change;
                    _sprOSOther.Advance += sprOSOther_Advance;
                }
            }
        }

        /// <summary>
        /// Sheet view of sprOSOther, exposed without event wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1 { get; set; }

        private TextBox _txtanyotherpropinadeqcons562x;
        /// <summary>
        /// First of five boxes, with txtanyotherpropwithoutcons562x, txtimmovpropinadeqcons562x,
        /// txtimmovpropwithoutcons562x and txtOSaggrtvaluewithoutcons562x, that all run
        /// txtOSaggrtvaluewithoutcons562x_TextChanged. An edit in any one of them runs that same
        /// handler.
        /// </summary>
        internal virtual TextBox txtanyotherpropinadeqcons562x
        {
            get { return _txtanyotherpropinadeqcons562x; }
            set
            {
                if (_txtanyotherpropinadeqcons562x != null)
                {
                    _txtanyotherpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtanyotherpropinadeqcons562x = value;
                if (_txtanyotherpropinadeqcons562x != null)
                {
                    _txtanyotherpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        private TextBox _txtanyotherpropwithoutcons562x;
        /// <summary>
        /// Same shared handler as the box above; the swap logic is identical.
        /// </summary>
        internal virtual TextBox txtanyotherpropwithoutcons562x
        {
            get { return _txtanyotherpropwithoutcons562x; }
            set
            {
                if (_txtanyotherpropwithoutcons562x != null)
                {
                    _txtanyotherpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtanyotherpropwithoutcons562x = value;
                if (_txtanyotherpropwithoutcons562x != null)
                {
                    _txtanyotherpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        private TextBox _txtimmovpropinadeqcons562x;
        /// <summary>
        /// Same shared handler as the two boxes above.
        /// </summary>
        internal virtual TextBox txtimmovpropinadeqcons562x
        {
            get { return _txtimmovpropinadeqcons562x; }
            set
            {
                if (_txtimmovpropinadeqcons562x != null)
                {
                    _txtimmovpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtimmovpropinadeqcons562x = value;
                if (_txtimmovpropinadeqcons562x != null)
                {
                    _txtimmovpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        private TextBox _txtimmovpropwithoutcons562x;
        /// <summary>
        /// Same shared handler as the three boxes above.
        /// </summary>
        internal virtual TextBox txtimmovpropwithoutcons562x
        {
            get { return _txtimmovpropwithoutcons562x; }
            set
            {
                if (_txtimmovpropwithoutcons562x != null)
                {
                    _txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtimmovpropwithoutcons562x = value;
                if (_txtimmovpropwithoutcons562x != null)
                {
                    _txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        private TextBox _txtOSaggrtvaluewithoutcons562x;
        /// <summary>
        /// The box whose name the shared handler carries is also subscribed to it. If that handler
        /// ever assigns a different Text to this box, the assignment raises TextChanged and enters
        /// the handler again.
        /// </summary>
        internal virtual TextBox txtOSaggrtvaluewithoutcons562x
        {
            get { return _txtOSaggrtvaluewithoutcons562x; }
            set
            {
                if (_txtOSaggrtvaluewithoutcons562x != null)
                {
                    _txtOSaggrtvaluewithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtOSaggrtvaluewithoutcons562x = value;
                if (_txtOSaggrtvaluewithoutcons562x != null)
                {
                    _txtOSaggrtvaluewithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        internal virtual Label Label542 { get; set; }

        internal virtual Label Label545 { get; set; }

        internal virtual Label Label546 { get; set; }

        internal virtual Label Label547 { get; set; }

        internal virtual Label Label548 { get; set; }

        private TextBox _txtTot562x;
        /// <summary>
        /// Belongs to the txtDividendsIncome_TextChanged group, so typing in this box or setting
        /// its Text from code runs that handler.
        /// </summary>
        internal virtual TextBox txtTot562x
        {
            get { return _txtTot562x; }
            set
            {
                if (_txtTot562x != null)
                {
                    _txtTot562x.TextChanged -= txtDividendsIncome_TextChanged;
                }
                _txtTot562x = value;
                if (_txtTot562x != null)
                {
                    _txtTot562x.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label549 { get; set; }

        private TextBox _txtOSPassInc;
        /// <summary>
        /// First of five boxes, with txtOSotherinterest, txtOSTaxRefund, txtOSTermDeposit and
        /// txtOSbnksaving, that run txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual TextBox txtOSPassInc
        {
            get { return _txtOSPassInc; }
            set
            {
                if (_txtOSPassInc != null)
                {
                    _txtOSPassInc.TextChanged -= txtOSbnksaving_TextChanged;
                }
                _txtOSPassInc = value;
                if (_txtOSPassInc != null)
                {
                    _txtOSPassInc.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        internal virtual Label Label550 { get; set; }

        private TextBox _txtOSotherinterest;
        /// <summary>
        /// Shares txtOSbnksaving_TextChanged with the box above.
        /// </summary>
        internal virtual TextBox txtOSotherinterest
        {
            get { return _txtOSotherinterest; }
            set
            {
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged -= txtOSbnksaving_TextChanged;
                }
                _txtOSotherinterest = value;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private TextBox _txtOSTaxRefund;
        /// <summary>
        /// Shares txtOSbnksaving_TextChanged with the two boxes above.
        /// </summary>
        internal virtual TextBox txtOSTaxRefund
        {
            get { return _txtOSTaxRefund; }
            set
            {
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged -= txtOSbnksaving_TextChanged;
                }
                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private TextBox _txtOSTermDeposit;
        /// <summary>
        /// Shares txtOSbnksaving_TextChanged with the three boxes above.
        /// </summary>
        internal virtual TextBox txtOSTermDeposit
        {
            get { return _txtOSTermDeposit; }
            set
            {
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged -= txtOSbnksaving_TextChanged;
                }
                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private TextBox _txtOSbnksaving;
        /// <summary>
        /// The box whose name the shared handler carries; it joins the other four boxes that run
        /// txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual TextBox txtOSbnksaving
        {
            get { return _txtOSbnksaving; }
            set
            {
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged -= txtOSbnksaving_TextChanged;
                }
                _txtOSbnksaving = value;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        internal virtual Label Label551 { get; set; }

        internal virtual Label Label552 { get; set; }

        private TextBox _txtDividendsIncome;
        /// <summary>
        /// Subscribed to the handler named after it, together with txtOSOthers, txtTot562x,
        /// txtInterestIncome and txtRentalIncome.
        /// </summary>
        internal virtual TextBox txtDividendsIncome
        {
            get { return _txtDividendsIncome; }
            set
            {
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }
                _txtDividendsIncome = value;
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label553 { get; set; }

        private TextBox _txtInterestIncome;
        /// <summary>
        /// Shares txtDividendsIncome_TextChanged with txtDividendsIncome and the other boxes of
        /// that group.
        /// </summary>
        internal virtual TextBox txtInterestIncome
        {
            get { return _txtInterestIncome; }
            set
            {
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }
                _txtInterestIncome = value;
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        private TextBox _txtRentalIncome;
        /// <summary>
        /// Last box hooked to txtDividendsIncome_TextChanged, making five boxes in that group.
        /// </summary>
        internal virtual TextBox txtRentalIncome
        {
            get { return _txtRentalIncome; }
            set
            {
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }
                _txtRentalIncome = value;
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label554 { get; set; }

        internal virtual Label Label555 { get; set; }

        internal virtual Label Label562 { get; set; }

        private TextBox _txtDonationOther;
        /// <summary>
        /// The only box in this group routed to txtTotalContriFund_TextChanged; a handler named
        /// after another control runs when this box changes.
        /// </summary>
        internal virtual TextBox txtDonationOther
        {
            get { return _txtDonationOther; }
            set
            {
                if (_txtDonationOther != null)
                {
                    _txtDonationOther.TextChanged -= txtTotalContriFund_TextChanged;
                }
                _txtDonationOther = value;
                if (_txtDonationOther != null)
                {
                    _txtDonationOther.TextChanged += txtTotalContriFund_TextChanged;
                }
            }
        }

        /// <summary>
        /// Auto-property, so edits here raise no handler through this property.
        /// </summary>
        internal virtual TextBox txtWinningOnline115BBJ { get; set; }

        internal virtual Label Label866 { get; set; }

        /// <summary>
        /// Masked date box declared without event wiring; any checking of its text has to happen
        /// where it is read.
        /// </summary>
        internal virtual MaskedTextBox mskfrm10Date { get; set; }

        internal virtual Label Label868 { get; set; }

        private TextBox _txtExmpnotallowIT;
        /// <summary>
        /// Routed to txtIncomeChargeable11B_TextChanged, so a change in this box runs the handler
        /// named after another field.
        /// </summary>
        internal virtual TextBox txtExmpnotallowIT
        {
            get { return _txtExmpnotallowIT; }
            set
            {
                if (_txtExmpnotallowIT != null)
                {
                    _txtExmpnotallowIT.TextChanged -= txtIncomeChargeable11B_TextChanged;
                }
                _txtExmpnotallowIT = value;
                if (_txtExmpnotallowIT != null)
                {
                    _txtExmpnotallowIT.TextChanged += txtIncomeChargeable11B_TextChanged;
                }
            }
        }

        internal virtual Label Label870 { get; set; }

        internal virtual Label Label869 { get; set; }

        private TextBox _txtIncTaxAct;
        /// <summary>
        /// Routed to txtPartB34v_TextChanged; the same swap pattern keeps that handler on whichever
        /// box is stored here.
        /// </summary>
        internal virtual TextBox txtIncTaxAct
        {
            get { return _txtIncTaxAct; }
            set
            {
                if (_txtIncTaxAct != null)
                {
                    _txtIncTaxAct.TextChanged -= txtPartB34v_TextChanged;
                }
                _txtIncTaxAct = value;
                if (_txtIncTaxAct != null)
                {
                    _txtIncTaxAct.TextChanged += txtPartB34v_TextChanged;
                }
            }
        }

        internal virtual Label Label871 { get; set; }

        /// <summary>
        /// Combo box and the two check boxes below are plain auto-properties, so no selection or
        /// check events are wired through them here.
        /// </summary>
        internal virtual ComboBox cbofrm10 { get; set; }

        internal virtual CheckBox chkprintdate { get; set; }

        internal virtual CheckBox ChkuploadITR { get; set; }

        /// <summary>
        /// Unlike sprOS2 and sprOSOther, this grid has no backing field and no event wiring, so
        /// editing it raises no handler through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1 { get; set; }

        internal virtual Label Label511 { get; set; }

        private TextBox _txtschA_A1AaDifference;
        /// <summary>
        /// Routed to txtVolContribution_TextChanged; replacing the box through this setter moves
        /// that subscription to the new box.
        /// </summary>
        internal virtual TextBox txtschA_A1AaDifference
        {
            get { return _txtschA_A1AaDifference; }
            set
            {
                if (_txtschA_A1AaDifference != null)
                {
                    _txtschA_A1AaDifference.TextChanged -= txtVolContribution_TextChanged;
                }
                _txtschA_A1AaDifference = value;
                if (_txtschA_A1AaDifference != null)
                {
                    _txtschA_A1AaDifference.TextChanged += txtVolContribution_TextChanged;
                }
            }
        }
    }
}
