/*
 * Wraps each of the form's text boxes and spreadsheet grids in a property whose setter moves event
 * subscriptions from the control previously held to the one being assigned. The assigned control
 * then raises the form's handlers, and the replaced one stops raising them. Every setter follows
 * the same order: build the handler delegates, detach them from the current backing field if it is
 * non-null, store the new value, then attach them if that value is non-null. Assigning null
 * therefore only unhooks, and reassigning the same control detaches before reattaching. Several
 * inputs share one handler method, so an edit in any of them runs the same code.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {

        /// <summary>
        /// Routes the TextChanged event of the assigned box to txtOtherGrossIncome_TextChanged. The
        /// property is internal and virtual, so a derived form that overrides it replaces this
        /// wiring.
        /// </summary>
        internal virtual TextBox txtOtherGrossIncome
        {
            // Returns the backing field without locking, unlike the setter.
            get
            {
                return _txtOtherGrossIncome;
            }

            // On an instance member, Synchronized makes the setter lock the form instance for its
            // whole body. Two threads assigning at once therefore cannot interleave the detach,
            // store and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on every set, but -= still finds the earlier one
                // because delegates compare equal when they share target and method.
                var handler = new EventHandler(this.txtOtherGrossIncome_TextChanged);
                // Skips detaching on the first assignment, when nothing has been stored yet.
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged -= handler;
                }

                // The field is replaced only after the old control is unhooked. Storing first
                // would leave the old control with no reference through which to remove its
                // subscription.
                _txtOtherGrossIncome = value;
                // A null value stops here, so setting the property to null leaves the old box
                // detached and nothing attached.
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Only the Change event of this grid is handled. Advance, mouse and edit events raise
        /// nothing through this wiring.
        /// </summary>
        internal virtual FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // FarPoint's ChangeEventHandler is named in full so it is not confused with
                // another delegate type of the same name.
                var handler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprCurrYearSetoff_Change);
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= handler;
                }

                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += handler;
                }
            }
        }

        /// <summary>
        /// Same single-event pattern as sprCurrYearSetoff, bound to sprSetoffBfLosses_Change.
        /// </summary>
        internal virtual FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler method belongs to this grid alone and is not shared with the other
                // setoff grids.
                var handler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSetoffBfLosses_Change);
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= handler;
                }

                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += handler;
                }
            }
        }

        /// <summary>
        /// Handles only Change, through sprBfCfLosses_Change, following the detach, store, attach
        /// order used throughout.
        /// </summary>
        internal virtual FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprBfCfLosses_Change);
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change -= handler;
                }

                _sprBfCfLosses = value;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change += handler;
                }
            }
        }

        /// <summary>
        /// Wires four events to this grid: Advance, MouseDown, Change and EditChange, each to its
        /// own spr80GB_ method.
        /// </summary>
        internal virtual FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Local names such as AdvanceEventHandler shadow the delegate type names. Each is
                // a delegate instance, not a type.
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GB_Advance);
                var MouseEventHandler = new MouseEventHandler(this.spr80GB_MouseDown);
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GB_Change);
                var EditChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GB_EditChange);
                // Every event attached in the lower block is also detached here, so replacing the
                // grid leaves no handler on the old one.
                if (_spr80GB != null)
                {
                    // MouseDown is subscribed through a cast to Control, so it binds to the event
                    // declared on the Control base type. The other events are FpSpread's own.
                    _spr80GB.Advance -= AdvanceEventHandler;
                    ((Control)_spr80GB).MouseDown -= MouseEventHandler;
                    _spr80GB.Change -= ChangeEventHandler;
                    _spr80GB.EditChange -= EditChangeEventHandler;
                }

                // The new grid receives the same four handlers in the same order they were removed
                // from the old one.
                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += AdvanceEventHandler;
                    ((Control)_spr80GB).MouseDown += MouseEventHandler;
                    _spr80GB.Change += ChangeEventHandler;
                    _spr80GB.EditChange += EditChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// Of the grids in this class, this is the only one that also subscribes to CellClick. In
        /// all, it wires five events.
        /// </summary>
        internal virtual FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GA_Advance);
                // CellClick is a FarPoint event with its own delegate type, distinct from the
                // Control MouseDown added below.
                var CellClickEventHandler = new FarPoint.Win.Spread.CellClickEventHandler(this.spr80GA_CellClick);
                var MouseEventHandler = new MouseEventHandler(this.spr80GA_MouseDown);
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GA_Change);
                var EditChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GA_EditChange);
                if (_spr80GA != null)
                {
                    // The removal list matches the attach list one for one. Adding an event to
                    // only one block would either leak it on the old grid or leave it unwired on
                    // the new one.
                    _spr80GA.Advance -= AdvanceEventHandler;
                    _spr80GA.CellClick -= CellClickEventHandler;
                    ((Control)_spr80GA).MouseDown -= MouseEventHandler;
                    _spr80GA.Change -= ChangeEventHandler;
                    _spr80GA.EditChange -= EditChangeEventHandler;
                }

                // Stored between the two blocks so the old reference is still available for
                // removal above.
                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += AdvanceEventHandler;
                    _spr80GA.CellClick += CellClickEventHandler;
                    ((Control)_spr80GA).MouseDown += MouseEventHandler;
                    _spr80GA.Change += ChangeEventHandler;
                    _spr80GA.EditChange += EditChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// Alongside the usual Advance, MouseDown, Change and EditChange, this grid subscribes to
        /// Paint, which runs spr80GD_Paint whenever the control repaints.
        /// </summary>
        internal virtual FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GD_Advance);
                // Paint is attached through the Control cast, like MouseDown, since it is the
                // WinForms painting event.
                var PaintEventHandler = new PaintEventHandler(this.spr80GD_Paint);
                var MouseEventHandler = new MouseEventHandler(this.spr80GD_MouseDown);
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GD_Change);
                var EditChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GD_EditChange);
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= AdvanceEventHandler;
                    ((Control)_spr80GD).Paint -= PaintEventHandler;
                    ((Control)_spr80GD).MouseDown -= MouseEventHandler;
                    _spr80GD.Change -= ChangeEventHandler;
                    _spr80GD.EditChange -= EditChangeEventHandler;
                }

                // A null value detaches all five handlers and attaches none.
                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += AdvanceEventHandler;
                    ((Control)_spr80GD).Paint += PaintEventHandler;
                    ((Control)_spr80GD).MouseDown += MouseEventHandler;
                    _spr80GD.Change += ChangeEventHandler;
                    _spr80GD.EditChange += EditChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// Wired the same way as spr80GD, with Paint, MouseDown, Advance, Change and EditChange
        /// each bound to a spr80GC_ method.
        /// </summary>
        internal virtual FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Five delegates are created per assignment even when the old value is null and
                // only the attach block runs.
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GC_Advance);
                var PaintEventHandler = new PaintEventHandler(this.spr80GC_Paint);
                var MouseEventHandler = new MouseEventHandler(this.spr80GC_MouseDown);
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GC_Change);
                var EditChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GC_EditChange);
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= AdvanceEventHandler;
                    ((Control)_spr80GC).Paint -= PaintEventHandler;
                    ((Control)_spr80GC).MouseDown -= MouseEventHandler;
                    _spr80GC.Change -= ChangeEventHandler;
                    _spr80GC.EditChange -= EditChangeEventHandler;
                }

                // Replacing this grid moves all five subscriptions together.
                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += AdvanceEventHandler;
                    ((Control)_spr80GC).Paint += PaintEventHandler;
                    ((Control)_spr80GC).MouseDown += MouseEventHandler;
                    _spr80GC.Change += ChangeEventHandler;
                    _spr80GC.EditChange += EditChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// Binds TextChanged to txtTotalDonations_TextChanged, a handler used only by this box.
        /// </summary>
        internal virtual TextBox txtTotalDonations
        {
            get
            {
                return _txtTotalDonations;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(this.txtTotalDonations_TextChanged);
                if (_txtTotalDonations != null)
                {
                    _txtTotalDonations.TextChanged -= handler;
                }

                _txtTotalDonations = value;
                if (_txtTotalDonations != null)
                {
                    _txtTotalDonations.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// This box raises txtAmtDonationA_TextChanged, not a handler of its own name. The same
        /// method is shared by boxes A, B, C and D.
        /// </summary>
        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Because the method is shared, code inside it can tell the four boxes apart only
                // through the sender argument.
                var handler = new EventHandler(this.txtAmtDonationA_TextChanged);
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= handler;
                }

                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Shares txtAmtDonationA_TextChanged with the other donation amount boxes, so editing C
        /// runs the same handler as editing A.
        /// </summary>
        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(this.txtAmtDonationA_TextChanged);
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= handler;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Third user of the shared donation handler, wired the same way as C and D.
        /// </summary>
        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(this.txtAmtDonationA_TextChanged);
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= handler;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The box whose name matches the shared handler. Its setter is wired identically to those
        /// of B, C and D.
        /// </summary>
        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The same method is subscribed from four setters, so each box carries its own
                // subscription and one edit raises the handler once, for that box.
                var handler = new EventHandler(this.txtAmtDonationA_TextChanged);
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= handler;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Only Advance and MouseDown are wired. No Change handler is attached here, so cell edits
        /// in this grid raise no handler through this property.
        /// </summary>
        internal virtual FpSpread sprMinorIncome
        {
            get
            {
                return _sprMinorIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprMinorIncome_Advance);
                // MouseDown is attached through the Control cast, as on the other grids.
                var MouseEventHandler = new MouseEventHandler(this.sprMinorIncome_MouseDown);
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance -= AdvanceEventHandler;
                    ((Control)_sprMinorIncome).MouseDown -= MouseEventHandler;
                }

                _sprMinorIncome = value;
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance += AdvanceEventHandler;
                    ((Control)_sprMinorIncome).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Bound to txtGrossAgri_TextChanged, which is shared with txtGrossAgri and
        /// txtInterestExmptIncome.
        /// </summary>
        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A change in this box runs the same method as a change in the agricultural income
                // box.
                var handler = new EventHandler(this.txtGrossAgri_TextChanged);
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= handler;
                }

                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Builds two delegates to txtGrossAgri_TextChanged and attaches both. The detach block
        /// removes both under the delegate equality rule, so after any assignment two are attached.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(this.txtGrossAgri_TextChanged);
                var handler1 = new EventHandler(this.txtGrossAgri_TextChanged);
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged -= handler;
                    _txtGrossAgri.TextChanged -= handler1;
                }

                // The stored box then receives both subscriptions in the block below.
                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged += handler;
                    _txtGrossAgri.TextChanged += handler1;
                }
            }
        }

        /// <summary>
        /// Third box wired to txtGrossAgri_TextChanged. Edits here, in txtGrossAgri or in
        /// txtOtherExemptIncome all run that one method.
        /// </summary>
        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Uses a single delegate, unlike the txtGrossAgri setter.
                var handler = new EventHandler(this.txtGrossAgri_TextChanged);
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged -= handler;
                }

                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires five events. Alongside Advance, Change and MouseDown, it subscribes to the Control
        /// events Enter and Leave, so sprTDS16_Enter and sprTDS16_Leave run as the grid gains and
        /// loses focus.
        /// </summary>
        internal virtual FpSpread sprTDS16
        {
            get
            {
                return _sprTDS16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTDS16_Advance);
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTDS16_Change);
                var MouseEventHandler = new MouseEventHandler(this.sprTDS16_MouseDown);
                // Enter and Leave are plain EventHandler delegates on Control, not FarPoint
                // events.
                var EnterEventHandler = new EventHandler(this.sprTDS16_Enter);
                var LeaveEventHandler = new EventHandler(this.sprTDS16_Leave);
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance -= AdvanceEventHandler;
                    _sprTDS16.Change -= ChangeEventHandler;
                    ((Control)_sprTDS16).MouseDown -= MouseEventHandler;
                    ((Control)_sprTDS16).Enter -= EnterEventHandler;
                    ((Control)_sprTDS16).Leave -= LeaveEventHandler;
                }

                // Replacing the grid moves the focus handlers along with the cell handlers.
                _sprTDS16 = value;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance += AdvanceEventHandler;
                    _sprTDS16.Change += ChangeEventHandler;
                    ((Control)_sprTDS16).MouseDown += MouseEventHandler;
                    ((Control)_sprTDS16).Enter += EnterEventHandler;
                    ((Control)_sprTDS16).Leave += LeaveEventHandler;
                }
            }
        }

        /// <summary>
        /// Wires Advance, Change and MouseDown, each to a sprAdvanceTax_ method. EditChange and
        /// focus events are not handled here.
        /// </summary>
        internal virtual FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprAdvanceTax_Advance);
                // Change is attached directly on the FpSpread, while MouseDown below goes through
                // the Control cast.
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprAdvanceTax_Change);
                var MouseEventHandler = new MouseEventHandler(this.sprAdvanceTax_MouseDown);
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance -= AdvanceEventHandler;
                    _sprAdvanceTax.Change -= ChangeEventHandler;
                    ((Control)_sprAdvanceTax).MouseDown -= MouseEventHandler;
                }

                // Stored only after the three old subscriptions are removed.
                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance += AdvanceEventHandler;
                    _sprAdvanceTax.Change += ChangeEventHandler;
                    ((Control)_sprAdvanceTax).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Binds TextChanged to txtTotalTDS16_TextChanged, which txtTDS16A also uses.
        /// </summary>
        internal virtual TextBox txtTotalTDS16
        {
            get
            {
                return _txtTotalTDS16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after this box but also runs for edits in txtTDS16A.
                var handler = new EventHandler(this.txtTotalTDS16_TextChanged);
                if (_txtTotalTDS16 != null)
                {
                    _txtTotalTDS16.TextChanged -= handler;
                }

                _txtTotalTDS16 = value;
                if (_txtTotalTDS16 != null)
                {
                    _txtTotalTDS16.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Edits in this box run txtTotalTDS16_TextChanged, not a handler of its own.
        /// </summary>
        internal virtual TextBox txtTDS16A
        {
            get
            {
                return _txtTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Built from the shared method, so it compares equal to any earlier delegate set
                // up by this setter and -= removes that one.
                var handler = new EventHandler(this.txtTotalTDS16_TextChanged);
                if (_txtTDS16A != null)
                {
                    _txtTDS16A.TextChanged -= handler;
                }

                _txtTDS16A = value;
                if (_txtTDS16A != null)
                {
                    _txtTDS16A.TextChanged += handler;
                }
            }
        }
    }
}
