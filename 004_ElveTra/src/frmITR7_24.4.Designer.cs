using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Label _Label374;

		internal virtual System.Windows.Forms.Label Label374
		{
			get
			{
				return _Label374;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label374 = value;
			}
		}
		private System.Windows.Forms.Label _Label375;

		internal virtual System.Windows.Forms.Label Label375
		{
			get
			{
				return _Label375;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label375 = value;
			}
		}
		private System.Windows.Forms.Label _Label377;

		internal virtual System.Windows.Forms.Label Label377
		{
			get
			{
				return _Label377;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label377 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprAuditDetails;

		internal virtual FarPoint.Win.Spread.FpSpread sprAuditDetails
		{
			get
			{
				return _sprAuditDetails;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprAuditDetails_Advance;
				System.Windows.Forms.MouseEventHandler MouseEventHandler = sprAuditDetails_MouseDown;
				if (_sprAuditDetails != null)
				{
					_sprAuditDetails.Advance -= AdvanceEventHandler;
					((System.Windows.Forms.Control)_sprAuditDetails).MouseDown -= MouseEventHandler;
				}

				_sprAuditDetails = value;
				if (_sprAuditDetails != null)
				{
					_sprAuditDetails.Advance += AdvanceEventHandler;
					((System.Windows.Forms.Control)_sprAuditDetails).MouseDown += MouseEventHandler;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprAuditDetails_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprAuditDetails_Sheet1
		{
			get
			{
				return _sprAuditDetails_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprAuditDetails_Sheet1 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage3;

		internal virtual System.Windows.Forms.TabPage TabPage3
		{
			get
			{
				return _TabPage3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage3 = value;
			}
		}


		private System.Windows.Forms.TextBox _txtBusinessIncome;

		internal virtual System.Windows.Forms.TextBox txtBusinessIncome
		{
			get
			{
				return _txtBusinessIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtBusinessIncome = value;
			}
		}
		private System.Windows.Forms.Label _Label178;

		internal virtual System.Windows.Forms.Label Label178
		{
			get
			{
				return _Label178;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label178 = value;
			}
		}
		private System.Windows.Forms.Label _Label251;

		internal virtual System.Windows.Forms.Label Label251
		{
			get
			{
				return _Label251;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label251 = value;
			}
		}
		private System.Windows.Forms.Label _Label250;

		internal virtual System.Windows.Forms.Label Label250
		{
			get
			{
				return _Label250;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label250 = value;
			}
		}
		private System.Windows.Forms.Label _Label249;

		internal virtual System.Windows.Forms.Label Label249
		{
			get
			{
				return _Label249;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label249 = value;
			}
		}
		private System.Windows.Forms.Label _Label142;

		internal virtual System.Windows.Forms.Label Label142
		{
			get
			{
				return _Label142;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label142 = value;
			}
		}
		private System.Windows.Forms.Label _Label35;

		internal virtual System.Windows.Forms.Label Label35
		{
			get
			{
				return _Label35;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label35 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSTGCAppRate;

		internal virtual System.Windows.Forms.TextBox txtSTGCAppRate
		{
			get
			{
				return _txtSTGCAppRate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTGCAppRate = value;
			}
		}
		private System.Windows.Forms.Label _Label222;

		internal virtual System.Windows.Forms.Label Label222
		{
			get
			{
				return _Label222;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label222 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtSalIncome;

		internal virtual System.Windows.Forms.TextBox txtSalIncome
		{
			get
			{
				return _txtSalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSalIncome = value;
			}
		}
		private System.Windows.Forms.Label _Label36;

		internal virtual System.Windows.Forms.Label Label36
		{
			get
			{
				return _Label36;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label36 = value;
			}
		}
		private System.Windows.Forms.Label _Label37;

		internal virtual System.Windows.Forms.Label Label37
		{
			get
			{
				return _Label37;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}
		private System.Windows.Forms.Label _Label44;

		internal virtual System.Windows.Forms.Label Label44
		{
			get
			{
				return _Label44;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label44 = value;
			}
		}
		private System.Windows.Forms.Label _Label45;

		internal virtual System.Windows.Forms.Label Label45
		{
			get
			{
				return _Label45;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label45 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtSTCG30Per;

		internal virtual System.Windows.Forms.TextBox txtSTCG30Per
		{
			get
			{
				return _txtSTCG30Per;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTCG30Per = value;
			}
		}
		private System.Windows.Forms.TextBox _txtTotalSTCG;

		internal virtual System.Windows.Forms.TextBox txtTotalSTCG
		{
			get
			{
				return _txtTotalSTCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalSTCG = value;
			}
		}
		private System.Windows.Forms.TextBox _txtLTCG15Per;

		internal virtual System.Windows.Forms.TextBox txtLTCG15Per
		{
			get
			{
				return _txtLTCG15Per;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCG15Per = value;
			}
		}
		private System.Windows.Forms.TextBox _txtLTCG20Per;

		internal virtual System.Windows.Forms.TextBox txtLTCG20Per
		{
			get
			{
				return _txtLTCG20Per;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCG20Per = value;
			}
		}
		private System.Windows.Forms.TextBox _txtLTCG;

		internal virtual System.Windows.Forms.TextBox txtLTCG
		{
			get
			{
				return _txtLTCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCG = value;
			}
		}
		private System.Windows.Forms.TextBox _txtCGIncome;

		internal virtual System.Windows.Forms.TextBox txtCGIncome
		{
			get
			{
				return _txtCGIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCGIncome = value;
			}
		}
		private System.Windows.Forms.TextBox _txtOtherIncome;

		internal virtual System.Windows.Forms.TextBox txtOtherIncome
		{
			get
			{
				return _txtOtherIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtOtherIncome = value;
			}
		}
		private System.Windows.Forms.Label _Label41;

		internal virtual System.Windows.Forms.Label Label41
		{
			get
			{
				return _Label41;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label41 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtDeduction10A;

		internal virtual System.Windows.Forms.TextBox txtDeduction10A
		{
			get
			{
				return _txtDeduction10A;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDeduction10A = value;
			}
		}
		private System.Windows.Forms.TextBox _txtDeductionChapVIA;

		internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
		{
			get
			{
				return _txtDeductionChapVIA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductionChapVIA = value;
			}
		}
		private System.Windows.Forms.TextBox _txtDeductVIAII;

		internal virtual System.Windows.Forms.TextBox txtDeductVIAII
		{
			get
			{
				return _txtDeductVIAII;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductVIAII = value;
			}
		}
		private System.Windows.Forms.TextBox _txtDeductVIAI;

		internal virtual System.Windows.Forms.TextBox txtDeductVIAI
		{
			get
			{
				return _txtDeductVIAI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductVIAI = value;
			}
		}
		private System.Windows.Forms.Label _Label248;

		internal virtual System.Windows.Forms.Label Label248
		{
			get
			{
				return _Label248;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label248 = value;
			}
		}
		private System.Windows.Forms.Label _Label247;

		internal virtual System.Windows.Forms.Label Label247
		{
			get
			{
				return _Label247;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label247 = value;
			}
		}
		private System.Windows.Forms.Label _Label246;

		internal virtual System.Windows.Forms.Label Label246
		{
			get
			{
				return _Label246;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label246 = value;
			}
		}
		private System.Windows.Forms.Label _Label245;

		internal virtual System.Windows.Forms.Label Label245
		{
			get
			{
				return _Label245;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label245 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtTotal;

		internal virtual System.Windows.Forms.TextBox txtTotal
		{
			get
			{
				return _txtTotal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotal = value;
			}
		}
		private System.Windows.Forms.TextBox _txtLossesOfCrYear;

		internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
		{
			get
			{
				return _txtLossesOfCrYear;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLossesOfCrYear = value;
			}
		}
		private System.Windows.Forms.Label _Label38;

		internal virtual System.Windows.Forms.Label Label38
		{
			get
			{
				return _Label38;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label38 = value;
			}
		}
		private System.Windows.Forms.Label _Label59;

		internal virtual System.Windows.Forms.Label Label59
		{
			get
			{
				return _Label59;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label59 = value;
			}
		}
		private System.Windows.Forms.Label _Label46;

		internal virtual System.Windows.Forms.Label Label46
		{
			get
			{
				return _Label46;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label46 = value;
			}
		}
		private System.Windows.Forms.Label _Label39;

		internal virtual System.Windows.Forms.Label Label39
		{
			get
			{
				return _Label39;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}
		private System.Windows.Forms.Label _Label40;

		internal virtual System.Windows.Forms.Label Label40
		{
			get
			{
				return _Label40;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label40 = value;
			}
		}
		private System.Windows.Forms.Label _Label42;

		internal virtual System.Windows.Forms.Label Label42
		{
			get
			{
				return _Label42;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label42 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtAgriIncome;

		internal virtual System.Windows.Forms.TextBox txtAgriIncome
		{
			get
			{
				return _txtAgriIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAgriIncome = value;
			}
		}
		private System.Windows.Forms.Label _Label43;

		internal virtual System.Windows.Forms.Label Label43
		{
			get
			{
				return _Label43;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label43 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtSchSITotalIncome;

		internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome
		{
			get
			{
				return _txtSchSITotalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchSITotalIncome = value;
			}
		}
		private System.Windows.Forms.TextBox _txtBalanceTotalIncome;

		internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
		{
			get
			{
				return _txtBalanceTotalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtBalanceTotalIncome = value;
			}
		}
		private System.Windows.Forms.TextBox _txtSTCG15Per;

		internal virtual System.Windows.Forms.TextBox txtSTCG15Per
		{
			get
			{
				return _txtSTCG15Per;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTCG15Per = value;
			}
		}
		private System.Windows.Forms.TextBox _txtSplIncome;

		internal virtual System.Windows.Forms.TextBox txtSplIncome
		{
			get
			{
				return _txtSplIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSplIncome = value;
			}
		}
		private System.Windows.Forms.TextBox _txtBfLossesSetOff;

		internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
		{
			get
			{
				return _txtBfLossesSetOff;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtBfLossesSetOff = value;
			}
		}
		private System.Windows.Forms.TextBox _txtBalanceAftSetOff;

		internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
		{
			get
			{
				return _txtBalanceAftSetOff;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtBalanceAftSetOff = value;
			}
		}
		private System.Windows.Forms.TextBox _txtLossesOfCurrentYear;

		internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
		{
			get
			{
				return _txtLossesOfCurrentYear;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLossesOfCurrentYear = value;
			}
		}
		private System.Windows.Forms.TextBox _txtTotalOtherSourceIncome;

		internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
		{
			get
			{
				return _txtTotalOtherSourceIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalOtherSourceIncome = value;
			}
		}

		private System.Windows.Forms.TextBox _txtRaceHorseIncome;

		internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome
		{
			get
			{
				return _txtRaceHorseIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtRaceHorseIncome = value;
			}
		}
		private System.Windows.Forms.TextBox _txtIncSplRate;

		internal virtual System.Windows.Forms.TextBox txtIncSplRate
		{
			get
			{
				return _txtIncSplRate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIncSplRate = value;
			}
		}
		private System.Windows.Forms.Label _Label52;

		internal virtual System.Windows.Forms.Label Label52
		{
			get
			{
				return _Label52;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label52 = value;
			}
		}
		private System.Windows.Forms.Label _Label53;

		internal virtual System.Windows.Forms.Label Label53
		{
			get
			{
				return _Label53;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label53 = value;
			}
		}
		private System.Windows.Forms.Label _Label54;

		internal virtual System.Windows.Forms.Label Label54
		{
			get
			{
				return _Label54;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label54 = value;
			}
		}
		private System.Windows.Forms.Label _Label55;

		internal virtual System.Windows.Forms.Label Label55
		{
			get
			{
				return _Label55;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label55 = value;
			}
		}
		private System.Windows.Forms.Label _Label56;

		internal virtual System.Windows.Forms.Label Label56
		{
			get
			{
				return _Label56;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label56 = value;
			}
		}
		private System.Windows.Forms.Label _Label57;

		internal virtual System.Windows.Forms.Label Label57
		{
			get
			{
				return _Label57;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label57 = value;
			}
		}
		private System.Windows.Forms.Label _Label58;

		internal virtual System.Windows.Forms.Label Label58
		{
			get
			{
				return _Label58;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label58 = value;
			}
		}
		private System.Windows.Forms.Label _Label62;

		internal virtual System.Windows.Forms.Label Label62
		{
			get
			{
				return _Label62;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label62 = value;
			}
		}
		private System.Windows.Forms.Label _Label63;

		internal virtual System.Windows.Forms.Label Label63
		{
			get
			{
				return _Label63;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label63 = value;
			}
		}
		private System.Windows.Forms.Label _Label64;

		internal virtual System.Windows.Forms.Label Label64
		{
			get
			{
				return _Label64;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label64 = value;
			}
		}
		private System.Windows.Forms.Label _Label87;

		internal virtual System.Windows.Forms.Label Label87
		{
			get
			{
				return _Label87;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label87 = value;
			}
		}
		private System.Windows.Forms.Label _Label88;

		internal virtual System.Windows.Forms.Label Label88
		{
			get
			{
				return _Label88;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label88 = value;
			}
		}
		private System.Windows.Forms.Label _Label89;

		internal virtual System.Windows.Forms.Label Label89
		{
			get
			{
				return _Label89;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label89 = value;
			}
		}
		private System.Windows.Forms.Label _Label90;

		internal virtual System.Windows.Forms.Label Label90
		{
			get
			{
				return _Label90;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label90 = value;
			}
		}
		private System.Windows.Forms.Label _Label91;

		internal virtual System.Windows.Forms.Label Label91
		{
			get
			{
				return _Label91;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label91 = value;
			}
		}
		private System.Windows.Forms.Label _Label92;

		internal virtual System.Windows.Forms.Label Label92
		{
			get
			{
				return _Label92;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label92 = value;
			}
		}
		private System.Windows.Forms.Label _Label93;

		internal virtual System.Windows.Forms.Label Label93
		{
			get
			{
				return _Label93;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label93 = value;
			}
		}
		private System.Windows.Forms.Label _Label94;

		internal virtual System.Windows.Forms.Label Label94
		{
			get
			{
				return _Label94;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label94 = value;
			}
		}
	}
}
