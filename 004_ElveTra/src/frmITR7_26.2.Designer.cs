using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        [AccessedThroughProperty("sprAuditDetails")]
        private FarPoint.Win.Spread.FpSpread _sprAuditDetails;

        internal virtual System.Windows.Forms.Label Label375 { get; set; }

        internal virtual System.Windows.Forms.Label Label377 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditDetails
        {
            get
            {
                return this._sprAuditDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEvent = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprAuditDetails_Advance);
                if (this._sprAuditDetails != null)
                {
                    this._sprAuditDetails.Advance -= advanceEvent;
                    this._sprAuditDetails.MouseDown -= new System.Windows.Forms.MouseEventHandler(this.sprAuditDetails_MouseDown);
                }
                this._sprAuditDetails = value;
                if (this._sprAuditDetails != null)
                {
                    this._sprAuditDetails.Advance += advanceEvent;
                    this._sprAuditDetails.MouseDown += new System.Windows.Forms.MouseEventHandler(this.sprAuditDetails_MouseDown);
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAuditDetails_Sheet1 { get; set; }
        internal virtual TabPage TabPage3 { get; set; }
        internal virtual TextBox txtBusinessIncome { get; set; }
        internal virtual Label Label178 { get; set; }
        internal virtual Label Label251 { get; set; }
        internal virtual Label Label250 { get; set; }
        internal virtual Label Label249 { get; set; }
        internal virtual Label Label142 { get; set; }
        internal virtual Label Label35 { get; set; }
        internal virtual TextBox txtSTGCAppRate { get; set; }
        internal virtual Label Label222 { get; set; }
        internal virtual TextBox txtSalIncome { get; set; }
        internal virtual Label Label36 { get; set; }
        internal virtual Label Label37 { get; set; }
        internal virtual Label Label44 { get; set; }
        internal virtual Label Label45 { get; set; }
        internal virtual TextBox txtSTCG30Per { get; set; }
        internal virtual TextBox txtTotalSTCG { get; set; }
        internal virtual TextBox txtLTCG15Per { get; set; }
        internal virtual TextBox txtLTCG20Per { get; set; }
        internal virtual TextBox txtLTCG { get; set; }
        internal virtual TextBox txtCGIncome { get; set; }
        internal virtual TextBox txtOtherIncome { get; set; }
        internal virtual Label Label41 { get; set; }
        internal virtual TextBox txtDeduction10A { get; set; }
        internal virtual TextBox txtDeductionChapVIA { get; set; }
        internal virtual TextBox txtDeductVIAII { get; set; }
        internal virtual TextBox txtDeductVIAI { get; set; }
        internal virtual Label Label248 { get; set; }
        internal virtual Label Label247 { get; set; }
        internal virtual Label Label246 { get; set; }
        internal virtual Label Label245 { get; set; }
        internal virtual TextBox txtTotal { get; set; }
        internal virtual TextBox txtLossesOfCrYear { get; set; }
        internal virtual Label Label38 { get; set; }
        internal virtual Label Label59 { get; set; }
        internal virtual Label Label46 { get; set; }
        internal virtual Label Label39 { get; set; }
        internal virtual Label Label40 { get; set; }
        internal virtual Label Label42 { get; set; }
        internal virtual TextBox txtAgriIncome { get; set; }
        internal virtual Label Label43 { get; set; }
        internal virtual TextBox txtSchSITotalIncome { get; set; }
        internal virtual TextBox txtBalanceTotalIncome { get; set; }
        internal virtual TextBox txtSTCG15Per { get; set; }
        internal virtual TextBox txtSplIncome { get; set; }
        internal virtual TextBox txtBfLossesSetOff { get; set; }
        internal virtual TextBox txtBalanceAftSetOff { get; set; }
        internal virtual TextBox txtLossesOfCurrentYear { get; set; }
        internal virtual TextBox txtTotalOtherSourceIncome { get; set; }
        internal virtual TextBox txtRaceHorseIncome { get; set; }
        internal virtual TextBox txtIncSplRate { get; set; }
        internal virtual Label Label52 { get; set; }
        internal virtual Label Label53 { get; set; }
        internal virtual Label Label54 { get; set; }
        internal virtual Label Label55 { get; set; }
        internal virtual Label Label56 { get; set; }
        internal virtual Label Label57 { get; set; }
        internal virtual Label Label58 { get; set; }
        internal virtual Label Label62 { get; set; }
        internal virtual Label Label63 { get; set; }
        internal virtual Label Label64 { get; set; }
        internal virtual Label Label87 { get; set; }
        internal virtual Label Label88 { get; set; }
        internal virtual Label Label89 { get; set; }
        internal virtual Label Label90 { get; set; }
        internal virtual Label Label91 { get; set; }
        internal virtual Label Label92 { get; set; }
        internal virtual Label Label93 { get; set; }
        internal virtual Label Label94 { get; set; }
        internal virtual Label Label95 { get; set; }
    }
}
