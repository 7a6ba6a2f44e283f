using ElveTra.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
 
namespace ElveTra {
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label112
		{
			get
			{
				return this._Label112;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.Label112_Click;
				Label label = this._Label112;
				if (label != null)
				{
					label.Click -= eventHandler;
				}
				this._Label112 = value;
				label = this._Label112;
				if (label != null)
				{
					label.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label141
		{
			get
			{
				return this._Label141;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label141 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSchPTIIncome
		{
			get
			{
				return this._txtSchPTIIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSchPTIIncome = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSchPTITDS
		{
			get
			{
				return this._txtSchPTITDS;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSchPTITDS = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return this._sprPTI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = this.sprPTI_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = this.sprPTI_Change;
				MouseEventHandler value4 = this.sprPTI_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprPTI;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				this._sprPTI = value;
				fpSpread = this._sprPTI;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
		{
			get
			{
				return this._sprPTI_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprPTI_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label179
		{
			get
			{
				return this._Label179;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label179 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label287
		{
			get
			{
				return this._Label287;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label287 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label286
		{
			get
			{
				return this._Label286;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label286 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label85
		{
			get
			{
				return this._Label85;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label85 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label289
		{
			get
			{
				return this._Label289;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label289 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label285
		{
			get
			{
				return this._Label285;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label285 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label282
		{
			get
			{
				return this._Label282;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label282 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label281
		{
			get
			{
				return this._Label281;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label281 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label280
		{
			get
			{
				return this._Label280;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.Label280_Click;
				Label label = this._Label280;
				if (label != null)
				{
					label.Click -= eventHandler;
				}
				this._Label280 = value;
				label = this._Label280;
				if (label != null)
				{
					label.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label279
		{
			get
			{
				return this._Label279;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label279 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label284
		{
			get
			{
				return this._Label284;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label284 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label132
		{
			get
			{
				return this._Label132;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label132 = value;
			}
		}

		internal virtual System.Windows.Forms.Label lblDITLogin
		{
			get
			{
				return this._lblDITLogin;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.lblDITLogin_Click;
				Label label = this._lblDITLogin;
				if (label != null)
				{
					label.Click -= eventHandler;
				}
				this._lblDITLogin = value;
				label = this._lblDITLogin;
				if (label != null)
				{
					label.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotSurcharge
		{
			get
			{
				return this._txtTotSurcharge;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtSurcharge_TextChanged;
				TextBox textBox = this._txtTotSurcharge;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtTotSurcharge = value;
				textBox = this._txtTotSurcharge;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSurcharge25per
		{
			get
			{
				return this._txtSurcharge25per;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtSurcharge25per_TextChanged;
				TextBox textBox = this._txtSurcharge25per;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtSurcharge25per = value;
				textBox = this._txtSurcharge25per;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label202
		{
			get
			{
				return this._Label202;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label202 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label213
		{
			get
			{
				return this._Label213;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label213 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncomePat
		{
			get
			{
				return this._txtIncomePat;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtIncomePat = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label214
		{
			get
			{
				return this._Label214;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label214 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDividendIncome
		{
			get
			{
				return this._txtDividendIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtDividendIncome = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label215
		{
			get
			{
				return this._Label215;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label215 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label216
		{
			get
			{
				return this._Label216;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label216 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label217
		{
			get
			{
				return this._Label217;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label217 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label223
		{
			get
			{
				return this._Label223;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label223 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label224
		{
			get
			{
				return this._Label224;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label224 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label228
		{
			get
			{
				return this._Label228;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label228 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label229
		{
			get
			{
				return this._Label229;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label229 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label230
		{
			get
			{
				return this._Label230;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label230 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label237
		{
			get
			{
				return this._Label237;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label237 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label238
		{
			get
			{
				return this._Label238;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label238 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label239
		{
			get
			{
				return this._Label239;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label239 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label240
		{
			get
			{
				return this._Label240;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label240 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label241
		{
			get
			{
				return this._Label241;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label241 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label242
		{
			get
			{
				return this._Label242;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label242 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label243
		{
			get
			{
				return this._Label243;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label243 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label244
		{
			get
			{
				return this._Label244;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label244 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label245
		{
			get
			{
				return this._Label245;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label245 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox TextBox12
		{
			get
			{
				return this._TextBox12;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TextBox12 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox TextBox13
		{
			get
			{
				return this._TextBox13;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TextBox13 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox TextBox14
		{
			get
			{
				return this._TextBox14;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TextBox14 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label246
		{
			get
			{
				return this._Label246;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label246 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label247
		{
			get
			{
				return this._Label247;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label247 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label248
		{
			get
			{
				return this._Label248;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label248 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label249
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

		internal virtual System.Windows.Forms.Label Label250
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

		internal virtual System.Windows.Forms.Label Label251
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

		internal virtual System.Windows.Forms.Label Label252
		{
			get
			{
				return this._Label252;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label252 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label253
		{
			get
			{
				return this._Label253;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label253 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label254
		{
			get
			{
				return this._Label254;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label254 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label255
		{
			get
			{
				return this._Label255;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label255 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label256
		{
			get
			{
				return this._Label256;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label256 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label257
		{
			get
			{
				return this._Label257;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label257 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label258
		{
			get
			{
				return this._Label258;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label258 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label259
		{
			get
			{
				return this._Label259;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label259 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label260
		{
			get
			{
				return this._Label260;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label260 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label261
		{
			get
			{
				return this._Label261;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label261 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label262
		{
			get
			{
				return this._Label262;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label262 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label263
		{
			get
			{
				return this._Label263;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label263 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label264
		{
			get
			{
				return this._Label264;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label264 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label265
		{
			get
			{
				return this._Label265;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label265 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label266
		{
			get
			{
				return this._Label266;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label266 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label267
		{
			get
			{
				return this._Label267;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label267 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label268
		{
			get
			{
				return this._Label268;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label268 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label269
		{
			get
			{
				return this._Label269;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label269 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label270
		{
			get
			{
				return this._Label270;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label270 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label271
		{
			get
			{
				return this._Label271;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label271 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label272
		{
			get
			{
				return this._Label272;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label272 = value;
			}
		}
	}

}
