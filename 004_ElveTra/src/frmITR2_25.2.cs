#pragma warning disable 108,114
using System;
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        /// <summary>
        /// Label112 is one of the few properties here whose setter moves a Click handler. Code that
        /// swaps this label must assign the property, not the backing field, or Label112_Click
        /// stays on the old label and never reaches the new one.
        /// </summary>
        internal virtual Label Label112
        {
            // The getter returns the field directly without the lock, so a read that overlaps a
            // set sees either the old label or the new one, never a mix.
            get
            {
                return _Label112;
            }

            // Synchronized holds the form's lock for the whole setter, so the detach, store and
            // attach steps below run as one unit with respect to every other setter of the same
            // form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built once and used for both removal and addition. Removal works
                // because two delegates for the same method on the same target compare equal, so
                // -= finds the handler an earlier set added.
                EventHandler obj = Label112_Click;
                Label label = _Label112;
                // The null check covers the first assignment, when the field has never held a
                // label, and any earlier assignment of null.
                if (label != null)
                {
                    // Detaching first means the old label stops raising Label112_Click. Example:
                    // assign label A, then label B; A loses the handler here, B gains it below,
                    // and exactly one subscription remains in total.
                    label.Click -= obj;
                }
                _Label112 = value;
                // The field is read back after the store, so the attach step acts on the value
                // just assigned.
                label = _Label112;
                // Assigning null ends here with nothing attached, which is how the handler is
                // disconnected. Assigning the same label twice removes and re-adds the handler, so
                // one click still runs Label112_Click once, not twice.
                if (label != null)
                {
                    label.Click += obj;
                }
            }
        }

        /// <summary>
        /// Label141 and most properties after it are plain wrappers: the setter only stores the
        /// control and wires no event.
        /// </summary>
        internal virtual Label Label141
        {
            get
            {
                return _Label141;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label141 = value;
            }
        }

        /// <summary>
        /// Plain wrapper; the getter returns null until a text box has been assigned through this
        /// property or its field.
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
        /// Same plain pattern as txtSchPTIIncome. Replacing the control moves no handler, so
        /// anything attached directly to the old text box stays with that old instance.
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
        /// sprPTI is the only property here that manages more than one handler. Advance, Change and
        /// MouseDown are moved together, so all three always sit on the same spreadsheet instance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprPTI
        {
            get
            {
                return _sprPTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All three delegates are created before either spreadsheet is touched, so the
                // same instances serve both the detach block and the attach block.
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprPTI_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprPTI_Change;
                MouseEventHandler obj3 = sprPTI_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprPTI;
                // The old spreadsheet is unhooked while the field still refers to it; once the
                // field is overwritten below, this setter has no other reference to reach it.
                if (fpSpread != null)
                {
                    fpSpread.Advance -= obj;
                    fpSpread.Change -= obj2;
                    fpSpread.MouseDown -= obj3;
                }

                // After the store, reading the field back lets the attach block act on the new
                // spreadsheet, or skip it entirely when null was assigned.
                _sprPTI = value;
                fpSpread = _sprPTI;
                if (fpSpread != null)
                {
                    // Example: assign spreadsheet S1, then S2. S1 ends with none of
                    // sprPTI_Advance, sprPTI_Change or sprPTI_MouseDown; S2 ends with one of each,
                    // so a change on S2 calls sprPTI_Change once.
                    fpSpread.Advance += obj;
                    fpSpread.Change += obj2;
                    fpSpread.MouseDown += obj3;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored separately from sprPTI and nothing here links the two;
        /// replacing sprPTI leaves this property holding whatever sheet was last assigned to it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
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
        /// Plain wrapper; its Synchronized setter still takes the form's lock even though it only
        /// stores a reference.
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

        /// <summary>
        /// Plain wrapper with no event wiring.
        /// </summary>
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
        /// Plain wrapper; Label85 is stored and returned unchanged.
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

        /// <summary>
        /// Plain wrapper with no event wiring.
        /// </summary>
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

        /// <summary>
        /// Label280 moves Label280_Click exactly as Label112 moves its handler: off the label being
        /// replaced, onto the new one.
        /// </summary>
        internal virtual Label Label280
        {
            get
            {
                return _Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One delegate instance serves both the removal and the addition below.
                EventHandler obj = Label280_Click;
                Label label = _Label280;
                if (label != null)
                {
                    label.Click -= obj;
                }
                // Between this store and the attach step the new label has no handler yet; the
                // lock keeps other setters of this form out of that window, though getters are not
                // blocked.
                _Label280 = value;
                label = _Label280;
                if (label != null)
                {
                    // Only a non-null label gets the handler, so assigning null leaves
                    // Label280_Click attached to nothing.
                    label.Click += obj;
                }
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

        /// <summary>
        /// Plain wrapper with no event wiring.
        /// </summary>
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
        /// Clicking the label held here runs lblDITLogin_Click, and the label previously held stops
        /// doing so once it is replaced.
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
                // Same detach, store, attach order as the other handler-moving setters; the
                // handler never sits on two labels at once.
                EventHandler obj = lblDITLogin_Click;
                Label label = _lblDITLogin;
                if (label != null)
                {
                    label.Click -= obj;
                }
                _lblDITLogin = value;
                label = _lblDITLogin;
                if (label != null)
                {
                    label.Click += obj;
                }
            }
        }

        /// <summary>
        /// The handler hooked here is txtSurcharge_TextChanged, whose name differs from this
        /// property's; TextChanged on whichever text box this property holds runs that method.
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
                // TextChanged is raised whenever Text changes, including changes made by code, so
                // setting the held box's text programmatically also runs txtSurcharge_TextChanged.
                EventHandler obj = txtSurcharge_TextChanged;
                TextBox textBox = _txtTotSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtTotSurcharge = value;
                textBox = _txtTotSurcharge;
                if (textBox != null)
                {
                    // Attached only when the new box is non-null, so assigning null detaches the
                    // handler and leaves it unhooked.
                    textBox.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Same handler move as txtTotSurcharge but with its own handler,
        /// txtSurcharge25per_TextChanged; the two boxes are wired independently.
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
                EventHandler obj = txtSurcharge25per_TextChanged;
                TextBox textBox = _txtSurcharge25per;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                // Once this store completes, edits to the old box no longer reach
                // txtSurcharge25per_TextChanged, because it was unhooked above.
                _txtSurcharge25per = value;
                textBox = _txtSurcharge25per;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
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
        /// Plain wrapper; no TextChanged handler is moved for this box.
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
        /// Plain wrapper; replacing txtDividendIncome wires no event.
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

        /// <summary>
        /// Plain wrapper in a run of label properties that only store references.
        /// </summary>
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
        /// TextBox12, TextBox13 and TextBox14 are plain wrappers with no handler wiring.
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
        /// Label246 begins a long run of plain label wrappers; each setter only stores the
        /// reference under the form's lock.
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

        /// <summary>
        /// Plain wrapper with no event wiring.
        /// </summary>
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

        /// <summary>
        /// Plain wrapper; the getter returns the field as stored, null if nothing was assigned.
        /// </summary>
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

        /// <summary>
        /// Plain wrapper with no event wiring.
        /// </summary>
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

        /// <summary>
        /// Last wrapper in the run; like the others from Label246 on, it only stores and returns
        /// the label.
        /// </summary>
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

    }
}
