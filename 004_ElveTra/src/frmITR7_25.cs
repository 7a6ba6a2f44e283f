/*
 * Declares part of a form that holds a spreadsheet grid, a sheet view, a tab page, and many labels
 * and text boxes whose names refer to income, capital gains, deductions and losses. Only the grid
 * is wrapped in a property, and its setter moves the Advance and MouseDown handlers from the old
 * grid to the new one. All the other controls are plain fields with no event wiring in this part
 * of the class.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Backing store for the grid. Assign through sprAuditDetails rather than here, or the
        /// event handlers will not follow the new grid.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprAuditDetails;

        internal Label Label374;
        internal Label Label375;
        internal Label Label377;

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditDetails
        {
            get
            {
                return _sprAuditDetails;
            }

            // Synchronized locks on the form instance, so two assignments cannot interleave their
            // detach and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Unhooks the outgoing grid first, so it stops calling into this form after it is
                // replaced.
                if (_sprAuditDetails != null)
                {
                    _sprAuditDetails.Advance -= sprAuditDetails_Advance;
                    _sprAuditDetails.MouseDown -= sprAuditDetails_MouseDown;
                }

                _sprAuditDetails = value;

                // Assigning null leaves no handlers attached. Reassigning the same grid detaches
                // and then reattaches, which avoids a double subscription.
                if (_sprAuditDetails != null)
                {
                    _sprAuditDetails.Advance += sprAuditDetails_Advance;
                    _sprAuditDetails.MouseDown += sprAuditDetails_MouseDown;
                }
            }
        }

        internal FarPoint.Win.Spread.SheetView sprAuditDetails_Sheet1;
        internal TabPage TabPage3;
        /// <summary>
        /// Text box fields for the figures follow. They have no handlers or wrapping property here,
        /// so they can be replaced directly.
        /// </summary>
        internal TextBox txtBusinessIncome;
        internal Label Label178;
        internal Label Label251;
        internal Label Label250;
        internal Label Label249;
        internal Label Label142;
        internal Label Label35;
        internal TextBox txtSTGCAppRate;
        internal Label Label222;
        internal TextBox txtSalIncome;
        internal Label Label36;
        internal Label Label37;
        internal Label Label44;
        internal Label Label45;
        internal TextBox txtSTCG30Per;
        internal TextBox txtTotalSTCG;
        internal TextBox txtLTCG15Per;
        internal TextBox txtLTCG20Per;
        internal TextBox txtLTCG;
        internal TextBox txtCGIncome;
        internal TextBox txtOtherIncome;
        internal Label Label41;
        internal TextBox txtDeduction10A;
        internal TextBox txtDeductionChapVIA;
        internal TextBox txtDeductVIAII;
        internal TextBox txtDeductVIAI;
        internal Label Label248;
        internal Label Label247;
        internal Label Label246;
        internal Label Label245;
        internal TextBox txtTotal;
        internal TextBox txtLossesOfCrYear;
        internal Label Label38;
        internal Label Label59;
        internal Label Label46;
        internal Label Label39;
        internal Label Label40;
        internal Label Label42;
        internal TextBox txtAgriIncome;
        internal Label Label43;
        internal TextBox txtSchSITotalIncome;
        internal TextBox txtBalanceTotalIncome;
        internal TextBox txtSTCG15Per;
        internal TextBox txtSplIncome;
        internal TextBox txtBfLossesSetOff;
        internal TextBox txtBalanceAftSetOff;
        internal TextBox txtLossesOfCurrentYear;
        internal TextBox txtTotalOtherSourceIncome;
        internal TextBox txtRaceHorseIncome;
        internal TextBox txtIncSplRate;
        /// <summary>
        /// Plain label fields, unwired like the text boxes above.
        /// </summary>
        internal Label Label52;
        internal Label Label53;
        internal Label Label54;
        internal Label Label55;
        internal Label Label56;
        internal Label Label57;
        internal Label Label58;
        internal Label Label62;
        internal Label Label63;
        internal Label Label64;
        internal Label Label87;
        internal Label Label88;
        internal Label Label89;
        internal Label Label90;
        internal Label Label91;
        internal Label Label92;
        internal Label Label93;
        internal Label Label94;
    }
}
