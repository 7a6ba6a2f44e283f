using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		#region "Label410"

		private System.Windows.Forms.Label _Label410;
		internal virtual System.Windows.Forms.Label Label410
		{
			get
			{
				return _Label410;
			}
			set
			{
				_Label410 = value;
			}
		}

		#endregion

		#region "txtOthDonationA"

		private System.Windows.Forms.TextBox _txtOthDonationA;
		internal virtual System.Windows.Forms.TextBox txtOthDonationA
		{
			get
			{
				return _txtOthDonationA;
			}
			set
			{
				if (_txtOthDonationA != null)
				{
					_txtOthDonationA.TextChanged -= txtOthDonationa_TextChanged;
				}

				_txtOthDonationA = value;
				if (_txtOthDonationA != null)
				{
					_txtOthDonationA.TextChanged += txtOthDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtCashDonationA"

		private System.Windows.Forms.TextBox _txtCashDonationA;
		internal virtual System.Windows.Forms.TextBox txtCashDonationA
		{
			get
			{
				return _txtCashDonationA;
			}
			set
			{
				if (_txtCashDonationA != null)
				{
					_txtCashDonationA.TextChanged -= txtCashDonationA_TextChanged;
				}

				_txtCashDonationA = value;
				if (_txtCashDonationA != null)
				{
					_txtCashDonationA.TextChanged += txtCashDonationA_TextChanged;
				}
			}
		}

		#endregion

		#region "txtELgAmtDonationA"

		private System.Windows.Forms.TextBox _txtELgAmtDonationA;
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA
		{
			get
			{
				return _txtELgAmtDonationA;
			}
			set
			{
				if (_txtELgAmtDonationA != null)
				{
					_txtELgAmtDonationA.TextChanged -= txtELgAmtDonationa_TextChanged;
				}

				_txtELgAmtDonationA = value;
				if (_txtELgAmtDonationA != null)
				{
					_txtELgAmtDonationA.TextChanged += txtELgAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtAmtDonationA"

		private System.Windows.Forms.TextBox _txtAmtDonationA;
		internal virtual System.Windows.Forms.TextBox txtAmtDonationA
		{
			get
			{
				return _txtAmtDonationA;
			}
			set
			{
				if (_txtAmtDonationA != null)
				{
					_txtAmtDonationA.TextChanged -= txtAmtDonationa_TextChanged;
				}

				_txtAmtDonationA = value;
				if (_txtAmtDonationA != null)
				{
					_txtAmtDonationA.TextChanged += txtAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtCashDonationB"

		private System.Windows.Forms.TextBox _txtCashDonationB;
		internal virtual System.Windows.Forms.TextBox txtCashDonationB
		{
			get
			{
				return _txtCashDonationB;
			}
			set
			{
				if (_txtCashDonationB != null)
				{
					_txtCashDonationB.TextChanged -= txtCashDonationA_TextChanged;
				}

				_txtCashDonationB = value;
				if (_txtCashDonationB != null)
				{
					_txtCashDonationB.TextChanged += txtCashDonationA_TextChanged;
				}
			}
		}

		#endregion

		#region "txtOthDonationB"

		private System.Windows.Forms.TextBox _txtOthDonationB;
		internal virtual System.Windows.Forms.TextBox txtOthDonationB
		{
			get
			{
				return _txtOthDonationB;
			}
			set
			{
				if (_txtOthDonationB != null)
				{
					_txtOthDonationB.TextChanged -= txtOthDonationa_TextChanged;
				}

				_txtOthDonationB = value;
				if (_txtOthDonationB != null)
				{
					_txtOthDonationB.TextChanged += txtOthDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtELgAmtDonationB"

		private System.Windows.Forms.TextBox _txtELgAmtDonationB;
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB
		{
			get
			{
				return _txtELgAmtDonationB;
			}
			set
			{
				if (_txtELgAmtDonationB != null)
				{
					_txtELgAmtDonationB.TextChanged -= txtELgAmtDonationa_TextChanged;
				}

				_txtELgAmtDonationB = value;
				if (_txtELgAmtDonationB != null)
				{
					_txtELgAmtDonationB.TextChanged += txtELgAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtAmtDonationB"

		private System.Windows.Forms.TextBox _txtAmtDonationB;
		internal virtual System.Windows.Forms.TextBox txtAmtDonationB
		{
			get
			{
				return _txtAmtDonationB;
			}
			set
			{
				if (_txtAmtDonationB != null)
				{
					_txtAmtDonationB.TextChanged -= txtAmtDonationa_TextChanged;
				}

				_txtAmtDonationB = value;
				if (_txtAmtDonationB != null)
				{
					_txtAmtDonationB.TextChanged += txtAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtOthDonationC"

		private System.Windows.Forms.TextBox _txtOthDonationC;
		internal virtual System.Windows.Forms.TextBox txtOthDonationC
		{
			get
			{
				return _txtOthDonationC;
			}
			set
			{
				if (_txtOthDonationC != null)
				{
					_txtOthDonationC.TextChanged -= txtOthDonationa_TextChanged;
				}

				_txtOthDonationC = value;
				if (_txtOthDonationC != null)
				{
					_txtOthDonationC.TextChanged += txtOthDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtCashDonationC"

		private System.Windows.Forms.TextBox _txtCashDonationC;
		internal virtual System.Windows.Forms.TextBox txtCashDonationC
		{
			get
			{
				return _txtCashDonationC;
			}
			set
			{
				if (_txtCashDonationC != null)
				{
					_txtCashDonationC.TextChanged -= txtCashDonationA_TextChanged;
				}

				_txtCashDonationC = value;
				if (_txtCashDonationC != null)
				{
					_txtCashDonationC.TextChanged += txtCashDonationA_TextChanged;
				}
			}
		}

		#endregion

		#region "txtELgAmtDonationC"

		private System.Windows.Forms.TextBox _txtELgAmtDonationC;
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC
		{
			get
			{
				return _txtELgAmtDonationC;
			}
			set
			{
				if (_txtELgAmtDonationC != null)
				{
					_txtELgAmtDonationC.TextChanged -= txtELgAmtDonationa_TextChanged;
				}

				_txtELgAmtDonationC = value;
				if (_txtELgAmtDonationC != null)
				{
					_txtELgAmtDonationC.TextChanged += txtELgAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtAmtDonationC"

		private System.Windows.Forms.TextBox _txtAmtDonationC;
		internal virtual System.Windows.Forms.TextBox txtAmtDonationC
		{
			get
			{
				return _txtAmtDonationC;
			}
			set
			{
				if (_txtAmtDonationC != null)
				{
					_txtAmtDonationC.TextChanged -= txtAmtDonationa_TextChanged;
				}

				_txtAmtDonationC = value;
				if (_txtAmtDonationC != null)
				{
					_txtAmtDonationC.TextChanged += txtAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtTotalOthDonat80G"

		private System.Windows.Forms.TextBox _txtTotalOthDonat80G;
		internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
		{
			get
			{
				return _txtTotalOthDonat80G;
			}
			set
			{
				_txtTotalOthDonat80G = value;
			}
		}

		#endregion

		#region "txtTotalCashDonat80G"

		private System.Windows.Forms.TextBox _txtTotalCashDonat80G;
		internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
		{
			get
			{
				return _txtTotalCashDonat80G;
			}
			set
			{
				_txtTotalCashDonat80G = value;
			}
		}

		#endregion

		#region "txtOthDonationD"

		private System.Windows.Forms.TextBox _txtOthDonationD;
		internal virtual System.Windows.Forms.TextBox txtOthDonationD
		{
			get
			{
				return _txtOthDonationD;
			}
			set
			{
				if (_txtOthDonationD != null)
				{
					_txtOthDonationD.TextChanged -= txtOthDonationa_TextChanged;
				}

				_txtOthDonationD = value;
				if (_txtOthDonationD != null)
				{
					_txtOthDonationD.TextChanged += txtOthDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtCashDonationd"

		private System.Windows.Forms.TextBox _txtCashDonationd;
		internal virtual System.Windows.Forms.TextBox txtCashDonationd
		{
			get
			{
				return _txtCashDonationd;
			}
			set
			{
				if (_txtCashDonationd != null)
				{
					_txtCashDonationd.TextChanged -= txtCashDonationA_TextChanged;
				}

				_txtCashDonationd = value;
				if (_txtCashDonationd != null)
				{
					_txtCashDonationd.TextChanged += txtCashDonationA_TextChanged;
				}
			}
		}

		#endregion

		#region "txtTotalElgDonation"

		private System.Windows.Forms.TextBox _txtTotalElgDonation;
		internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
		{
			get
			{
				return _txtTotalElgDonation;
			}
			set
			{
				_txtTotalElgDonation = value;
			}
		}

		#endregion

		#region "txtELgAmtDonationD"

		private System.Windows.Forms.TextBox _txtELgAmtDonationD;
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
		{
			get
			{
				return _txtELgAmtDonationD;
			}
			set
			{
				if (_txtELgAmtDonationD != null)
				{
					_txtELgAmtDonationD.TextChanged -= txtELgAmtDonationa_TextChanged;
				}

				_txtELgAmtDonationD = value;
				if (_txtELgAmtDonationD != null)
				{
					_txtELgAmtDonationD.TextChanged += txtELgAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "txtTotalDonations"

		private System.Windows.Forms.TextBox _txtTotalDonations;
		internal virtual System.Windows.Forms.TextBox txtTotalDonations
		{
			get
			{
				return _txtTotalDonations;
			}
			set
			{
				_txtTotalDonations = value;
			}
		}

		#endregion

		#region "txtAmtDonationD"

		private System.Windows.Forms.TextBox _txtAmtDonationD;
		internal virtual System.Windows.Forms.TextBox txtAmtDonationD
		{
			get
			{
				return _txtAmtDonationD;
			}
			set
			{
				if (_txtAmtDonationD != null)
				{
					_txtAmtDonationD.TextChanged -= txtAmtDonationa_TextChanged;
				}

				_txtAmtDonationD = value;
				if (_txtAmtDonationD != null)
				{
					_txtAmtDonationD.TextChanged += txtAmtDonationa_TextChanged;
				}
			}
		}

		#endregion

		#region "Label185"

		private System.Windows.Forms.Label _Label185;
		internal virtual System.Windows.Forms.Label Label185
		{
			get
			{
				return _Label185;
			}
			set
			{
				_Label185 = value;
			}
		}

		#endregion

		#region "txt80GGAOthMode"

		private System.Windows.Forms.TextBox _txt80GGAOthMode;
		internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
		{
			get
			{
				return _txt80GGAOthMode;
			}
			set
			{
				_txt80GGAOthMode = value;
			}
		}

		#endregion

		#region "txt80GGACash"

		private System.Windows.Forms.TextBox _txt80GGACash;
		internal virtual System.Windows.Forms.TextBox txt80GGACash
		{
			get
			{
				return _txt80GGACash;
			}
			set
			{
				_txt80GGACash = value;
			}
		}

		#endregion

		#region "txt80GGAEligibleDon"

		private System.Windows.Forms.TextBox _txt80GGAEligibleDon;
		internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
		{
			get
			{
				return _txt80GGAEligibleDon;
			}
			set
			{
				_txt80GGAEligibleDon = value;
			}
		}

		#endregion

		#region "txt80GGADonation"

		private System.Windows.Forms.TextBox _txt80GGADonation;
		internal virtual System.Windows.Forms.TextBox txt80GGADonation
		{
			get
			{
				return _txt80GGADonation;
			}
			set
			{
				_txt80GGADonation = value;
			}
		}

		#endregion

		#region "Label411"

		private System.Windows.Forms.Label _Label411;
		internal virtual System.Windows.Forms.Label Label411
		{
			get
			{
				return _Label411;
			}
			set
			{
				_Label411 = value;
			}
		}

		#endregion

		#region "spr80GGA"

		private FarPoint.Win.Spread.FpSpread _spr80GGA;
		internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
		{
			get
			{
				return _spr80GGA;
			}
			set
			{
				if (_spr80GGA != null)
				{
					_spr80GGA.MouseDown -= spr80GGA_MouseDown;
					_spr80GGA.Advance -= spr80GGA_Advance;
					_spr80GGA.Change -= spr80GGA_Change;
					_spr80GGA.EditChange -= spr80GGA_EditChange;
					_spr80GGA.Enter -= spr80GGA_Enter;
					_spr80GGA.Leave -= spr80GGA_Leave;
				}

				_spr80GGA = value;
				if (_spr80GGA != null)
				{
					_spr80GGA.MouseDown += spr80GGA_MouseDown;
					_spr80GGA.Advance += spr80GGA_Advance;
					_spr80GGA.Change += spr80GGA_Change;
					_spr80GGA.EditChange += spr80GGA_EditChange;
					_spr80GGA.Enter += spr80GGA_Enter;
					_spr80GGA.Leave += spr80GGA_Leave;
				}
			}
		}

		#endregion

		#region "spr80GGA_Sheet1"

		private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
		{
			get
			{
				return _spr80GGA_Sheet1;
			}
			set
			{
				_spr80GGA_Sheet1 = value;
			}
		}

		#endregion

		#region "spr80RA"

		private FarPoint.Win.Spread.FpSpread _spr80RA;
		internal virtual FarPoint.Win.Spread.FpSpread spr80RA
		{
			get
			{
				return _spr80RA;
			}
			set
			{
				if (_spr80RA != null)
				{
					_spr80RA.Change -= spr80RA_Change;
					_spr80RA.EditChange -= spr80RA_EditChange;
					_spr80RA.MouseDown -= spr80RA_MouseDown;
					_spr80RA.Advance -= spr80RA_Advance;
					_spr80RA.Enter -= spr80RA_Enter;
					_spr80RA.Leave -= spr80RA_Leave;
				}

				_spr80RA = value;
				if (_spr80RA != null)
				{
					_spr80RA.Change += spr80RA_Change;
					_spr80RA.EditChange += spr80RA_EditChange;
					_spr80RA.MouseDown += spr80RA_MouseDown;
					_spr80RA.Advance += spr80RA_Advance;
					_spr80RA.Enter += spr80RA_Enter;
					_spr80RA.Leave += spr80RA_Leave;
				}
			}
		}

		#endregion

		#region "spr80RA_Sheet1"

		private FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
		{
			get
			{
				return _spr80RA_Sheet1;
			}
			set
			{
				_spr80RA_Sheet1 = value;
			}
		}

		#endregion

		#region "txt80RAOthMode"

		private System.Windows.Forms.TextBox _txt80RAOthMode;
		internal virtual System.Windows.Forms.TextBox txt80RAOthMode
		{
			get
			{
				return _txt80RAOthMode;
			}
			set
			{
				_txt80RAOthMode = value;
			}
		}

		#endregion

		#region "txt80RACash"

		private System.Windows.Forms.TextBox _txt80RACash;
		internal virtual System.Windows.Forms.TextBox txt80RACash
		{
			get
			{
				return _txt80RACash;
			}
			set
			{
				_txt80RACash = value;
			}
		}

		#endregion

		#region "txt80RAEligibleDon"

		private System.Windows.Forms.TextBox _txt80RAEligibleDon;
		internal virtual System.Windows.Forms.TextBox txt80RAEligibleDon
		{
			get
			{
				return _txt80RAEligibleDon;
			}
			set
			{
				_txt80RAEligibleDon = value;
			}
		}

		#endregion

		#region "txt80RADonation"

		private System.Windows.Forms.TextBox _txt80RADonation;
		internal virtual System.Windows.Forms.TextBox txt80RADonation
		{
			get
			{
				return _txt80RADonation;
			}
			set
			{
				_txt80RADonation = value;
			}
		}

		#endregion

		#region "Label412"

		private System.Windows.Forms.Label _Label412;
		internal virtual System.Windows.Forms.Label Label412
		{
			get
			{
				return _Label412;
			}
			set
			{
				_Label412 = value;
			}
		}

		#endregion

		#region "sprEIagri"

		private FarPoint.Win.Spread.FpSpread _sprEIagri;
		internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get
			{
				return _sprEIagri;
			}
			set
			{
				if (_sprEIagri != null)
				{
					_sprEIagri.Enter -= sprEIagri_Enter;
					_sprEIagri.Leave -= sprEIagri6A_Leave;
					_sprEIagri.MouseDown -= sprEIagri_MouseDown;
					_sprEIagri.Advance -= sprEIagri_Advance;
				}

				_sprEIagri = value;
				if (_sprEIagri != null)
				{
					_sprEIagri.Enter += sprEIagri_Enter;
					_sprEIagri.Leave += sprEIagri6A_Leave;
					_sprEIagri.MouseDown += sprEIagri_MouseDown;
					_sprEIagri.Advance += sprEIagri_Advance;
				}
			}
		}

		#endregion

		#region "sprEIagri_Sheet1"

		private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get
			{
				return _sprEIagri_Sheet1;
			}
			set
			{
				_sprEIagri_Sheet1 = value;
			}
		}

		#endregion

		#region "Label188"

		private System.Windows.Forms.Label _Label188;
		internal virtual System.Windows.Forms.Label Label188
		{
			get
			{
				return _Label188;
			}
			set
			{
				_Label188 = value;
			}
		}

		#endregion

		#region "txtExemptDTAA"

		private System.Windows.Forms.TextBox _txtExemptDTAA;
		internal virtual System.Windows.Forms.TextBox txtExemptDTAA
		{
			get
			{
				return _txtExemptDTAA;
			}
			set
			{
				if (_txtExemptDTAA != null)
				{
					_txtExemptDTAA.TextChanged -= txtGrossAgri_TextChanged;
				}

				_txtExemptDTAA = value;
				if (_txtExemptDTAA != null)
				{
					_txtExemptDTAA.TextChanged += txtGrossAgri_TextChanged;
				}
			}
		}

		#endregion

		#region "sprEmtDTAA"

		private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;
		internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get
			{
				return _sprEmtDTAA;
			}
			set
			{
				if (_sprEmtDTAA != null)
				{
					_sprEmtDTAA.Change -= sprEmtDTAA_Change;
					_sprEmtDTAA.ComboCloseUp -= sprEmtDTAA_ComboCloseUp;
					_sprEmtDTAA.MouseDown -= sprEmtDTAA_MouseDown;
					_sprEmtDTAA.Advance -= sprEmtDTAA_Advance;
					_sprEmtDTAA.EditChange -= sprEmtDTAA_EditChange;
				}

				_sprEmtDTAA = value;
				if (_sprEmtDTAA != null)
				{
					_sprEmtDTAA.Change += sprEmtDTAA_Change;
					_sprEmtDTAA.ComboCloseUp += sprEmtDTAA_ComboCloseUp;
					_sprEmtDTAA.MouseDown += sprEmtDTAA_MouseDown;
					_sprEmtDTAA.Advance += sprEmtDTAA_Advance;
					_sprEmtDTAA.EditChange += sprEmtDTAA_EditChange;
				}
			}
		}

		#endregion

		#region "sprEmtDTAA_Sheet1"

		private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return _sprEmtDTAA_Sheet1;
			}
			set
			{
				_sprEmtDTAA_Sheet1 = value;
			}
		}

		#endregion

		#region "Label413"

		private System.Windows.Forms.Label _Label413;
		internal virtual System.Windows.Forms.Label Label413
		{
			get
			{
				return _Label413;
			}
			set
			{
				_Label413 = value;
			}
		}

		#endregion

		#region "txtExemptPass"

		private System.Windows.Forms.TextBox _txtExemptPass;
		internal virtual System.Windows.Forms.TextBox txtExemptPass
		{
			get
			{
				return _txtExemptPass;
			}
			set
			{
				if (_txtExemptPass != null)
				{
					_txtExemptPass.TextChanged -= txtGrossAgri_TextChanged;
				}

				_txtExemptPass = value;
				if (_txtExemptPass != null)
				{
					_txtExemptPass.TextChanged += txtGrossAgri_TextChanged;
				}
			}
		}

		#endregion
	}
}
