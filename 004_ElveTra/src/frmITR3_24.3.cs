/*
 * Exposes the form's controls as properties whose setters move event subscriptions from the
 * control being replaced to the one being assigned. Each setter builds its handler delegates,
 * detaches them from the old control if there is one, stores the new control in its backing field,
 * and then attaches them to it. Assigning null therefore just detaches the handlers, and assigning
 * a new control never leaves two controls wired to one property. Labels, picture boxes and buttons
 * get a Click handler, text boxes a TextChanged handler, and the FpSpread grids get a mix of
 * mouse, Advance, focus and Change handlers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {

        /// <summary>
        /// Reading this property returns the stored label; assigning it moves the Click
        /// subscription from the previous label to the new one.
        /// </summary>
        internal virtual Label lblDITLogin
        {
            get { return _lblDITLogin; }
            // Synchronized takes a lock on this form instance for the whole setter, so two
            // assignments cannot interleave their detach, store and attach steps; the getter takes
            // no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removal with -= succeeds even though this delegate is a new instance, because
                // delegates compare equal when their target and method match.
                EventHandler clickHandler = lblDITLogin_Click;
                // The null check matters on the first assignment, when the backing field has not
                // been set yet, and after null has been assigned.
                if (_lblDITLogin != null)
                    _lblDITLogin.Click -= clickHandler;
                // The field is replaced only after the old control has been detached, so the old
                // control stops calling lblDITLogin_Click before the new one is stored.
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                    _lblDITLogin.Click += clickHandler;
            }
        }

        /// <summary>
        /// Edits in this box run txtPGFromBusiness_TextChanged, so whatever that handler
        /// recalculates follows every keystroke here.
        /// </summary>
        internal virtual TextBox txtBP115BBF
        {
            get { return _txtBP115BBF; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtPGFromBusiness_TextChanged;
                if (_txtBP115BBF != null)
                    _txtBP115BBF.TextChanged -= textChangedHandler;
                _txtBP115BBF = value;
                if (_txtBP115BBF != null)
                    _txtBP115BBF.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Text changes in this box are routed to txtTaxPybleOnRebate_TextChanged rather than a
        /// handler carrying this box's own name.
        /// </summary>
        internal virtual TextBox txtTotSurcharge
        {
            get { return _txtTotSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtTaxPybleOnRebate_TextChanged;
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged -= textChangedHandler;
                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Each TextChanged on this box runs txtSurcharge25per_TextChanged, including changes made
        /// in code, not only typed ones.
        /// </summary>
        internal virtual TextBox txtSurcharge25per
        {
            get { return _txtSurcharge25per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtSurcharge25per_TextChanged;
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged -= textChangedHandler;
                _txtSurcharge25per = value;
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// The grid is wired to two events: a mouse press and the FpSpread Advance event, each
        /// handled by a method named after this grid.
        /// </summary>
        internal virtual FpSpread sprImmovableAsset
        {
            get { return _sprImmovableAsset; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler mouseDownHandler = sprImmovableAsset_MouseDown;
                AdvanceEventHandler advanceHandler = sprImmovableAsset_Advance;
                // Both handlers are removed together so a replaced grid is left with neither, and
                // both are added to the new grid in the same order.
                if (_sprImmovableAsset != null)
                {
                    ((Control)_sprImmovableAsset).MouseDown -= mouseDownHandler;
                    // MouseDown is reached through a Control cast so the subscription binds to the
                    // event as declared on Control, while Advance is taken from FpSpread itself.
                    _sprImmovableAsset.Advance -= advanceHandler;
                }
                _sprImmovableAsset = value;
                if (_sprImmovableAsset != null)
                {
                    ((Control)_sprImmovableAsset).MouseDown += mouseDownHandler;
                    _sprImmovableAsset.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// Four handlers are kept in step here: Advance, MouseDown, and the focus events Enter and
        /// Leave, so the form can react when focus moves into or out of this grid.
        /// </summary>
        internal virtual FpSpread sprAOPDetails
        {
            get { return _sprAOPDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceHandler = sprAOPDetails_Advance;
                MouseEventHandler mouseDownHandler = sprAOPDetails_MouseDown;
                EventHandler enterHandler = sprAOPDetails_Enter;
                EventHandler leaveHandler = sprAOPDetails_Leave;
                if (_sprAOPDetails != null)
                {
                    // Every handler removed below is added again in the matching block after the
                    // field is replaced, keeping the two lists the same.
                    _sprAOPDetails.Advance -= advanceHandler;
                    ((Control)_sprAOPDetails).MouseDown -= mouseDownHandler;
                    ((Control)_sprAOPDetails).Enter -= enterHandler;
                    ((Control)_sprAOPDetails).Leave -= leaveHandler;
                }
                _sprAOPDetails = value;
                if (_sprAOPDetails != null)
                {
                    _sprAOPDetails.Advance += advanceHandler;
                    ((Control)_sprAOPDetails).MouseDown += mouseDownHandler;
                    ((Control)_sprAOPDetails).Enter += enterHandler;
                    ((Control)_sprAOPDetails).Leave += leaveHandler;
                }
            }
        }

        /// <summary>
        /// Follows the same two-event wiring as the immovable asset grid, with MouseDown and
        /// Advance handlers specific to this grid.
        /// </summary>
        internal virtual FpSpread sprBankForeign
        {
            get { return _sprBankForeign; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler mouseDownHandler = sprBankForeign_MouseDown;
                AdvanceEventHandler advanceHandler = sprBankForeign_Advance;
                if (_sprBankForeign != null)
                {
                    ((Control)_sprBankForeign).MouseDown -= mouseDownHandler;
                    _sprBankForeign.Advance -= advanceHandler;
                }
                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    ((Control)_sprBankForeign).MouseDown += mouseDownHandler;
                    _sprBankForeign.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// Clicking the picture runs picFin_Click; assigning a different picture box moves that
        /// subscription to it.
        /// </summary>
        internal virtual PictureBox picFin
        {
            get { return _picFin; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = picFin_Click;
                if (_picFin != null)
                    _picFin.Click -= clickHandler;
                _picFin = value;
                if (_picFin != null)
                    _picFin.Click += clickHandler;
            }
        }

        /// <summary>
        /// This box's TextChanged event is handled by txtInt234A_TextChanged, so it shares that
        /// handler's logic.
        /// </summary>
        internal virtual TextBox txtInt234F
        {
            get { return _txtInt234F; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtInt234A_TextChanged;
                if (_txtInt234F != null)
                    _txtInt234F.TextChanged -= textChangedHandler;
                _txtInt234F = value;
                if (_txtInt234F != null)
                    _txtInt234F.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Both this box and txtOSDed58 use txtOtherGrossIncome_TextChanged, so a change in either
        /// one runs the same handler.
        /// </summary>
        internal virtual TextBox txtOSDed59
        {
            get { return _txtOSDed59; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed59 != null)
                    _txtOSDed59.TextChanged -= textChangedHandler;
                _txtOSDed59 = value;
                if (_txtOSDed59 != null)
                    _txtOSDed59.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Same handler as txtOSDed59, so this pair of boxes triggers identical processing on every
        /// text change.
        /// </summary>
        internal virtual TextBox txtOSDed58
        {
            get { return _txtOSDed58; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed58 != null)
                    _txtOSDed58.TextChanged -= textChangedHandler;
                _txtOSDed58 = value;
                if (_txtOSDed58 != null)
                    _txtOSDed58.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Shares txtReceiptRaceHorse_TextChanged with txtOSDed58RaceHor; either box changing runs
        /// that one handler.
        /// </summary>
        internal virtual TextBox txtOSDed59RaceHor
        {
            get { return _txtOSDed59RaceHor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed59RaceHor != null)
                    _txtOSDed59RaceHor.TextChanged -= textChangedHandler;
                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor != null)
                    _txtOSDed59RaceHor.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Paired with txtOSDed59RaceHor on the same TextChanged handler.
        /// </summary>
        internal virtual TextBox txtOSDed58RaceHor
        {
            get { return _txtOSDed58RaceHor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed58RaceHor != null)
                    _txtOSDed58RaceHor.TextChanged -= textChangedHandler;
                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor != null)
                    _txtOSDed58RaceHor.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Assigning the button moves the btnBussMaster_Click subscription, so only the currently
        /// stored button runs it.
        /// </summary>
        internal virtual Button btnBussMaster
        {
            get { return _btnBussMaster; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = btnBussMaster_Click;
                if (_btnBussMaster != null)
                    _btnBussMaster.Click -= clickHandler;
                _btnBussMaster = value;
                if (_btnBussMaster != null)
                    _btnBussMaster.Click += clickHandler;
            }
        }

        /// <summary>
        /// This grid also subscribes to the FpSpread Change event, besides MouseDown and Advance,
        /// so cell edits reach sprOtherAllowanceDetails_Change.
        /// </summary>
        internal virtual FpSpread sprOtherAllowanceDetails
        {
            get { return _sprOtherAllowanceDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler changeHandler = sprOtherAllowanceDetails_Change;
                MouseEventHandler mouseDownHandler = sprOtherAllowanceDetails_MouseDown;
                AdvanceEventHandler advanceHandler = sprOtherAllowanceDetails_Advance;
                if (_sprOtherAllowanceDetails != null)
                {
                    // Change is removed first and added first below; the three events are handled
                    // as one set on each grid.
                    _sprOtherAllowanceDetails.Change -= changeHandler;
                    ((Control)_sprOtherAllowanceDetails).MouseDown -= mouseDownHandler;
                    _sprOtherAllowanceDetails.Advance -= advanceHandler;
                }
                _sprOtherAllowanceDetails = value;
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Change += changeHandler;
                    ((Control)_sprOtherAllowanceDetails).MouseDown += mouseDownHandler;
                    _sprOtherAllowanceDetails.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// Text changes here run txtSTCGSpecialRateIndiaDTAA_TextChanged, the handler named for
        /// this box.
        /// </summary>
        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get { return _txtSTCGSpecialRateIndiaDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtSTCGSpecialRateIndiaDTAA_TextChanged;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged -= textChangedHandler;
                _txtSTCGSpecialRateIndiaDTAA = value;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged += textChangedHandler;
            }
        }
    }
}
