/*
 * Wraps five of the form's controls (three combo boxes and two spread grids) in properties whose
 * setters move the form's event handlers from whatever control was stored before to the one being
 * assigned. Each setter removes the handlers from the old backing field, stores the new value,
 * then adds the same handlers to it, so the handlers stay attached to exactly one instance at a
 * time. Assigning null only detaches. Reassigning the same control detaches and then reattaches
 * it, so handlers are never subscribed twice.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        internal virtual ComboBox cboSevenProvo
        {
            get { return _cboSevenProvo; }
            // Synchronized on an instance setter takes a lock on the form object for the whole
            // swap, so two assignments cannot interleave their detach and attach steps. The getter
            // has no such lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching must come before the field is overwritten; afterwards the old control
                // would be unreachable here and would keep calling this form's handler.
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= cboSevenProvo_SelectedIndexChanged;
                }
                // Storing before attaching means any handler that reads the property sees the new
                // control.
                _cboSevenProvo = value;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += cboSevenProvo_SelectedIndexChanged;
                }
            }
        }

        internal virtual ComboBox cboResStatus
        {
            get { return _cboResStatus; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged -= cboResStatus_SelectedIndexChanged;
                }
                _cboResStatus = value;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged += cboResStatus_SelectedIndexChanged;
                }
            }
        }

        /// <summary>
        /// Enter, Leave and MouseDown are reached through the Control cast as the standard control
        /// events, while Advance is an event of the spread control itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
        {
            get { return _sprUnlisted; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The same four handlers are removed here as are added below, so a replaced grid
                // keeps no subscriptions to this form.
                if (_sprUnlisted != null)
                {
                    ((Control)_sprUnlisted).Enter -= sprUnlisted_Enter;
                    ((Control)_sprUnlisted).Leave -= sprUnlisted_Leave;
                    _sprUnlisted.Advance -= sprUnlisted_Advance;
                    ((Control)_sprUnlisted).MouseDown -= sprUnlisted_MouseDown;
                }
                _sprUnlisted = value;
                if (_sprUnlisted != null)
                {
                    ((Control)_sprUnlisted).Enter += sprUnlisted_Enter;
                    ((Control)_sprUnlisted).Leave += sprUnlisted_Leave;
                    _sprUnlisted.Advance += sprUnlisted_Advance;
                    ((Control)_sprUnlisted).MouseDown += sprUnlisted_MouseDown;
                }
            }
        }

        /// <summary>
        /// This follows the same swap pattern as the other grid, with its own four handlers; only
        /// the order in which the handlers are listed differs.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDirector
        {
            get { return _sprDirector; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprDirector != null)
                {
                    _sprDirector.Advance -= sprDirector_Advance;
                    ((Control)_sprDirector).Enter -= sprDirector_Enter;
                    ((Control)_sprDirector).Leave -= sprDirector_Leave;
                    ((Control)_sprDirector).MouseDown -= sprDirector_MouseDown;
                }
                _sprDirector = value;
                if (_sprDirector != null)
                {
                    _sprDirector.Advance += sprDirector_Advance;
                    ((Control)_sprDirector).Enter += sprDirector_Enter;
                    ((Control)_sprDirector).Leave += sprDirector_Leave;
                    ((Control)_sprDirector).MouseDown += sprDirector_MouseDown;
                }
            }
        }

        /// <summary>
        /// This follows the same single-handler pattern as the other combo boxes; a selection
        /// change on the new control reaches only this form's handler.
        /// </summary>
        internal virtual ComboBox cboReturnCode
        {
            get { return _cboReturnCode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged -= cboReturnCode_SelectedIndexChanged;
                }
                _cboReturnCode = value;
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged += cboReturnCode_SelectedIndexChanged;
                }
            }
        }
    }
}
