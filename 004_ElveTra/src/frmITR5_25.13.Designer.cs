using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_25 : global::System.Windows.Forms.Form
	{

		internal virtual global::System.Windows.Forms.Label Label410
		{
			get
			{
				return this._Label410;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label410 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOthDonationA
		{
			get
			{
				return this._txtOthDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtOthDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtOthDonationA;
				if ((txtOthDonationA = this._txtOthDonationA) != null)
				{
					txtOthDonationA.TextChanged -= eventHandler;
				}
				this._txtOthDonationA = value;
				if ((txtOthDonationA = this._txtOthDonationA) != null)
				{
					txtOthDonationA.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationA
		{
			get
			{
				return this._txtCashDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtCashDonationA_TextChanged);
                global::System.Windows.Forms.TextBox txtCashDonationA;
				if ((txtCashDonationA = this._txtCashDonationA) != null)
				{
					txtCashDonationA.TextChanged -= eventHandler;
				}
				this._txtCashDonationA = value;
				if ((txtCashDonationA = this._txtCashDonationA) != null)
				{
					txtCashDonationA.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationA
		{
			get
			{
				return this._txtELgAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtELgAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtELgAmtDonationA;
				if ((txtELgAmtDonationA = this._txtELgAmtDonationA) != null)
				{
					txtELgAmtDonationA.TextChanged -= eventHandler;
				}
				this._txtELgAmtDonationA = value;
				if ((txtELgAmtDonationA = this._txtELgAmtDonationA) != null)
				{
					txtELgAmtDonationA.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationA
		{
			get
			{
				return this._txtAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtAmtDonationA;
				if ((txtAmtDonationA = this._txtAmtDonationA) != null)
				{
					txtAmtDonationA.TextChanged -= eventHandler;
				}
				this._txtAmtDonationA = value;
				if ((txtAmtDonationA = this._txtAmtDonationA) != null)
				{
					txtAmtDonationA.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationB
		{
			get
			{
				return this._txtCashDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtCashDonationA_TextChanged);
                global::System.Windows.Forms.TextBox txtCashDonationB;
				if ((txtCashDonationB = this._txtCashDonationB) != null)
				{
					txtCashDonationB.TextChanged -= eventHandler;
				}
				this._txtCashDonationB = value;
				if ((txtCashDonationB = this._txtCashDonationB) != null)
				{
					txtCashDonationB.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtOthDonationB
		{
			get
			{
				return this._txtOthDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtOthDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtOthDonationB;
				if ((txtOthDonationB = this._txtOthDonationB) != null)
				{
					txtOthDonationB.TextChanged -= eventHandler;
				}
				this._txtOthDonationB = value;
				if ((txtOthDonationB = this._txtOthDonationB) != null)
				{
					txtOthDonationB.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationB
		{
			get
			{
				return this._txtELgAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtELgAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtELgAmtDonationB;
				if ((txtELgAmtDonationB = this._txtELgAmtDonationB) != null)
				{
					txtELgAmtDonationB.TextChanged -= eventHandler;
				}
				this._txtELgAmtDonationB = value;
				if ((txtELgAmtDonationB = this._txtELgAmtDonationB) != null)
				{
					txtELgAmtDonationB.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationB
		{
			get
			{
				return this._txtAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtAmtDonationB;
				if ((txtAmtDonationB = this._txtAmtDonationB) != null)
				{
					txtAmtDonationB.TextChanged -= eventHandler;
				}
				this._txtAmtDonationB = value;
				if ((txtAmtDonationB = this._txtAmtDonationB) != null)
				{
					txtAmtDonationB.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtOthDonationC
		{
			get
			{
				return this._txtOthDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtOthDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtOthDonationC;
				if ((txtOthDonationC = this._txtOthDonationC) != null)
				{
					txtOthDonationC.TextChanged -= eventHandler;
				}
				this._txtOthDonationC = value;
				if ((txtOthDonationC = this._txtOthDonationC) != null)
				{
					txtOthDonationC.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationC
		{
			get
			{
				return this._txtCashDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtCashDonationA_TextChanged);
                global::System.Windows.Forms.TextBox txtCashDonationC;
				if ((txtCashDonationC = this._txtCashDonationC) != null)
				{
					txtCashDonationC.TextChanged -= eventHandler;
				}
				this._txtCashDonationC = value;
				if ((txtCashDonationC = this._txtCashDonationC) != null)
				{
					txtCashDonationC.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationC
		{
			get
			{
				return this._txtELgAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtELgAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtELgAmtDonationC;
				if ((txtELgAmtDonationC = this._txtELgAmtDonationC) != null)
				{
					txtELgAmtDonationC.TextChanged -= eventHandler;
				}
				this._txtELgAmtDonationC = value;
				if ((txtELgAmtDonationC = this._txtELgAmtDonationC) != null)
				{
					txtELgAmtDonationC.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationC
		{
			get
			{
				return this._txtAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtAmtDonationC;
				if ((txtAmtDonationC = this._txtAmtDonationC) != null)
				{
					txtAmtDonationC.TextChanged -= eventHandler;
				}
				this._txtAmtDonationC = value;
				if ((txtAmtDonationC = this._txtAmtDonationC) != null)
				{
					txtAmtDonationC.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalOthDonat80G
		{
			get
			{
				return this._txtTotalOthDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalOthDonat80G = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalCashDonat80G
		{
			get
			{
				return this._txtTotalCashDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalCashDonat80G = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOthDonationD
		{
			get
			{
				return this._txtOthDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtOthDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtOthDonationD;
				if ((txtOthDonationD = this._txtOthDonationD) != null)
				{
					txtOthDonationD.TextChanged -= eventHandler;
				}
				this._txtOthDonationD = value;
				if ((txtOthDonationD = this._txtOthDonationD) != null)
				{
					txtOthDonationD.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationd
		{
			get
			{
				return this._txtCashDonationd;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtCashDonationA_TextChanged);
                global::System.Windows.Forms.TextBox txtCashDonationd;
				if ((txtCashDonationd = this._txtCashDonationd) != null)
				{
					txtCashDonationd.TextChanged -= eventHandler;
				}
				this._txtCashDonationd = value;
				if ((txtCashDonationd = this._txtCashDonationd) != null)
				{
					txtCashDonationd.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalElgDonation
		{
			get
			{
				return this._txtTotalElgDonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalElgDonation = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationD
		{
			get
			{
				return this._txtELgAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtELgAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtELgAmtDonationD;
				if ((txtELgAmtDonationD = this._txtELgAmtDonationD) != null)
				{
					txtELgAmtDonationD.TextChanged -= eventHandler;
				}
				this._txtELgAmtDonationD = value;
				if ((txtELgAmtDonationD = this._txtELgAmtDonationD) != null)
				{
					txtELgAmtDonationD.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDonations
		{
			get
			{
				return this._txtTotalDonations;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalDonations = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAmtDonationD
		{
			get
			{
				return this._txtAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtAmtDonationa_TextChanged);
                global::System.Windows.Forms.TextBox txtAmtDonationD;
				if ((txtAmtDonationD = this._txtAmtDonationD) != null)
				{
					txtAmtDonationD.TextChanged -= eventHandler;
				}
				this._txtAmtDonationD = value;
				if ((txtAmtDonationD = this._txtAmtDonationD) != null)
				{
					txtAmtDonationD.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::System.Windows.Forms.Label Label185
		{
			get
			{
				return this._Label185;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label185 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGAOthMode
		{
			get
			{
				return this._txt80GGAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGAOthMode = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGACash
		{
			get
			{
				return this._txt80GGACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGACash = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGAEligibleDon
		{
			get
			{
				return this._txt80GGAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGAEligibleDon = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGADonation
		{
			get
			{
				return this._txt80GGADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGADonation = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label411
		{
			get
			{
				return this._Label411;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label411 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread spr80GGA
		{
			get
			{
				return this._spr80GGA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.spr80GGA_MouseDown);
				AdvanceEventHandler value3 = new AdvanceEventHandler(this.spr80GGA_Advance);
				ChangeEventHandler value4 = new ChangeEventHandler(this.spr80GGA_Change);
				EditorNotifyEventHandler value5 = new EditorNotifyEventHandler(this.spr80GGA_EditChange);
				EventHandler value6 = new EventHandler(this.spr80GGA_Enter);
				EventHandler value7 = new EventHandler(this.spr80GGA_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.MouseDown -= value2;
					fpSpread.Advance -= value3;
					fpSpread.Change -= value4;
					fpSpread.EditChange -= value5;
					fpSpread.Enter -= value6;
					fpSpread.Leave -= value7;
				}
				this._spr80GGA = value;
				fpSpread = this._spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.MouseDown += value2;
					fpSpread.Advance += value3;
					fpSpread.Change += value4;
					fpSpread.EditChange += value5;
					fpSpread.Enter += value6;
					fpSpread.Leave += value7;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
		{
			get
			{
				return this._spr80GGA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr80GGA_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread spr80RA
		{
			get
			{
				return this._spr80RA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = new ChangeEventHandler(this.spr80RA_Change);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.spr80RA_EditChange);
				MouseEventHandler value4 = new MouseEventHandler(this.spr80RA_MouseDown);
				AdvanceEventHandler value5 = new AdvanceEventHandler(this.spr80RA_Advance);
				EventHandler value6 = new EventHandler(this.spr80RA_Enter);
				EventHandler value7 = new EventHandler(this.spr80RA_Leave);
				FpSpread spr80RA = this._spr80RA;
				if (spr80RA != null)
				{
					spr80RA.Change -= value2;
					spr80RA.EditChange -= value3;
					spr80RA.MouseDown -= value4;
					spr80RA.Advance -= value5;
					spr80RA.Enter -= value6;
					spr80RA.Leave -= value7;
				}
				this._spr80RA = value;
				spr80RA = this._spr80RA;
				if (spr80RA != null)
				{
					spr80RA.Change += value2;
					spr80RA.EditChange += value3;
					spr80RA.MouseDown += value4;
					spr80RA.Advance += value5;
					spr80RA.Enter += value6;
					spr80RA.Leave += value7;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView spr80RA_Sheet1
		{
			get
			{
				return this._spr80RA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr80RA_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80RAOthMode
		{
			get
			{
				return this._txt80RAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RAOthMode = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80RACash
		{
			get
			{
				return this._txt80RACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RACash = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80RAEligibleDon
		{
			get
			{
				return this._txt80RAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RAEligibleDon = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80RADonation
		{
			get
			{
				return this._txt80RADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RADonation = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label412
		{
			get
			{
				return this._Label412;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label412 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get
			{
				return this._sprEIagri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                global::System.EventHandler value2 = new global::System.EventHandler(this.sprEIagri_Enter);
				EventHandler value3 = new EventHandler(this.sprEIagri6A_Leave);
				MouseEventHandler value4 = new MouseEventHandler(this.sprEIagri_MouseDown);
				AdvanceEventHandler value5 = new AdvanceEventHandler(this.sprEIagri_Advance);
                global::FarPoint.Win.Spread.FpSpread sprEIagri;
				if ((sprEIagri = this._sprEIagri) != null)
				{
					sprEIagri.Enter -= value2;
					sprEIagri.Leave -= value3;
					sprEIagri.MouseDown -= value4;
					sprEIagri.Advance -= value5;
				}
				this._sprEIagri = value;
				if ((sprEIagri = this._sprEIagri) != null)
				{
					sprEIagri.Enter += value2;
					sprEIagri.Leave += value3;
					sprEIagri.MouseDown += value4;
					sprEIagri.Advance += value5;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get
			{
				return this._sprEIagri_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprEIagri_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label188
		{
			get
			{
				return this._Label188;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label188 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtExemptDTAA
		{
			get
			{
				return this._txtExemptDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtGrossAgri_TextChanged);
                global::System.Windows.Forms.TextBox txtExemptDTAA;
				if ((txtExemptDTAA = this._txtExemptDTAA) != null)
				{
					txtExemptDTAA.TextChanged -= eventHandler;
				}
				this._txtExemptDTAA = value;
				if ((txtExemptDTAA = this._txtExemptDTAA) != null)
				{
					txtExemptDTAA.TextChanged += eventHandler;
				}
			}
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get
			{
				return this._sprEmtDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = new ChangeEventHandler(this.sprEmtDTAA_Change);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprEmtDTAA_ComboCloseUp);
				MouseEventHandler value4 = new MouseEventHandler(this.sprEmtDTAA_MouseDown);
				AdvanceEventHandler value5 = new AdvanceEventHandler(this.sprEmtDTAA_Advance);
				EditorNotifyEventHandler value6 = new EditorNotifyEventHandler(this.sprEmtDTAA_EditChange);
                global::FarPoint.Win.Spread.FpSpread sprEmtDTAA;
				if ((sprEmtDTAA = this._sprEmtDTAA) != null)
				{
					sprEmtDTAA.Change -= value2;
					sprEmtDTAA.ComboCloseUp -= value3;
					sprEmtDTAA.MouseDown -= value4;
					sprEmtDTAA.Advance -= value5;
					sprEmtDTAA.EditChange -= value6;
				}
				this._sprEmtDTAA = value;
				if ((sprEmtDTAA = this._sprEmtDTAA) != null)
				{
					sprEmtDTAA.Change += value2;
					sprEmtDTAA.ComboCloseUp += value3;
					sprEmtDTAA.MouseDown += value4;
					sprEmtDTAA.Advance += value5;
					sprEmtDTAA.EditChange += value6;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return this._sprEmtDTAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprEmtDTAA_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label413
		{
			get
			{
				return this._Label413;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label413 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtExemptPass
		{
			get
			{
				return this._txtExemptPass;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(this.txtGrossAgri_TextChanged);
                global::System.Windows.Forms.TextBox txtExemptPass;
				if ((txtExemptPass = this._txtExemptPass) != null)
				{
					txtExemptPass.TextChanged -= eventHandler;
				}
				this._txtExemptPass = value;
				if ((txtExemptPass = this._txtExemptPass) != null)
				{
					txtExemptPass.TextChanged += eventHandler;
				}
			}
        }
    }
}
