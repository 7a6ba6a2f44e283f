using Microsoft.VisualBasic.CompilerServices;
using System.Drawing.Drawing2D;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;

namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{
		private Label _Label374;

		internal virtual Label Label374
		{
			get
			{
				return this._Label374;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label374 = value;
			}
		}

		private Label _Label375;

		internal virtual Label Label375
		{
			get
			{
				return this._Label375;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label375 = value;
			}
		}

		private Label _Label377;

		internal virtual Label Label377
		{
			get
			{
				return this._Label377;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label377 = value;
			}
		}

		private FpSpread _sprAuditDetails;
		internal virtual FpSpread sprAuditDetails
		{
			get
			{
				return this._sprAuditDetails;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprAuditDetails_Advance);
				MouseEventHandler value3 = new MouseEventHandler(this.sprAuditDetails_MouseDown);
				if (this._sprAuditDetails != null)
				{
					this._sprAuditDetails.Advance -= value2;
					this._sprAuditDetails.MouseDown -= value3;
				}

				this._sprAuditDetails = value;
				if (this._sprAuditDetails != null)
				{
					this._sprAuditDetails.Advance += value2;
					this._sprAuditDetails.MouseDown += value3;
				}
			}
		}

		private SheetView _sprAuditDetails_Sheet1;

		internal virtual SheetView sprAuditDetails_Sheet1
		{
			get
			{
				return this._sprAuditDetails_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprAuditDetails_Sheet1 = value;
			}
		}

		private TabPage _TabPage3;

		internal virtual TabPage TabPage3
		{
			get
			{
				return this._TabPage3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage3 = value;
			}
		}

		private TextBox _txtBusinessIncome;

		internal virtual TextBox txtBusinessIncome
		{
			get
			{
				return this._txtBusinessIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtBusinessIncome = value;
			}
		}

		private Label _Label178;

		internal virtual Label Label178
		{
			get
			{
				return this._Label178;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label178 = value;
			}
		}

		private Label _Label251;

		internal virtual Label Label251
		{
			get
			{
				return this._Label251;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label251 = value;
			}
		}

		private Label _Label250;

		internal virtual Label Label250
		{
			get
			{
				return this._Label250;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label250 = value;
			}
		}

		private Label _Label249;

		internal virtual Label Label249
		{
			get
			{
				return this._Label249;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label249 = value;
			}
		}

		private Label _Label142;

		internal virtual Label Label142
		{
			get
			{
				return this._Label142;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label142 = value;
			}
		}

		private Label _Label35;

		internal virtual Label Label35
		{
			get
			{
				return this._Label35;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label35 = value;
			}
		}

		private TextBox _txtSTGCAppRate;

		internal virtual TextBox txtSTGCAppRate
		{
			get
			{
				return this._txtSTGCAppRate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSTGCAppRate = value;
			}
		}

		private Label _Label222;

		internal virtual Label Label222
		{
			get
			{
				return this._Label222;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label222 = value;
			}
		}

		private TextBox _txtSalIncome;

		internal virtual TextBox txtSalIncome
		{
			get
			{
				return this._txtSalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSalIncome = value;
			}
		}

		private Label _Label36;

		internal virtual Label Label36
		{
			get
			{
				return this._Label36;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label36 = value;
			}
		}

		private Label _Label37;

		internal virtual Label Label37
		{
			get
			{
				return this._Label37;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label37 = value;
			}
		}

		private Label _Label44;

		internal virtual Label Label44
		{
			get
			{
				return this._Label44;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label44 = value;
			}
		}

		private Label _Label45;

		internal virtual Label Label45
		{
			get
			{
				return this._Label45;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label45 = value;
			}
		}

		private TextBox _txtSTCG30Per;

		internal virtual TextBox txtSTCG30Per
		{
			get
			{
				return this._txtSTCG30Per;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSTCG30Per = value;
			}
		}

		private TextBox _txtTotalSTCG;

		internal virtual TextBox txtTotalSTCG
		{
			get
			{
				return this._txtTotalSTCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalSTCG = value;
			}
		}

		private TextBox _txtOtherIncome;
		internal virtual TextBox txtOtherIncome { get { return _txtOtherIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtOtherIncome = value; } }
		private Label _Label41;
		internal virtual Label Label41 { get { return _Label41; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label41 = value; } }
		private TextBox _txtDeduction10A;
		internal virtual TextBox txtDeduction10A { get { return _txtDeduction10A; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtDeduction10A = value; } }
		private TextBox _txtDeductionChapVIA;
		internal virtual TextBox txtDeductionChapVIA { get { return _txtDeductionChapVIA; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtDeductionChapVIA = value; } }
		private TextBox _txtDeductVIAII;
		internal virtual TextBox txtDeductVIAII { get { return _txtDeductVIAII; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtDeductVIAII = value; } }
		private TextBox _txtDeductVIAI;
		internal virtual TextBox txtDeductVIAI { get { return _txtDeductVIAI; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtDeductVIAI = value; } }
		private Label _Label248;
		internal virtual Label Label248 { get { return _Label248; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label248 = value; } }
		private Label _Label247;
		internal virtual Label Label247 { get { return _Label247; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label247 = value; } }
		private Label _Label246;
		internal virtual Label Label246 { get { return _Label246; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label246 = value; } }
		private Label _Label245;
		internal virtual Label Label245 { get { return _Label245; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label245 = value; } }
		private TextBox _txtTotal;
		internal virtual TextBox txtTotal { get { return _txtTotal; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTotal = value; } }
		private TextBox _txtLossesOfCrYear;
		internal virtual TextBox txtLossesOfCrYear { get { return _txtLossesOfCrYear; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtLossesOfCrYear = value; } }
		private Label _Label38;
		internal virtual Label Label38 { get { return _Label38; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label38 = value; } }
		private Label _Label59;
		internal virtual Label Label59 { get { return _Label59; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label59 = value; } }
		private Label _Label46;
		internal virtual Label Label46 { get { return _Label46; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label46 = value; } }
		private Label _Label39;
		internal virtual Label Label39 { get { return _Label39; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label39 = value; } }
		private Label _Label40;
		internal virtual Label Label40 { get { return _Label40; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label40 = value; } }
		private Label _Label42;
		internal virtual Label Label42 { get { return _Label42; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label42 = value; } }
		private TextBox _txtAgriIncome;
		internal virtual TextBox txtAgriIncome { get { return _txtAgriIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtAgriIncome = value; } }
		private Label _Label43;
		internal virtual Label Label43 { get { return _Label43; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label43 = value; } }
		private TextBox _txtSchSITotalIncome;
		internal virtual TextBox txtSchSITotalIncome { get { return _txtSchSITotalIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtSchSITotalIncome = value; } }
		private TextBox _txtBalanceTotalIncome;
		internal virtual TextBox txtBalanceTotalIncome { get { return _txtBalanceTotalIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtBalanceTotalIncome = value; } }
		private TextBox _txtSTCG15Per;
		internal virtual TextBox txtSTCG15Per { get { return _txtSTCG15Per; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtSTCG15Per = value; } }
		private TextBox _txtLTCG15Per;
		internal virtual TextBox txtLTCG15Per { get { return _txtLTCG15Per; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtLTCG15Per = value; } }
		private TextBox _txtLTCG20Per;
		internal virtual TextBox txtLTCG20Per { get { return _txtLTCG20Per; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtLTCG20Per = value; } }
		private TextBox _txtLTCG;
		internal virtual TextBox txtLTCG { get { return _txtLTCG; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtLTCG = value; } }
		private TextBox _txtCGIncome;
		internal virtual TextBox txtCGIncome { get { return _txtCGIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtCGIncome = value; } }
		private TextBox _txtSplIncome;
		internal virtual TextBox txtSplIncome { get { return _txtSplIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtSplIncome = value; } }
		private TextBox _txtBfLossesSetOff;
		internal virtual TextBox txtBfLossesSetOff { get { return _txtBfLossesSetOff; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtBfLossesSetOff = value; } }
		private TextBox _txtBalanceAftSetOff;
		internal virtual TextBox txtBalanceAftSetOff { get { return _txtBalanceAftSetOff; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtBalanceAftSetOff = value; } }
		private TextBox _txtLossesOfCurrentYear;
		internal virtual TextBox txtLossesOfCurrentYear { get { return _txtLossesOfCurrentYear; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtLossesOfCurrentYear = value; } }
		private TextBox _txtTotalOtherSourceIncome;
		internal virtual TextBox txtTotalOtherSourceIncome { get { return _txtTotalOtherSourceIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTotalOtherSourceIncome = value; } }
		private TextBox _txtRaceHorseIncome;
		internal virtual TextBox txtRaceHorseIncome { get { return _txtRaceHorseIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtRaceHorseIncome = value; } }
		private TextBox _txtIncSplRate;
		internal virtual TextBox txtIncSplRate { get { return _txtIncSplRate; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtIncSplRate = value; } }
		private Label _Label52;
		internal virtual Label Label52 { get { return _Label52; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label52 = value; } }
		private Label _Label53;
		internal virtual Label Label53 { get { return _Label53; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label53 = value; } }
		private Label _Label54;
		internal virtual Label Label54 { get { return _Label54; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label54 = value; } }
		private Label _Label55;
		internal virtual Label Label55 { get { return _Label55; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label55 = value; } }
		private Label _Label56;
		internal virtual Label Label56 { get { return _Label56; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label56 = value; } }
		private Label _Label57;
		internal virtual Label Label57 { get { return _Label57; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label57 = value; } }
		private Label _Label58;
		internal virtual Label Label58 { get { return _Label58; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label58 = value; } }
		private Label _Label62;
		internal virtual Label Label62 { get { return _Label62; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label62 = value; } }
		private Label _Label63;
		internal virtual Label Label63 { get { return _Label63; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label63 = value; } }
		private Label _Label64;
		internal virtual Label Label64 { get { return _Label64; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label64 = value; } }
		private Label _Label87;
		internal virtual Label Label87 { get { return _Label87; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label87 = value; } }
		private Label _Label88;
		internal virtual Label Label88 { get { return _Label88; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label88 = value; } }
		private Label _Label89;
		internal virtual Label Label89 { get { return _Label89; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label89 = value; } }
		private Label _Label90;
		internal virtual Label Label90 { get { return _Label90; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label90 = value; } }
		private Label _Label91;
		internal virtual Label Label91 { get { return _Label91; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label91 = value; } }
		private Label _Label92;
		internal virtual Label Label92 { get { return _Label92; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label92 = value; } }
		private Label _Label93;
		internal virtual Label Label93 { get { return _Label93; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label93 = value; } }
		private Label _Label94;
		internal virtual Label Label94 { get { return _Label94; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label94 = value; } }
	}
}
