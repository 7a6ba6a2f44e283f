/*
 * Declares part of a Windows Forms form: the controls it holds, each exposed as an internal
 * virtual property, including many text boxes and labels, a tab page and a FarPoint Spread grid
 * with its sheet. Most of these are plain auto-properties that only store a control reference. The
 * grid property alone has a backing field and a setter that moves its Advance and MouseDown
 * subscriptions from the old grid to the new one. Whatever code assigns sprAuditDetails gets the
 * handler wiring without extra calls, and a replaced grid no longer raises events into this form.
 */
namespace ElveTra
{
    partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing store for sprAuditDetails. Code that writes this field directly skips the
        /// setter's event wiring, so assign through the property.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprAuditDetails;

        internal virtual System.Windows.Forms.Label Label374 { get; set; }
        internal virtual System.Windows.Forms.Label Label375 { get; set; }
        internal virtual System.Windows.Forms.Label Label377 { get; set; }

        /// <summary>
        /// Assigning this property keeps exactly one subscription to the two handlers on the
        /// current grid. Assigning the same instance again unhooks and rehooks it, so each handler
        /// still runs once per event. Assigning null leaves no grid hooked.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprAuditDetails
        {
            get
            {
                return _sprAuditDetails;
            }
            set
            {
                // Unhooks the previous grid first, so a grid taken off the form stops calling
                // sprAuditDetails_Advance and sprAuditDetails_MouseDown. The null check covers the
                // first assignment, when nothing is hooked yet.
                if (_sprAuditDetails != null)
                {
                    _sprAuditDetails.Advance -= sprAuditDetails_Advance;
                    _sprAuditDetails.MouseDown -= sprAuditDetails_MouseDown;
                }
                _sprAuditDetails = value;
                // Hooks only a non-null value. After a null assignment the getter returns null and
                // nothing is subscribed until another grid is set.
                if (_sprAuditDetails != null)
                {
                    _sprAuditDetails.Advance += sprAuditDetails_Advance;
                    _sprAuditDetails.MouseDown += sprAuditDetails_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain auto-property with no wiring of its own. It holds a sheet reference separately
        /// from the grid, so nothing here ties it to the sheet the grid currently shows.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprAuditDetails_Sheet1 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage3 { get; set; }
        /// <summary>
        /// Like every member below, this is an auto-property with no event subscription in this
        /// class, so setting it swaps the control reference and adds no handlers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtBusinessIncome { get; set; }
        internal virtual System.Windows.Forms.Label Label178 { get; set; }
        internal virtual System.Windows.Forms.Label Label251 { get; set; }
        internal virtual System.Windows.Forms.Label Label250 { get; set; }
        internal virtual System.Windows.Forms.Label Label249 { get; set; }
        internal virtual System.Windows.Forms.Label Label142 { get; set; }
        internal virtual System.Windows.Forms.Label Label35 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSTGCAppRate { get; set; }
        internal virtual System.Windows.Forms.Label Label222 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSalIncome { get; set; }
        internal virtual System.Windows.Forms.Label Label36 { get; set; }
        internal virtual System.Windows.Forms.Label Label37 { get; set; }
        internal virtual System.Windows.Forms.Label Label44 { get; set; }
        internal virtual System.Windows.Forms.Label Label45 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSTCG30Per { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalSTCG { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCG15Per { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCG20Per { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCG { get; set; }
        internal virtual System.Windows.Forms.TextBox txtCGIncome { get; set; }
        /// <summary>
        /// The txt properties hold TextBox instances. This declaration does not show whether their
        /// contents are read or written.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOtherIncome { get; set; }
        internal virtual System.Windows.Forms.Label Label41 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDeduction10A { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDeductVIAII { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDeductVIAI { get; set; }
        internal virtual System.Windows.Forms.Label Label248 { get; set; }
        internal virtual System.Windows.Forms.Label Label247 { get; set; }
        internal virtual System.Windows.Forms.Label Label246 { get; set; }
        internal virtual System.Windows.Forms.Label Label245 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotal { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear { get; set; }
        internal virtual System.Windows.Forms.Label Label38 { get; set; }
        internal virtual System.Windows.Forms.Label Label59 { get; set; }
        internal virtual System.Windows.Forms.Label Label46 { get; set; }
        internal virtual System.Windows.Forms.Label Label39 { get; set; }
        internal virtual System.Windows.Forms.Label Label40 { get; set; }
        internal virtual System.Windows.Forms.Label Label42 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAgriIncome { get; set; }
        internal virtual System.Windows.Forms.Label Label43 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSTCG15Per { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSplIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff { get; set; }
        internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtIncSplRate { get; set; }
        internal virtual System.Windows.Forms.Label Label52 { get; set; }
        internal virtual System.Windows.Forms.Label Label53 { get; set; }
        internal virtual System.Windows.Forms.Label Label54 { get; set; }
        internal virtual System.Windows.Forms.Label Label55 { get; set; }
        internal virtual System.Windows.Forms.Label Label56 { get; set; }
        internal virtual System.Windows.Forms.Label Label57 { get; set; }
        internal virtual System.Windows.Forms.Label Label58 { get; set; }
        internal virtual System.Windows.Forms.Label Label62 { get; set; }
        internal virtual System.Windows.Forms.Label Label63 { get; set; }
        internal virtual System.Windows.Forms.Label Label64 { get; set; }
        internal virtual System.Windows.Forms.Label Label87 { get; set; }
        internal virtual System.Windows.Forms.Label Label88 { get; set; }
        internal virtual System.Windows.Forms.Label Label89 { get; set; }
        internal virtual System.Windows.Forms.Label Label90 { get; set; }
        internal virtual System.Windows.Forms.Label Label91 { get; set; }
        internal virtual System.Windows.Forms.Label Label92 { get; set; }
        internal virtual System.Windows.Forms.Label Label93 { get; set; }
        /// <summary>
        /// Being internal and virtual, these properties can be overridden by a derived class within
        /// the same assembly, so a property read there may return a control other than the one
        /// stored here.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label94 { get; set; }
    }
}
