/*
 * Wraps the form's controls in properties. Most setters only store the control in a backing field.
 * The setters for sprPTI, lblDITLogin, txtTotSurcharge and txtSurcharge25per also move this form's
 * event handlers from the control being replaced to the new one. Because of that, whichever
 * control a property currently holds is the only one whose events reach the form through that
 * property. Every setter is marked synchronized, while the getters are not.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		/// <summary>
		/// The getter returns the backing field unchanged. The setter only stores the new reference
		/// and subscribes to no events, so assigning a different Label here changes what the
		/// property returns and nothing else.
		/// </summary>
		internal virtual Label Label141
		{
			get
			{
				return _Label141;
			}
			// On an instance member, MethodImplOptions.Synchronized takes a lock on the form
			// object for the duration of the setter. Two threads assigning any synchronized setter
			// of the same form therefore run one after the other. The getter has no such lock and
			// reads the field directly.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label141 = value;
			}
		}

		/// <summary>
		/// This property follows the plain pattern. No handler is attached in the setter, so typing
		/// into this box triggers nothing through this property.
		/// </summary>
		internal virtual TextBox txtSchPTIIncome
		{
			get
			{
				return _txtSchPTIIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTIIncome = value;
			}
		}

		/// <summary>
		/// This property is plain like txtSchPTIIncome: it stores and returns the backing field
		/// with no event wiring.
		/// </summary>
		internal virtual TextBox txtSchPTITDS
		{
			get
			{
				return _txtSchPTITDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTITDS = value;
			}
		}

		/// <summary>
		/// The setter re-wires three spread events, Advance, Change and MouseDown, to this form's
		/// sprPTI_Advance, sprPTI_Change and sprPTI_MouseDown handlers.
		/// </summary>
		internal virtual FpSpread sprPTI
		{
			get
			{
				return _sprPTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The Advance delegate is built once and used for both removal and addition. The
				// other two handlers are converted to delegates at each use. Delegate removal
				// matches on target and method, so both approaches unsubscribe the handler that
				// was added.
				AdvanceEventHandler value2 = sprPTI_Advance;
				FpSpread fpSpread = _sprPTI;
				// The old control is checked before unsubscribing because the field is null before
				// the first assignment, and using -= on a null control reference would throw
				// NullReferenceException. Without the removal step, a replaced spread would keep
				// raising events into this form.
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= sprPTI_Change;
					fpSpread.MouseDown -= sprPTI_MouseDown;
				}
				// The field is read again after the store so the subscription step works on
				// exactly the control now held. Assigning null therefore detaches the old spread
				// and leaves nothing subscribed.
				_sprPTI = value;
				fpSpread = _sprPTI;
				// Assigning the spread that is already held removes the three handlers and then
				// adds them again. The count stays at one subscription each rather than two, so
				// the handlers do not run twice per event.
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += sprPTI_Change;
					fpSpread.MouseDown += sprPTI_MouseDown;
				}
			}
		}

		/// <summary>
		/// The setter touches only its own field. Nothing here links this SheetView to the control
		/// held in sprPTI, so the two properties are assigned independently.
		/// </summary>
		internal virtual SheetView sprPTI_Sheet1
		{
			get
			{
				return _sprPTI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprPTI_Sheet1 = value;
			}
		}

		/// <summary>
		/// This is a plain Label property; the setter stores the reference under the form lock.
		/// </summary>
		internal virtual Label Label179
		{
			get
			{
				return _Label179;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label179 = value;
			}
		}

		internal virtual Label Label287
		{
			get
			{
				return _Label287;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label287 = value;
			}
		}

		internal virtual Label Label286
		{
			get
			{
				return _Label286;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label286 = value;
			}
		}

		/// <summary>
		/// Label85 follows the same store-only pattern as the other Label properties in this class.
		/// </summary>
		internal virtual Label Label85
		{
			get
			{
				return _Label85;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label85 = value;
			}
		}

		internal virtual Label Label289
		{
			get
			{
				return _Label289;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label289 = value;
			}
		}

		internal virtual Label Label285
		{
			get
			{
				return _Label285;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label285 = value;
			}
		}

		internal virtual Label Label282
		{
			get
			{
				return _Label282;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label282 = value;
			}
		}

		internal virtual Label Label281
		{
			get
			{
				return _Label281;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label281 = value;
			}
		}

		internal virtual Label Label280
		{
			get
			{
				return _Label280;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label280 = value;
			}
		}

		internal virtual Label Label279
		{
			get
			{
				return _Label279;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label279 = value;
			}
		}

		internal virtual Label Label284
		{
			get
			{
				return _Label284;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label284 = value;
			}
		}

		internal virtual Label Label132
		{
			get
			{
				return _Label132;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label132 = value;
			}
		}

		/// <summary>
		/// The setter keeps lblDITLogin_Click attached to whichever Label is current, so a click on
		/// the held label runs that handler on this form.
		/// </summary>
		internal virtual Label lblDITLogin
		{
			get
			{
				return _lblDITLogin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is created once so the same handler value is used to unsubscribe
				// from the old label and subscribe to the new one.
				EventHandler value2 = lblDITLogin_Click;
				Label lblDITLogin = _lblDITLogin;
				// This is the same null guard as in sprPTI. The first assignment finds no previous
				// label and skips the removal.
				if (lblDITLogin != null)
				{
					lblDITLogin.Click -= value2;
				}
				_lblDITLogin = value;
				lblDITLogin = _lblDITLogin;
				// A null value leaves no label subscribed. Reassigning the same label nets exactly
				// one Click subscription.
				if (lblDITLogin != null)
				{
					lblDITLogin.Click += value2;
				}
			}
		}

		/// <summary>
		/// The setter attaches txtSurcharge_TextChanged to this box's TextChanged event, so every
		/// text change in txtTotSurcharge runs that handler.
		/// </summary>
		internal virtual TextBox txtTotSurcharge
		{
			get
			{
				return _txtTotSurcharge;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSurcharge_TextChanged;
				TextBox txtTotSurcharge = _txtTotSurcharge;
				// The handler is detached from the outgoing box first, so a replaced text box
				// stops raising TextChanged into this form.
				if (txtTotSurcharge != null)
				{
					txtTotSurcharge.TextChanged -= value2;
				}
				_txtTotSurcharge = value;
				txtTotSurcharge = _txtTotSurcharge;
				// The handler is attached only when the stored box is non-null. Setting the
				// property to null leaves the handler unsubscribed.
				if (txtTotSurcharge != null)
				{
					txtTotSurcharge.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The setter wires txtSurcharge25per_TextChanged to this box's TextChanged event with the
		/// same detach-then-attach order as txtTotSurcharge.
		/// </summary>
		internal virtual TextBox txtSurcharge25per
		{
			get
			{
				return _txtSurcharge25per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSurcharge25per_TextChanged;
				TextBox txtSurcharge25per = _txtSurcharge25per;
				// The guard skips removal on the first assignment, when the backing field is still
				// null.
				if (txtSurcharge25per != null)
				{
					txtSurcharge25per.TextChanged -= value2;
				}
				_txtSurcharge25per = value;
				txtSurcharge25per = _txtSurcharge25per;
				// Reassigning the same box removes and re-adds the handler, so it still fires once
				// per text change.
				if (txtSurcharge25per != null)
				{
					txtSurcharge25per.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label202
		{
			get
			{
				return _Label202;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label202 = value;
			}
		}

		internal virtual Label Label213
		{
			get
			{
				return _Label213;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label213 = value;
			}
		}

		/// <summary>
		/// This TextBox has no handler wiring. Changes to txtIncomePat reach the form only through
		/// code that reads the property.
		/// </summary>
		internal virtual TextBox txtIncomePat
		{
			get
			{
				return _txtIncomePat;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIncomePat = value;
			}
		}

		internal virtual Label Label214
		{
			get
			{
				return _Label214;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label214 = value;
			}
		}

		/// <summary>
		/// txtDividendIncome is store-only as well; nothing in this setter reacts to its text.
		/// </summary>
		internal virtual TextBox txtDividendIncome
		{
			get
			{
				return _txtDividendIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDividendIncome = value;
			}
		}

		internal virtual Label Label215
		{
			get
			{
				return _Label215;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label215 = value;
			}
		}

		internal virtual Label Label216
		{
			get
			{
				return _Label216;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label216 = value;
			}
		}

		internal virtual Label Label217
		{
			get
			{
				return _Label217;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label217 = value;
			}
		}

		internal virtual Label Label223
		{
			get
			{
				return _Label223;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label223 = value;
			}
		}

		internal virtual Label Label224
		{
			get
			{
				return _Label224;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label224 = value;
			}
		}

		internal virtual Label Label228
		{
			get
			{
				return _Label228;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label228 = value;
			}
		}

		internal virtual Label Label229
		{
			get
			{
				return _Label229;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label229 = value;
			}
		}

		internal virtual Label Label230
		{
			get
			{
				return _Label230;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label230 = value;
			}
		}

		internal virtual Label Label237
		{
			get
			{
				return _Label237;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label237 = value;
			}
		}

		internal virtual Label Label238
		{
			get
			{
				return _Label238;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label238 = value;
			}
		}

		internal virtual Label Label239
		{
			get
			{
				return _Label239;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label239 = value;
			}
		}

		internal virtual Label Label240
		{
			get
			{
				return _Label240;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label240 = value;
			}
		}

		internal virtual Label Label241
		{
			get
			{
				return _Label241;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label241 = value;
			}
		}

		internal virtual Label Label242
		{
			get
			{
				return _Label242;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label242 = value;
			}
		}

		internal virtual Label Label243
		{
			get
			{
				return _Label243;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label243 = value;
			}
		}

		internal virtual Label Label244
		{
			get
			{
				return _Label244;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label244 = value;
			}
		}

		internal virtual Label Label245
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

		/// <summary>
		/// TextBox12 through TextBox14 are plain stored references with synchronized setters and no
		/// event subscriptions.
		/// </summary>
		internal virtual TextBox TextBox12
		{
			get
			{
				return _TextBox12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox12 = value;
			}
		}

		internal virtual TextBox TextBox13
		{
			get
			{
				return _TextBox13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox13 = value;
			}
		}

		internal virtual TextBox TextBox14
		{
			get
			{
				return _TextBox14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox14 = value;
			}
		}

		/// <summary>
		/// The Label properties from here on repeat the store-only pattern, and each setter runs
		/// under the form-level lock.
		/// </summary>
		internal virtual Label Label246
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

		internal virtual Label Label247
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

		internal virtual Label Label248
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

		internal virtual Label Label249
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

		internal virtual Label Label250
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

		internal virtual Label Label251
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

		internal virtual Label Label252
		{
			get
			{
				return _Label252;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label252 = value;
			}
		}

		internal virtual Label Label253
		{
			get
			{
				return _Label253;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label253 = value;
			}
		}

		internal virtual Label Label254
		{
			get
			{
				return _Label254;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label254 = value;
			}
		}

		internal virtual Label Label255
		{
			get
			{
				return _Label255;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label255 = value;
			}
		}

		internal virtual Label Label256
		{
			get
			{
				return _Label256;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label256 = value;
			}
		}

		internal virtual Label Label257
		{
			get
			{
				return _Label257;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label257 = value;
			}
		}

		internal virtual Label Label258
		{
			get
			{
				return _Label258;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label258 = value;
			}
		}

		internal virtual Label Label259
		{
			get
			{
				return _Label259;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label259 = value;
			}
		}

		internal virtual Label Label260
		{
			get
			{
				return _Label260;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label260 = value;
			}
		}

		internal virtual Label Label261
		{
			get
			{
				return _Label261;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label261 = value;
			}
		}

		internal virtual Label Label262
		{
			get
			{
				return _Label262;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label262 = value;
			}
		}

		internal virtual Label Label263
		{
			get
			{
				return _Label263;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label263 = value;
			}
		}

		internal virtual Label Label264
		{
			get
			{
				return _Label264;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label264 = value;
			}
		}

		internal virtual Label Label265
		{
			get
			{
				return _Label265;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label265 = value;
			}
		}

		internal virtual Label Label266
		{
			get
			{
				return _Label266;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label266 = value;
			}
		}

		internal virtual Label Label267
		{
			get
			{
				return _Label267;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label267 = value;
			}
		}

		internal virtual Label Label268
		{
			get
			{
				return _Label268;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label268 = value;
			}
		}

		internal virtual Label Label269
		{
			get
			{
				return _Label269;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label269 = value;
			}
		}

		internal virtual Label Label270
		{
			get
			{
				return _Label270;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label270 = value;
			}
		}

		internal virtual Label Label271
		{
			get
			{
				return _Label271;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label271 = value;
			}
		}

		internal virtual Label Label272
		{
			get
			{
				return _Label272;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label272 = value;
			}
		}

		internal virtual Label Label273
		{
			get
			{
				return _Label273;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label273 = value;
			}
		}

		/// <summary>
		/// Label274 is the last property here and is plain as well. Adding a new event-bearing
		/// control would need the detach-then-attach pattern used by sprPTI rather than this one.
		/// </summary>
		internal virtual Label Label274
		{
			get
			{
				return _Label274;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label274 = value;
			}
		}
	}
}
