/*
 * Exposes the form's controls (text boxes, labels, combo boxes, check boxes, a tab page, a picture
 * box and FarPoint spreadsheets with their sheet views) as virtual properties over backing fields,
 * so every assignment to a control goes through a setter. For controls whose events the form
 * handles, the setter detaches the handlers from the control being replaced and attaches them to
 * the new one, so the handlers follow whichever instance the field currently holds. Several
 * controls share one handler method, so editing any of them runs the same code. Every setter is
 * marked Synchronized, which locks on the form instance while fields and subscriptions are
 * swapped. Controls with no handlers have setters that only store the value.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {
        /// <summary>
        /// Text box whose TextChanged event is routed to txtDed57iia_TextChanged, a handler whose
        /// name refers to a different field; every edit here, typed or set from code, runs that
        /// method.
        /// </summary>
        internal virtual TextBox txtIncreliefus89AOS
        {
            get
            {
                return _txtIncreliefus89AOS;
            }

            // Synchronized on an instance member makes the setter lock on the form object, so two
            // threads cannot interleave the detach, store and attach steps for this or any other
            // synchronized member of the same form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is rebuilt from the method group on each call; removing it from the
                // old control still works because delegates compare equal when target and method
                // match, not by reference.
                EventHandler handler = txtDed57iia_TextChanged;
                // On the first assignment the backing field is still null, so there is nothing to
                // detach; without this check the removal would throw a NullReferenceException.
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged -= handler;
                }

                // The new control is stored before subscribing, and assigning null just leaves the
                // old box detached with no replacement. Reassigning the same instance detaches
                // then reattaches, so it still ends with one subscription from this setter.
                _txtIncreliefus89AOS = value;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Plain label: the setter stores the reference and wires no events, so replacing it has no
        /// side effects.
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

        /// <summary>
        /// SelectedIndexChanged goes to cboNewTaxRegime_SelectedIndexChanged. This event also fires
        /// when code sets SelectedIndex or SelectedItem, so any programmatic selection on this
        /// combo runs the handler as well.
        /// </summary>
        internal virtual ComboBox cboNewTaxRegime
        {
            get
            {
                return _cboNewTaxRegime;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Built fresh on each set; equality by target and method lets the same delegate
                // value be used for both removal and addition below.
                EventHandler handler = cboNewTaxRegime_SelectedIndexChanged;
                if (_cboNewTaxRegime != null)
                {
                    _cboNewTaxRegime.SelectedIndexChanged -= handler;
                }

                _cboNewTaxRegime = value;
                if (_cboNewTaxRegime != null)
                {
                    _cboNewTaxRegime.SelectedIndexChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events; the setter only stores the value.
        /// </summary>
        internal virtual Label lblITR4
        {
            get
            {
                return _lblITR4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblITR4 = value;
            }
        }

        /// <summary>
        /// Label with no events; replacing it only swaps the field.
        /// </summary>
        internal virtual Label Label185
        {
            get
            {
                return _Label185;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        /// <summary>
        /// SelectedIndexChanged is wired to cboOutNewTax_SelectedIndexChanged, following the same
        /// detach, store, attach order as the other combo; a selection made from code also raises
        /// the event.
        /// </summary>
        internal virtual ComboBox cboOutNewTax
        {
            get
            {
                return _cboOutNewTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the previous instance before storing the new one keeps a replaced
                // combo from still calling into this form when its selection changes.
                EventHandler handler = cboOutNewTax_SelectedIndexChanged;
                if (_cboOutNewTax != null)
                {
                    _cboOutNewTax.SelectedIndexChanged -= handler;
                }

                _cboOutNewTax = value;
                if (_cboOutNewTax != null)
                {
                    _cboOutNewTax.SelectedIndexChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with a stored reference only.
        /// </summary>
        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        /// <summary>
        /// No TextChanged handler is attached here, so editing this box triggers nothing through
        /// this property.
        /// </summary>
        internal virtual TextBox txtForm10IEAAckNo
        {
            get
            {
                return _txtForm10IEAAckNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo = value;
            }
        }

        /// <summary>
        /// Masked text box held without event wiring; reading or validating its text happens
        /// elsewhere in the form, not in this setter.
        /// </summary>
        internal virtual MaskedTextBox mskForm10IEADate
        {
            get
            {
                return _mskForm10IEADate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate = value;
            }
        }

        /// <summary>
        /// Plain label setter.
        /// </summary>
        internal virtual Label Label173
        {
            get
            {
                return _Label173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        /// <summary>
        /// Shares txtGTO44ADAOther_TextChanged with txtGTO44ADAOther and txtGTO44ADAaccount, so
        /// editing any of the three runs that one handler; it cannot tell from the subscription
        /// alone which box changed except through its sender argument.
        /// </summary>
        internal virtual TextBox txtGTO44ADACash
        {
            get
            {
                return _txtGTO44ADACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is txtGTO44ADAOther_TextChanged, not a method named after this box;
                // the three related boxes deliberately point at the same method.
                EventHandler handler = txtGTO44ADAOther_TextChanged;
                if (_txtGTO44ADACash != null)
                {
                    _txtGTO44ADACash.TextChanged -= handler;
                }

                _txtGTO44ADACash = value;
                if (_txtGTO44ADACash != null)
                {
                    _txtGTO44ADACash.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label186
        {
            get
            {
                return _Label186;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label186 = value;
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label187
        {
            get
            {
                return _Label187;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label187 = value;
            }
        }

        /// <summary>
        /// Second of the three text boxes sharing txtGTO44ADAOther_TextChanged; replacing this
        /// control moves only this box's subscription, the other two keep theirs.
        /// </summary>
        internal virtual TextBox txtGTO44ADAOther
        {
            get
            {
                return _txtGTO44ADAOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtGTO44ADAOther_TextChanged;
                if (_txtGTO44ADAOther != null)
                {
                    _txtGTO44ADAOther.TextChanged -= handler;
                }

                _txtGTO44ADAOther = value;
                if (_txtGTO44ADAOther != null)
                {
                    _txtGTO44ADAOther.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Third box on txtGTO44ADAOther_TextChanged. Setting its Text from inside that handler
        /// would raise TextChanged again and re-enter the same method.
        /// </summary>
        internal virtual TextBox txtGTO44ADAaccount
        {
            get
            {
                return _txtGTO44ADAaccount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtGTO44ADAOther_TextChanged;
                if (_txtGTO44ADAaccount != null)
                {
                    _txtGTO44ADAaccount.TextChanged -= handler;
                }

                _txtGTO44ADAaccount = value;
                if (_txtGTO44ADAaccount != null)
                {
                    _txtGTO44ADAaccount.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label188
        {
            get
            {
                return _Label188;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label188 = value;
            }
        }

        /// <summary>
        /// TextChanged is routed to txtGTOother_TextChanged, a handler whose name refers to a
        /// different box; each edit here runs that method.
        /// </summary>
        internal virtual TextBox txtGTOCash
        {
            get
            {
                return _txtGTOCash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same add-and-remove pattern; only the handler target differs from the 44AD group
                // above.
                EventHandler handler = txtGTOother_TextChanged;
                if (_txtGTOCash != null)
                {
                    _txtGTOCash.TextChanged -= handler;
                }

                _txtGTOCash = value;
                if (_txtGTOCash != null)
                {
                    _txtGTOCash.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label174
        {
            get
            {
                return _Label174;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label174 = value;
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label189
        {
            get
            {
                return _Label189;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label189 = value;
            }
        }

        /// <summary>
        /// Picture box used as a clickable control: its Click event is wired to
        /// piclocknewregime_Click.
        /// </summary>
        internal virtual PictureBox piclocknewregime
        {
            get
            {
                return _piclocknewregime;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only Click is handled; other mouse events on the picture box reach no handler
                // through this setter.
                EventHandler handler = piclocknewregime_Click;
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click -= handler;
                }

                _piclocknewregime = value;
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click += handler;
                }
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label480
        {
            get
            {
                return _Label480;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        /// <summary>
        /// Spreadsheet with four handlers (Advance, Enter, Leave, MouseDown), all moved together
        /// whenever the control is replaced, so a new spreadsheet never ends up with only some of
        /// them.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {
            get
            {
                return _spr80U;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance uses FarPoint's own AdvanceEventHandler delegate type, while Enter and
                // Leave are standard EventHandler and MouseDown is a MouseEventHandler; each
                // delegate must match its event's type.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80U_Advance;
                EventHandler Enter = spr80U_Enter;
                EventHandler Leave = spr80U_Leave;
                MouseEventHandler mouseEventHandler = spr80U_MouseDown;
                // The old spreadsheet loses all four subscriptions before the field changes, so it
                // no longer calls into the form after being swapped out.
                if (_spr80U != null)
                {
                    _spr80U.Advance -= AdvanceEventHandler;
                    _spr80U.Enter -= Enter;
                    _spr80U.Leave -= Leave;
                    _spr80U.MouseDown -= mouseEventHandler;
                }

                // With a null value every handler stays detached and the field ends up null; code
                // reading spr80U afterwards must handle that.
                _spr80U = value;
                if (_spr80U != null)
                {
                    _spr80U.Advance += AdvanceEventHandler;
                    _spr80U.Enter += Enter;
                    _spr80U.Leave += Leave;
                    _spr80U.MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet view of spr80U held in its own field; this setter does not attach it to the
        /// spreadsheet, so the two properties are set independently.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get
            {
                return _spr80U_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label474
        {
            get
            {
                return _Label474;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label474 = value;
            }
        }

        /// <summary>
        /// Same four-handler wiring as spr80U, but with the spr80DD_* methods, so the two grids do
        /// not share handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80DD
        {
            get
            {
                return _spr80DD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each delegate targets a method specific to this grid, so events from spr80DD
                // never reach the spr80U handlers.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80DD_Advance;
                EventHandler Enter = spr80DD_Enter;
                EventHandler Leave = spr80DD_Leave;
                MouseEventHandler mouseEventHandler = spr80DD_MouseDown;
                if (_spr80DD != null)
                {
                    _spr80DD.Advance -= AdvanceEventHandler;
                    _spr80DD.Enter -= Enter;
                    _spr80DD.Leave -= Leave;
                    _spr80DD.MouseDown -= mouseEventHandler;
                }

                // Stored between detach and attach, the same order as the other spreadsheets.
                _spr80DD = value;
                if (_spr80DD != null)
                {
                    _spr80DD.Advance += AdvanceEventHandler;
                    _spr80DD.Enter += Enter;
                    _spr80DD.Leave += Leave;
                    _spr80DD.MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet view of spr80DD stored alone, with no link made to the spreadsheet here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            get
            {
                return _spr80DD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        /// <summary>
        /// No handler, so changes to this box raise nothing through this property; any total
        /// involving it has to be recomputed by other code.
        /// </summary>
        internal virtual TextBox txt80GGCOther
        {
            get
            {
                return _txt80GGCOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCOther = value;
            }
        }

        /// <summary>
        /// Stored without events, like the other 80GGC text boxes.
        /// </summary>
        internal virtual TextBox txt80GGCCash
        {
            get
            {
                return _txt80GGCCash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCCash = value;
            }
        }

        /// <summary>
        /// Stored without events; nothing here recalculates it when related fields change.
        /// </summary>
        internal virtual TextBox txt80GGCeligibleamt
        {
            get
            {
                return _txt80GGCeligibleamt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCeligibleamt = value;
            }
        }

        /// <summary>
        /// Plain text box; this setter does not update it from any other field.
        /// </summary>
        internal virtual TextBox txt80GGCTotal
        {
            get
            {
                return _txt80GGCTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCTotal = value;
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label473
        {
            get
            {
                return _Label473;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        /// <summary>
        /// Spreadsheet with five handlers, the only one here that also handles Change, so cell
        /// edits in this grid reach spr80GGC_Change as well as the focus and mouse handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get
            {
                return _spr80GGC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The subscription order here (Advance, MouseDown, Leave, Enter, Change) differs
                // from the other grids; it only fixes the order handlers are added, and each event
                // has one handler from this setter.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GGC_Advance;
                MouseEventHandler mouseEventHandler = spr80GGC_MouseDown;
                EventHandler Leave = spr80GGC_Leave;
                EventHandler Enter = spr80GGC_Enter;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GGC_Change;
                // All five handlers come off the old grid before the field changes, so a replaced
                // grid raises no Change events into this form.
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance -= AdvanceEventHandler;
                    _spr80GGC.MouseDown -= mouseEventHandler;
                    _spr80GGC.Leave -= Leave;
                    _spr80GGC.Enter -= Enter;
                    _spr80GGC.Change -= ChangeEventHandler;
                }

                // A null value leaves the field empty and every handler detached.
                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance += AdvanceEventHandler;
                    _spr80GGC.MouseDown += mouseEventHandler;
                    _spr80GGC.Leave += Leave;
                    _spr80GGC.Enter += Enter;
                    _spr80GGC.Change += ChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet view of spr80GGC, set independently of the spreadsheet itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get
            {
                return _spr80GGC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Combo with no SelectedIndexChanged wiring, so picking a value triggers nothing through
        /// this property.
        /// </summary>
        internal virtual ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label466
        {
            get
            {
                return _Label466;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        /// <summary>
        /// Plain text box, not part of the three-box group that shares
        /// txtGTO44ADAOther_TextChanged.
        /// </summary>
        internal virtual TextBox txtGTO44AD
        {
            get
            {
                return _txtGTO44AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtGTO44AD = value;
            }
        }

        /// <summary>
        /// Check box without CheckedChanged wiring here; its state is only read by other code.
        /// </summary>
        internal virtual CheckBox chkprintdate
        {
            get
            {
                return _chkprintdate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkprintdate = value;
            }
        }

        /// <summary>
        /// Check box stored without events; toggling it runs no handler through this setter.
        /// </summary>
        internal virtual CheckBox ChkuploadITR
        {
            get
            {
                return _ChkuploadITR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ChkuploadITR = value;
            }
        }

        /// <summary>
        /// Tab page stored by reference only.
        /// </summary>
        internal virtual TabPage TabPage9
        {
            get
            {
                return _TabPage9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label184
        {
            get
            {
                return _Label184;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        /// <summary>
        /// Masked text box held without events.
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

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label190
        {
            get
            {
                return _Label190;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label190 = value;
            }
        }

        /// <summary>
        /// Combo without event wiring.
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
        /// Spreadsheet whose Advance event is routed to sprReturn_Advance, a handler whose name
        /// does not carry the ITRU prefix, while MouseDown goes to sprITRUReturn_MouseDown.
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
                // The Advance handler name differs from the field's own naming; the mismatch is
                // only in naming, and the delegate type still has to be FarPoint's
                // AdvanceEventHandler.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprReturn_Advance;
                MouseEventHandler mouseEventHandler = sprITRUReturn_MouseDown;
                // Both handlers are removed from the previous grid before the new one is stored.
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance -= AdvanceEventHandler;
                    _sprITRUReturn.MouseDown -= mouseEventHandler;
                }

                _sprITRUReturn = value;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance += AdvanceEventHandler;
                    _sprITRUReturn.MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet view of sprITRUReturn, stored with no link to the spreadsheet.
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
        /// Combo without event wiring.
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
                _cboITRUTaxReturn = value;
            }
        }

        /// <summary>
        /// Spreadsheet whose Advance event goes to sprReasons_Advance and MouseDown to
        /// sprITRUReasons_MouseDown; it handles fewer events than the spr80 grids, with no Enter or
        /// Leave handlers.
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
                // Delegates built from the named methods; their equality by target and method lets
                // the removal below find them.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprReasons_Advance;
                MouseEventHandler mouseEventHandler = sprITRUReasons_MouseDown;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance -= AdvanceEventHandler;
                    _sprITRUReasons.MouseDown -= mouseEventHandler;
                }

                // Stored between detach and attach so the handlers follow the current instance.
                _sprITRUReasons = value;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance += AdvanceEventHandler;
                    _sprITRUReasons.MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet view of sprITRUReasons, set separately from the spreadsheet.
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
        /// Combo without event wiring.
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

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label191
        {
            get
            {
                return _Label191;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label191 = value;
            }
        }

        /// <summary>
        /// SelectedIndexChanged goes to cboITRUAssyr_SelectedIndexChanged; it is the only combo in
        /// the ITRU group wired to a handler here, so changing this selection, including from code,
        /// runs it.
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
                // Same detach, store, attach order as the other combos, so the handler never stays
                // on a replaced instance.
                EventHandler handler = cboITRUAssyr_SelectedIndexChanged;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged -= handler;
                }

                _cboITRUAssyr = value;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label192
        {
            get
            {
                return _Label192;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label192 = value;
            }
        }

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label193
        {
            get
            {
                return _Label193;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label193 = value;
            }
        }

        /// <summary>
        /// Combo without event wiring.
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

        /// <summary>
        /// Label without events.
        /// </summary>
        internal virtual Label Label194
        {
            get
            {
                return _Label194;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label194 = value;
            }
        }

        /// <summary>
        /// Text box stored without a TextChanged handler; edits here run nothing through this
        /// property.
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
    }
}
