/*
 * Exposes the form's labels, text boxes and a spreadsheet control through properties backed by
 * private fields, so the rest of the form reaches each control by property rather than by field.
 * Most properties are a plain get and set pair. The setters for sprPTI, lblDITLogin,
 * txtTotSurcharge and txtSurcharge25per also move event handlers, first detaching them from the
 * control being replaced and then attaching them to the incoming one. Because of this, the events
 * follow whichever instance is currently assigned, and a replaced control stops raising calls into
 * this form. These four properties must therefore be assigned through the setter, not by writing
 * the backing field directly, or the subscriptions will fall out of step.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain accessor pair with no side effects: setting stores the reference and getting
        /// returns it unchanged, with no event wiring. Every other Label property in this file,
        /// other than lblDITLogin, follows the same pattern.
        /// </summary>
        internal virtual Label Label141
        {
            get { return _Label141; }
            set { _Label141 = value; }
        }

        /// <summary>
        /// Plain accessor over the backing field; assigning a different TextBox simply swaps the
        /// reference, and no handler is attached to either instance.
        /// </summary>
        internal virtual TextBox txtSchPTIIncome
        {
            get { return _txtSchPTIIncome; }
            set { _txtSchPTIIncome = value; }
        }

        internal virtual TextBox txtSchPTITDS
        {
            get { return _txtSchPTITDS; }
            set { _txtSchPTITDS = value; }
        }

        /// <summary>
        /// The spreadsheet control is the only control in this file with three handlers wired
        /// through its setter: Advance, Change and MouseDown. All three are removed together and
        /// added together, so a given instance either has the full set or none of them.
        /// </summary>
        internal virtual FpSpread sprPTI
        {
            get { return _sprPTI; }
            set
            {
                // Detaching from the old instance comes before the field is overwritten, because
                // after the assignment the old reference is no longer reachable. If this step were
                // skipped, a replaced spreadsheet would keep calling these handlers. The null
                // check lets the first assignment, when the field is still empty, go through
                // without error.
                if (_sprPTI != null)
                {
                    _sprPTI.Advance -= sprPTI_Advance;
                    _sprPTI.Change -= sprPTI_Change;
                    _sprPTI.MouseDown -= sprPTI_MouseDown;
                }
                // Example: assigning spreadsheet A and then B removes A's three handlers and
                // attaches them to B, leaving A with none. Assigning null removes A's handlers and
                // leaves the field empty with nothing attached.
                _sprPTI = value;
                // Re-assigning the same instance first removes and then re-adds each handler. The
                // net result is one subscription per event, not two, so repeated assignment does
                // not make a handler fire more than once.
                if (_sprPTI != null)
                {
                    _sprPTI.Advance += sprPTI_Advance;
                    _sprPTI.Change += sprPTI_Change;
                    _sprPTI.MouseDown += sprPTI_MouseDown;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored without any event wiring. Replacing it does not touch the
        /// handlers attached to sprPTI, since those belong to the spreadsheet control and not to
        /// the sheet.
        /// </summary>
        internal virtual SheetView sprPTI_Sheet1
        {
            get { return _sprPTI_Sheet1; }
            set { _sprPTI_Sheet1 = value; }
        }

        internal virtual Label Label179
        {
            get { return _Label179; }
            set { _Label179 = value; }
        }

        internal virtual Label Label287
        {
            get { return _Label287; }
            set { _Label287 = value; }
        }

        internal virtual Label Label286
        {
            get { return _Label286; }
            set { _Label286 = value; }
        }

        internal virtual Label Label85
        {
            get { return _Label85; }
            set { _Label85 = value; }
        }

        internal virtual Label Label289
        {
            get { return _Label289; }
            set { _Label289 = value; }
        }

        internal virtual Label Label285
        {
            get { return _Label285; }
            set { _Label285 = value; }
        }

        internal virtual Label Label282
        {
            get { return _Label282; }
            set { _Label282 = value; }
        }

        internal virtual Label Label281
        {
            get { return _Label281; }
            set { _Label281 = value; }
        }

        internal virtual Label Label280
        {
            get { return _Label280; }
            set { _Label280 = value; }
        }

        internal virtual Label Label279
        {
            get { return _Label279; }
            set { _Label279 = value; }
        }

        internal virtual Label Label284
        {
            get { return _Label284; }
            set { _Label284 = value; }
        }

        internal virtual Label Label132
        {
            get { return _Label132; }
            set { _Label132 = value; }
        }

        /// <summary>
        /// Wires a single Click handler. The same detach, assign, attach order used for the
        /// spreadsheet applies here, so a label that has been swapped out no longer reacts to
        /// clicks.
        /// </summary>
        internal virtual Label lblDITLogin
        {
            get { return _lblDITLogin; }
            set
            {
                // The null guard covers both the first assignment and a later clear. Setting this
                // property to null leaves no Click subscription on any label.
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= lblDITLogin_Click;
                }
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += lblDITLogin_Click;
                }
            }
        }

        /// <summary>
        /// The TextChanged event of this box is attached to the handler txtSurcharge_TextChanged,
        /// whose name does not match the property name. Anyone searching by property name to find
        /// what runs when this text changes should look for that handler instead.
        /// </summary>
        internal virtual TextBox txtTotSurcharge
        {
            get { return _txtTotSurcharge; }
            set
            {
                // The handler is removed from the outgoing box before the reference is lost.
                // Without this step, edits to a discarded box would keep reaching the form.
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged -= txtSurcharge_TextChanged;
                }
                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged += txtSurcharge_TextChanged;
                }
            }
        }

        /// <summary>
        /// Same wiring pattern as txtTotSurcharge, but with its own TextChanged handler. The two
        /// surcharge boxes are therefore subscribed independently, and replacing one leaves the
        /// other's subscription untouched.
        /// </summary>
        internal virtual TextBox txtSurcharge25per
        {
            get { return _txtSurcharge25per; }
            set
            {
                if (_txtSurcharge25per != null)
                {
                    _txtSurcharge25per.TextChanged -= txtSurcharge25per_TextChanged;
                }
                // The field is written between the detach and the attach, so at no point are two
                // instances subscribed to this handler at the same time.
                _txtSurcharge25per = value;
                if (_txtSurcharge25per != null)
                {
                    _txtSurcharge25per.TextChanged += txtSurcharge25per_TextChanged;
                }
            }
        }

        internal virtual Label Label202
        {
            get { return _Label202; }
            set { _Label202 = value; }
        }

        internal virtual Label Label213
        {
            get { return _Label213; }
            set { _Label213 = value; }
        }

        /// <summary>
        /// Plain accessor with no event wiring. Replacing this text box changes nothing about which
        /// handlers run when its text changes.
        /// </summary>
        internal virtual TextBox txtIncomePat
        {
            get { return _txtIncomePat; }
            set { _txtIncomePat = value; }
        }

        internal virtual Label Label214
        {
            get { return _Label214; }
            set { _Label214 = value; }
        }

        /// <summary>
        /// Stored and returned as assigned, with no handler moved in the setter, matching the other
        /// plain text box properties in this file.
        /// </summary>
        internal virtual TextBox txtDividendIncome
        {
            get { return _txtDividendIncome; }
            set { _txtDividendIncome = value; }
        }

        internal virtual Label Label215
        {
            get { return _Label215; }
            set { _Label215 = value; }
        }

        internal virtual Label Label216
        {
            get { return _Label216; }
            set { _Label216 = value; }
        }

        internal virtual Label Label217
        {
            get { return _Label217; }
            set { _Label217 = value; }
        }

        internal virtual Label Label223
        {
            get { return _Label223; }
            set { _Label223 = value; }
        }

        internal virtual Label Label224
        {
            get { return _Label224; }
            set { _Label224 = value; }
        }

        internal virtual Label Label228
        {
            get { return _Label228; }
            set { _Label228 = value; }
        }

        internal virtual Label Label229
        {
            get { return _Label229; }
            set { _Label229 = value; }
        }

        internal virtual Label Label230
        {
            get { return _Label230; }
            set { _Label230 = value; }
        }

        internal virtual Label Label237
        {
            get { return _Label237; }
            set { _Label237 = value; }
        }

        internal virtual Label Label238
        {
            get { return _Label238; }
            set { _Label238 = value; }
        }

        internal virtual Label Label239
        {
            get { return _Label239; }
            set { _Label239 = value; }
        }

        internal virtual Label Label240
        {
            get { return _Label240; }
            set { _Label240 = value; }
        }

        internal virtual Label Label241
        {
            get { return _Label241; }
            set { _Label241 = value; }
        }

        internal virtual Label Label242
        {
            get { return _Label242; }
            set { _Label242 = value; }
        }

        internal virtual Label Label243
        {
            get { return _Label243; }
            set { _Label243 = value; }
        }

        internal virtual Label Label244
        {
            get { return _Label244; }
            set { _Label244 = value; }
        }

        internal virtual Label Label245
        {
            get { return _Label245; }
            set { _Label245 = value; }
        }

        /// <summary>
        /// TextBox12, TextBox13 and TextBox14 are plain accessors. Nothing in their setters
        /// attaches or detaches handlers.
        /// </summary>
        internal virtual TextBox TextBox12
        {
            get { return _TextBox12; }
            set { _TextBox12 = value; }
        }

        internal virtual TextBox TextBox13
        {
            get { return _TextBox13; }
            set { _TextBox13 = value; }
        }

        internal virtual TextBox TextBox14
        {
            get { return _TextBox14; }
            set { _TextBox14 = value; }
        }

        internal virtual Label Label246
        {
            get { return _Label246; }
            set { _Label246 = value; }
        }

        internal virtual Label Label247
        {
            get { return _Label247; }
            set { _Label247 = value; }
        }

        internal virtual Label Label248
        {
            get { return _Label248; }
            set { _Label248 = value; }
        }

        /// <summary>
        /// The run of Label properties from here to the end of the class uses the identical plain
        /// get and set pattern, so adding another label only needs a matching backing field and
        /// accessor pair.
        /// </summary>
        internal virtual Label Label249
        {
            get { return _Label249; }
            set { _Label249 = value; }
        }

        internal virtual Label Label250
        {
            get { return _Label250; }
            set { _Label250 = value; }
        }

        internal virtual Label Label251
        {
            get { return _Label251; }
            set { _Label251 = value; }
        }

        internal virtual Label Label252
        {
            get { return _Label252; }
            set { _Label252 = value; }
        }

        internal virtual Label Label253
        {
            get { return _Label253; }
            set { _Label253 = value; }
        }

        internal virtual Label Label254
        {
            get { return _Label254; }
            set { _Label254 = value; }
        }

        internal virtual Label Label255
        {
            get { return _Label255; }
            set { _Label255 = value; }
        }

        internal virtual Label Label256
        {
            get { return _Label256; }
            set { _Label256 = value; }
        }

        internal virtual Label Label257
        {
            get { return _Label257; }
            set { _Label257 = value; }
        }

        internal virtual Label Label258
        {
            get { return _Label258; }
            set { _Label258 = value; }
        }

        internal virtual Label Label259
        {
            get { return _Label259; }
            set { _Label259 = value; }
        }

        internal virtual Label Label260
        {
            get { return _Label260; }
            set { _Label260 = value; }
        }

        internal virtual Label Label261
        {
            get { return _Label261; }
            set { _Label261 = value; }
        }

        internal virtual Label Label262
        {
            get { return _Label262; }
            set { _Label262 = value; }
        }

        internal virtual Label Label263
        {
            get { return _Label263; }
            set { _Label263 = value; }
        }

        internal virtual Label Label264
        {
            get { return _Label264; }
            set { _Label264 = value; }
        }

        internal virtual Label Label265
        {
            get { return _Label265; }
            set { _Label265 = value; }
        }

        internal virtual Label Label266
        {
            get { return _Label266; }
            set { _Label266 = value; }
        }

        internal virtual Label Label267
        {
            get { return _Label267; }
            set { _Label267 = value; }
        }

        internal virtual Label Label268
        {
            get { return _Label268; }
            set { _Label268 = value; }
        }

        internal virtual Label Label269
        {
            get { return _Label269; }
            set { _Label269 = value; }
        }

        internal virtual Label Label270
        {
            get { return _Label270; }
            set { _Label270 = value; }
        }

        internal virtual Label Label271
        {
            get { return _Label271; }
            set { _Label271 = value; }
        }

        internal virtual Label Label272
        {
            get { return _Label272; }
            set { _Label272 = value; }
        }

        internal virtual Label Label273
        {
            get { return _Label273; }
            set { _Label273 = value; }
        }

        /// <summary>
        /// Like every other Label accessor here except lblDITLogin, this one only stores and
        /// returns the reference.
        /// </summary>
        internal virtual Label Label274
        {
            get { return _Label274; }
            set { _Label274 = value; }
        }
    }
}
