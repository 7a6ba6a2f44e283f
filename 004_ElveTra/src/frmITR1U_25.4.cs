/*
 * Wraps the form's controls as internal virtual properties, each backed by a field of the same
 * name with a leading underscore; the getter returns the field and the setter stores it. Every
 * setter carries MethodImplOptions.Synchronized, so the runtime holds the form instance's monitor
 * while a control is assigned; getters take no lock. Six of the setters (the two spread grids, the
 * tax-return and assessment-year combos, the date mask and the acknowledgement box) also move
 * event handlers: they detach them from the control being replaced, store the new control, then
 * attach them to it. Because of that order, handlers follow whichever control the property
 * currently holds.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain wrapper with no event wiring: assigning a different Label only replaces the field,
        /// and no form code is attached to it here.
        /// </summary>
        internal virtual Label Label165
        {
            get
            {
                return _Label165;
            }

            // The lock covers only the assignment itself; two threads setting this property at
            // once are serialized on the form instance, while reads through the getter proceed
            // without waiting.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }

        internal virtual Label Label166
        {
            get
            {
                return _Label166;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label166 = value;
            }
        }

        internal virtual Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        /// <summary>
        /// No handlers are wired for this masked box, so whatever input checks apply to it are not
        /// attached through this property.
        /// </summary>
        internal virtual MaskedTextBox mskITRUpan
        {
            get
            {
                return _mskITRUpan;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskITRUpan = value;
            }
        }

        internal virtual Label Label137
        {
            get
            {
                return _Label137;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        /// <summary>
        /// Only stores the combo; unlike cboITRUTaxReturn and cboITRUAssyr, a selection change here
        /// reaches no handler through this setter.
        /// </summary>
        internal virtual ComboBox cboITRUITRType
        {
            get
            {
                return _cboITRUITRType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUITRType = value;
            }
        }

        /// <summary>
        /// Grid property whose setter routes the control's Advance event to sprReturn_Advance and
        /// its MouseDown event to sprITRUReturn_MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {
            get
            {
                return _sprITRUReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old control is read into a local first so the handlers are removed from the
                // grid being replaced; otherwise a swapped-out grid would keep calling into this
                // form.
                var withEventsField__sprITRUReturn = _sprITRUReturn;
                // On the first assignment the field is null, so there is nothing to detach and
                // this block is skipped.
                if (withEventsField__sprITRUReturn != null)
                {
                    withEventsField__sprITRUReturn.Advance -= sprReturn_Advance;
                    withEventsField__sprITRUReturn.MouseDown -= sprITRUReturn_MouseDown;
                }

                // The field is updated before it is re-read, so the attach step below works on the
                // new value, not the old one.
                _sprITRUReturn = value;
                withEventsField__sprITRUReturn = _sprITRUReturn;
                // Assigning null leaves the property empty with no handlers attached. Assigning
                // the same grid again first removes and then re-adds each handler, so it still
                // ends with one subscription per event, not two.
                if (withEventsField__sprITRUReturn != null)
                {
                    withEventsField__sprITRUReturn.Advance += sprReturn_Advance;
                    withEventsField__sprITRUReturn.MouseDown += sprITRUReturn_MouseDown;
                }
            }
        }

        /// <summary>
        /// Only stores the sheet reference; setting it here does not attach the sheet to
        /// sprITRUReturn or change what the grid shows.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1
        {
            get
            {
                return _sprITRUReturn_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReturn_Sheet1 = value;
            }
        }

        /// <summary>
        /// The setter keeps cboITRUTaxReturn_SelectedIndexChanged subscribed to whichever combo is
        /// currently assigned.
        /// </summary>
        internal virtual ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach order as the grids: the old combo loses the handler
                // before the field changes, so only one combo at a time raises it.
                var withEventsField__cboITRUTaxReturn = _cboITRUTaxReturn;
                if (withEventsField__cboITRUTaxReturn != null)
                {
                    withEventsField__cboITRUTaxReturn.SelectedIndexChanged -= cboITRUTaxReturn_SelectedIndexChanged;
                }

                _cboITRUTaxReturn = value;
                withEventsField__cboITRUTaxReturn = _cboITRUTaxReturn;
                if (withEventsField__cboITRUTaxReturn != null)
                {
                    withEventsField__cboITRUTaxReturn.SelectedIndexChanged += cboITRUTaxReturn_SelectedIndexChanged;
                }
            }
        }

        /// <summary>
        /// Second grid, wired like sprITRUReturn: Advance goes to sprReasons_Advance and MouseDown
        /// to sprITRUReasons_MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
        {
            get
            {
                return _sprITRUReasons;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Capturing the previous grid here is what lets the handlers come off it before
                // the field is overwritten.
                var withEventsField__sprITRUReasons = _sprITRUReasons;
                if (withEventsField__sprITRUReasons != null)
                {
                    withEventsField__sprITRUReasons.Advance -= sprReasons_Advance;
                    withEventsField__sprITRUReasons.MouseDown -= sprITRUReasons_MouseDown;
                }

                _sprITRUReasons = value;
                withEventsField__sprITRUReasons = _sprITRUReasons;
                if (withEventsField__sprITRUReasons != null)
                {
                    withEventsField__sprITRUReasons.Advance += sprReasons_Advance;
                    withEventsField__sprITRUReasons.MouseDown += sprITRUReasons_MouseDown;
                }
            }
        }

        /// <summary>
        /// Stores the sheet view only; no events are hooked and the grid's sheets are not touched.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1
        {
            get
            {
                return _sprITRUReasons_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReasons_Sheet1 = value;
            }
        }

        /// <summary>
        /// No SelectedIndexChanged handler is attached here, so changing this combo's selection
        /// runs no form code through this property.
        /// </summary>
        internal virtual ComboBox cboITRUTaxcredit
        {
            get
            {
                return _cboITRUTaxcredit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxcredit = value;
            }
        }

        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        /// <summary>
        /// The setter keeps cboITRUAssyr_SelectedIndexChanged attached to the current combo and
        /// removes it from any replaced one.
        /// </summary>
        internal virtual ComboBox cboITRUAssyr
        {
            get
            {
                return _cboITRUAssyr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A null old value skips the removal; a null new value below skips the attach,
                // leaving no subscription.
                var withEventsField__cboITRUAssyr = _cboITRUAssyr;
                if (withEventsField__cboITRUAssyr != null)
                {
                    withEventsField__cboITRUAssyr.SelectedIndexChanged -= cboITRUAssyr_SelectedIndexChanged;
                }

                _cboITRUAssyr = value;
                withEventsField__cboITRUAssyr = _cboITRUAssyr;
                if (withEventsField__cboITRUAssyr != null)
                {
                    withEventsField__cboITRUAssyr.SelectedIndexChanged += cboITRUAssyr_SelectedIndexChanged;
                }
            }
        }

        internal virtual Label Label139
        {
            get
            {
                return _Label139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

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
        /// Separate control from cboITRUfill139 below despite the similar name; each has its own
        /// backing field.
        /// </summary>
        internal virtual ComboBox cboITRUField139
        {
            get
            {
                return _cboITRUField139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUField139 = value;
            }
        }

        internal virtual Label Label142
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

        /// <summary>
        /// Plain text box wrapper; nothing reacts to text changes through this property.
        /// </summary>
        internal virtual TextBox txtITRUAssesseeName
        {
            get
            {
                return _txtITRUAssesseeName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAssesseeName = value;
            }
        }

        internal virtual Label Label155
        {
            get
            {
                return _Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        internal virtual Label Label168
        {
            get
            {
                return _Label168;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }

        internal virtual Label Label169
        {
            get
            {
                return _Label169;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label169 = value;
            }
        }

        /// <summary>
        /// Stored without handlers, like the other plain combos in this file.
        /// </summary>
        internal virtual ComboBox cboITRUpdatingInc
        {
            get
            {
                return _cboITRUpdatingInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUpdatingInc = value;
            }
        }

        internal virtual Label Label170
        {
            get
            {
                return _Label170;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label170 = value;
            }
        }

        /// <summary>
        /// Distinct from cboITRUField139; assigning one does not affect the other.
        /// </summary>
        internal virtual ComboBox cboITRUfill139
        {
            get
            {
                return _cboITRUfill139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUfill139 = value;
            }
        }

        internal virtual Label Label171
        {
            get
            {
                return _Label171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        internal virtual Label Label178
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

        /// <summary>
        /// Separate from txtITRUAdhaarNo; the two boxes have independent fields and neither has
        /// handlers wired here.
        /// </summary>
        internal virtual TextBox txtITRUAdhaarId
        {
            get
            {
                return _txtITRUAdhaarId;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarId = value;
            }
        }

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

        internal virtual Label Label180
        {
            get
            {
                return _Label180;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        /// <summary>
        /// Plain text box; no validation or change handler is attached through this setter.
        /// </summary>
        internal virtual TextBox txtITRUAdhaarNo
        {
            get
            {
                return _txtITRUAdhaarNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarNo = value;
            }
        }

        /// <summary>
        /// The setter moves mskITRUDate_MaskInputRejected, which MaskedTextBox raises when a typed
        /// character does not fit the mask or falls beyond its length.
        /// </summary>
        internal virtual MaskedTextBox mskITRUDate
        {
            get
            {
                return _mskITRUDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removing the handler from the old box first stops a replaced box from still
                // reporting rejected input to this form.
                var withEventsField__mskITRUDate = _mskITRUDate;
                if (withEventsField__mskITRUDate != null)
                {
                    withEventsField__mskITRUDate.MaskInputRejected -= mskITRUDate_MaskInputRejected;
                }

                _mskITRUDate = value;
                withEventsField__mskITRUDate = _mskITRUDate;
                if (withEventsField__mskITRUDate != null)
                {
                    withEventsField__mskITRUDate.MaskInputRejected += mskITRUDate_MaskInputRejected;
                }
            }
        }

        /// <summary>
        /// Wires txtITRUAck_TextChanged, which TextChanged raises for every change to Text,
        /// including ones made in code, not only user typing.
        /// </summary>
        internal virtual TextBox txtITRUAck
        {
            get
            {
                return _txtITRUAck;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same order as the other wired setters: detach from the old box, replace the
                // field, then attach to the new one if it is not null.
                var withEventsField__txtITRUAck = _txtITRUAck;
                if (withEventsField__txtITRUAck != null)
                {
                    withEventsField__txtITRUAck.TextChanged -= txtITRUAck_TextChanged;
                }

                _txtITRUAck = value;
                withEventsField__txtITRUAck = _txtITRUAck;
                if (withEventsField__txtITRUAck != null)
                {
                    withEventsField__txtITRUAck.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        /// <summary>
        /// Plain label wrappers follow from here to the end of the class; none of them wire events.
        /// </summary>
        internal virtual Label Label181
        {
            get
            {
                return _Label181;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        internal virtual Label Label182
        {
            get
            {
                return _Label182;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        internal virtual Label Label177
        {
            get
            {
                return _Label177;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label177 = value;
            }
        }

        internal virtual Label Label167
        {
            get
            {
                return _Label167;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }

        /// <summary>
        /// Last wrapper in this part of the class; like the other labels, its setter only stores
        /// the reference under the form's lock.
        /// </summary>
        internal virtual Label Label183
        {
            get
            {
                return _Label183;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }
    }
}
