/*
 * Wraps the form's spreadsheet grids, their sheets and a few labels in properties over private
 * fields. Each grid setter moves the form's event handlers from the control that was stored before
 * to the one being assigned, so only the stored grid raises events into this form. Each grid
 * attaches its own set of handlers, such as Change, Advance, MouseDown, EditChange, Enter, Leave,
 * ComboCloseUp, KeyDown, KeyUp or MouseMove, and that set decides which user actions reach the
 * form. Sheet and label properties only store and return their field. Every setter is synchronized
 * on the form instance, while getters take no lock.
 */
using System;
using System.Data.SqlClient;
using System.Net.Security;
using System.Runtime.CompilerServices;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;

using FarPoint.Win.Spread;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using MySql.Data;
using MySql.Data.MySqlClient;


namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Grid whose Change and MouseDown events are routed to the form's sprSetoffBfLosses
        /// handlers; assigning a grid here, not just storing it in the field, is what wires those
        /// events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }
            // Synchronized on an instance member locks on this form, so two setters of this class
            // never run at the same time; the getter takes no lock and may read the field while a
            // setter is between unhooking and rehooking.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegates are built on every set. Removing one still detaches the handler
                // added earlier, because delegates to the same method on the same instance compare
                // equal.
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSetoffBfLosses_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprSetoffBfLosses_MouseDown);
                // The old grid is copied into a local before the field is overwritten; after the
                // assignment below, the old control could no longer be reached to unhook it.
                FarPoint.Win.Spread.FpSpread temp_sprSetoffBfLosses = _sprSetoffBfLosses;
                // On the first assignment the field is still null and there is nothing to unhook,
                // so this block is skipped.
                if (temp_sprSetoffBfLosses is object)
                {
                    // Unhooking the old grid keeps it from calling into this form once it is
                    // replaced, so a discarded control does not keep raising Change or MouseDown
                    // handlers here.
                    temp_sprSetoffBfLosses.Change -= ChangeEventHandler;
                    temp_sprSetoffBfLosses.MouseDown -= MouseEventHandler;
                }

                // Examples: storing grid A, then grid B, leaves only B wired; storing A twice
                // removes A's handlers and adds them again, so each handler is attached once, not
                // twice.
                _sprSetoffBfLosses = value;
                // The local is refreshed from the field so the hook-up below works on the control
                // that was just stored.
                temp_sprSetoffBfLosses = _sprSetoffBfLosses;
                // Assigning null skips this block, which leaves the property empty with the old
                // grid already unhooked.
                if (temp_sprSetoffBfLosses is object)
                {
                    // Handlers are attached only after the field holds the new grid, so a handler
                    // that reads sprSetoffBfLosses sees this control.
                    temp_sprSetoffBfLosses.Change += ChangeEventHandler;
                    temp_sprSetoffBfLosses.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet of the set-off grid. Storing a sheet here does not attach it to sprSetoffBfLosses
        /// or wire any event; it only changes what this property returns.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }
            // Same instance lock as the grid setters, although this setter only stores the field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Null is stored as given; any code that reads this property must handle an empty
                // sheet.
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid wired for three events: Advance, Change and MouseDown. It follows the same unhook,
        /// store, rehook order as the other grid setters.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance is hooked in addition to Change and MouseDown, so moving past an edge of
                // this grid also reaches form code.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSch10AA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSch10AA_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprSch10AA_MouseDown);
                // Copies the previous grid so its three handlers can be removed before the field
                // is replaced.
                FarPoint.Win.Spread.FpSpread temp_sprSch10AA = _sprSch10AA;
                if (temp_sprSch10AA is object)
                {
                    temp_sprSch10AA.Advance -= AdvanceEventHandler;
                    temp_sprSch10AA.Change -= ChangeEventHandler;
                    temp_sprSch10AA.MouseDown -= MouseEventHandler;
                }

                // Between this assignment and the hook-up below, the new grid has no handlers; the
                // instance lock keeps other setters of this form from running during that gap.
                _sprSch10AA = value;
                temp_sprSch10AA = _sprSch10AA;
                if (temp_sprSch10AA is object)
                {
                    temp_sprSch10AA.Advance += AdvanceEventHandler;
                    temp_sprSch10AA.Change += ChangeEventHandler;
                    temp_sprSch10AA.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Plain label holder; the setter only stores the control and wires no events.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        /// <summary>
        /// Sheet paired with sprSch10AA; setting it leaves the grid's events and sheets untouched.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid with the same three events as sprSch10AA: Advance, Change and MouseDown, each bound
        /// to a sprSchUD handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get
            {
                return _sprSchUD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates bound to the sprSchUD handlers; each one matches a handler added by an
                // earlier set, so removal of the old grid's subscriptions succeeds.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchUD_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSchUD_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprSchUD_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_sprSchUD = _sprSchUD;
                if (temp_sprSchUD is object)
                {
                    temp_sprSchUD.Advance -= AdvanceEventHandler;
                    temp_sprSchUD.Change -= ChangeEventHandler;
                    temp_sprSchUD.MouseDown -= MouseEventHandler;
                }

                // Replacing the grid here drops the old control's three subscriptions before the
                // new one receives them.
                _sprSchUD = value;
                temp_sprSchUD = _sprSchUD;
                if (temp_sprSchUD is object)
                {
                    temp_sprSchUD.Advance += AdvanceEventHandler;
                    temp_sprSchUD.Change += ChangeEventHandler;
                    temp_sprSchUD.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Stored sheet for sprSchUD; it does not trigger any rewiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
        {
            get
            {
                return _sprSchUD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchUD_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid wired only for Change and MouseDown. Edge moves and editor events of this grid
        /// raise no form code.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only two delegates are needed here, one for each event this grid forwards.
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprBfCfLosses_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprBfCfLosses_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_sprBfCfLosses = _sprBfCfLosses;
                if (temp_sprBfCfLosses is object)
                {
                    temp_sprBfCfLosses.Change -= ChangeEventHandler;
                    temp_sprBfCfLosses.MouseDown -= MouseEventHandler;
                }

                _sprBfCfLosses = value;
                temp_sprBfCfLosses = _sprBfCfLosses;
                if (temp_sprBfCfLosses is object)
                {
                    temp_sprBfCfLosses.Change += ChangeEventHandler;
                    temp_sprBfCfLosses.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Plain label holder with a synchronized setter and no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label128
        {
            get
            {
                return _Label128;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        /// <summary>
        /// Sheet for sprBfCfLosses; the setter stores the reference only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return _sprBfCfLosses_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// One of four grids that share the same wiring (this one, spr80GB, spr80GC and spr80GD).
        /// Each forwards Change, EditChange, Advance and MouseDown to handlers with its own name
        /// prefix.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Change and EditChange are separate events with separate handlers, so both can
                // run for the same cell as it is edited.
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GA_Change);
                // EditChange uses the editor notification delegate type, unlike Change, so it
                // takes its own delegate variable.
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GA_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GA_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(spr80GA_MouseDown);
                // The old grid is unhooked from all four events; if only some were removed, the
                // replaced control would keep calling into the form for the rest.
                FarPoint.Win.Spread.FpSpread temp_spr80GA = _spr80GA;
                if (temp_spr80GA is object)
                {
                    temp_spr80GA.Change -= ChangeEventHandler;
                    temp_spr80GA.EditChange -= EditorNotifyEventHandler;
                    temp_spr80GA.Advance -= AdvanceEventHandler;
                    temp_spr80GA.MouseDown -= MouseEventHandler;
                }

                // Reassigning the same grid leaves exactly one subscription per event, because
                // each handler is removed before it is added again.
                _spr80GA = value;
                temp_spr80GA = _spr80GA;
                if (temp_spr80GA is object)
                {
                    temp_spr80GA.Change += ChangeEventHandler;
                    temp_spr80GA.EditChange += EditorNotifyEventHandler;
                    temp_spr80GA.Advance += AdvanceEventHandler;
                    temp_spr80GA.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet for spr80GA; storing it has no effect on the grid itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same four-event wiring as spr80GA, bound to the spr80GD handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates for spr80GD; they compare equal to those added by an earlier set, so
                // the removals below take effect.
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GD_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GD_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(spr80GD_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_spr80GD = _spr80GD;
                if (temp_spr80GD is object)
                {
                    temp_spr80GD.Change -= ChangeEventHandler;
                    temp_spr80GD.EditChange -= EditorNotifyEventHandler;
                    temp_spr80GD.Advance -= AdvanceEventHandler;
                    temp_spr80GD.MouseDown -= MouseEventHandler;
                }

                _spr80GD = value;
                temp_spr80GD = _spr80GD;
                if (temp_spr80GD is object)
                {
                    temp_spr80GD.Change += ChangeEventHandler;
                    temp_spr80GD.EditChange += EditorNotifyEventHandler;
                    temp_spr80GD.Advance += AdvanceEventHandler;
                    temp_spr80GD.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for spr80GD only; it is not synchronized with the grid's active sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GD_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same four-event wiring as spr80GA, bound to the spr80GC handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GC_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GC_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GC_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(spr80GC_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_spr80GC = _spr80GC;
                if (temp_spr80GC is object)
                {
                    temp_spr80GC.Change -= ChangeEventHandler;
                    temp_spr80GC.EditChange -= EditorNotifyEventHandler;
                    temp_spr80GC.Advance -= AdvanceEventHandler;
                    temp_spr80GC.MouseDown -= MouseEventHandler;
                }

                _spr80GC = value;
                temp_spr80GC = _spr80GC;
                if (temp_spr80GC is object)
                {
                    temp_spr80GC.Change += ChangeEventHandler;
                    temp_spr80GC.EditChange += EditorNotifyEventHandler;
                    temp_spr80GC.Advance += AdvanceEventHandler;
                    temp_spr80GC.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for spr80GC; the setter neither validates nor rewires.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same four-event wiring as spr80GA, bound to the spr80GB handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GB_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GB_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GB_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(spr80GB_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_spr80GB = _spr80GB;
                if (temp_spr80GB is object)
                {
                    temp_spr80GB.Change -= ChangeEventHandler;
                    temp_spr80GB.EditChange -= EditorNotifyEventHandler;
                    temp_spr80GB.Advance -= AdvanceEventHandler;
                    temp_spr80GB.MouseDown -= MouseEventHandler;
                }

                _spr80GB = value;
                temp_spr80GB = _spr80GB;
                if (temp_spr80GB is object)
                {
                    temp_spr80GB.Change += ChangeEventHandler;
                    temp_spr80GB.EditChange += EditorNotifyEventHandler;
                    temp_spr80GB.Advance += AdvanceEventHandler;
                    temp_spr80GB.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for spr80GB; null is accepted and stored.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label holder; no handlers are attached when it is set.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label140
        {
            get
            {
                return _Label140;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        /// <summary>
        /// Grid forwarding only Change and MouseDown, the same pair used by the loss grids above.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
        {
            get
            {
                return _sprSchAMTC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSchAMTC_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprSchAMTC_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_sprSchAMTC = _sprSchAMTC;
                if (temp_sprSchAMTC is object)
                {
                    temp_sprSchAMTC.Change -= ChangeEventHandler;
                    temp_sprSchAMTC.MouseDown -= MouseEventHandler;
                }

                _sprSchAMTC = value;
                temp_sprSchAMTC = _sprSchAMTC;
                if (temp_sprSchAMTC is object)
                {
                    temp_sprSchAMTC.Change += ChangeEventHandler;
                    temp_sprSchAMTC.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprSchAMTC with no side effects.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
        {
            get
            {
                return _sprSchAMTC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid with the widest wiring of the plain grids here: seven events, including focus
        /// changes (Enter, Leave) and combo close-up, along with edit, change, advance and
        /// mouse-down.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTCS_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTCS_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprTCS_MouseDown);
                // EditChange and ComboCloseUp both use the editor notification delegate type but
                // go to different handlers, hence the two separately named variables.
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_EditChange);
                // Enter and Leave share the plain EventHandler type; the numeric suffix only tells
                // the two delegate variables apart.
                EventHandler EventHandler = new EventHandler(sprTCS_Enter);
                EventHandler EventHandler1 = new EventHandler(sprTCS_Leave);
                // The combo close-up handler runs when a dropdown cell's list closes, separately
                // from Change.
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_ComboCloseUp);
                FarPoint.Win.Spread.FpSpread temp_sprTCS = _sprTCS;
                if (temp_sprTCS is object)
                {
                    temp_sprTCS.Advance -= AdvanceEventHandler;
                    temp_sprTCS.Change -= ChangeEventHandler;
                    temp_sprTCS.MouseDown -= MouseEventHandler;
                    temp_sprTCS.EditChange -= EditorNotifyEventHandler;
                    temp_sprTCS.Enter -= EventHandler;
                    temp_sprTCS.Leave -= EventHandler1;
                    temp_sprTCS.ComboCloseUp -= EditorNotifyEventHandler1;
                }

                // All seven subscriptions move with the assignment; the old grid is fully unhooked
                // before this line.
                _sprTCS = value;
                temp_sprTCS = _sprTCS;
                if (temp_sprTCS is object)
                {
                    temp_sprTCS.Advance += AdvanceEventHandler;
                    temp_sprTCS.Change += ChangeEventHandler;
                    temp_sprTCS.MouseDown += MouseEventHandler;
                    temp_sprTCS.EditChange += EditorNotifyEventHandler;
                    temp_sprTCS.Enter += EventHandler;
                    temp_sprTCS.Leave += EventHandler1;
                    temp_sprTCS.ComboCloseUp += EditorNotifyEventHandler1;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprTCS; storing it does not re-run the seven-event wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        /// <summary>
        /// Uses the same seven events as sprTCS, hooked in a different order. Order is not
        /// significant here because removal matches delegates by equality, not by position.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates bound to the sprTDS16A handlers for Advance, Change, Enter, Leave,
                // MouseDown, EditChange and ComboCloseUp.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
                EventHandler EventHandler = new EventHandler(sprTDS16A_Enter);
                EventHandler EventHandler1 = new EventHandler(sprTDS16A_Leave);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprTDS16A_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_EditChange);
                // Second editor notification delegate, for ComboCloseUp; the first one, declared
                // above, is for EditChange.
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_ComboCloseUp);
                FarPoint.Win.Spread.FpSpread temp_sprTDS16A = _sprTDS16A;
                if (temp_sprTDS16A is object)
                {
                    temp_sprTDS16A.Advance -= AdvanceEventHandler;
                    temp_sprTDS16A.Change -= ChangeEventHandler;
                    temp_sprTDS16A.Enter -= EventHandler;
                    temp_sprTDS16A.Leave -= EventHandler1;
                    temp_sprTDS16A.MouseDown -= MouseEventHandler;
                    temp_sprTDS16A.EditChange -= EditorNotifyEventHandler;
                    temp_sprTDS16A.ComboCloseUp -= EditorNotifyEventHandler1;
                }

                // Once stored, the new grid receives focus, edit, combo and mouse events through
                // the handlers hooked below.
                _sprTDS16A = value;
                temp_sprTDS16A = _sprTDS16A;
                if (temp_sprTDS16A is object)
                {
                    temp_sprTDS16A.Advance += AdvanceEventHandler;
                    temp_sprTDS16A.Change += ChangeEventHandler;
                    temp_sprTDS16A.Enter += EventHandler;
                    temp_sprTDS16A.Leave += EventHandler1;
                    temp_sprTDS16A.MouseDown += MouseEventHandler;
                    temp_sprTDS16A.EditChange += EditorNotifyEventHandler;
                    temp_sprTDS16A.ComboCloseUp += EditorNotifyEventHandler1;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprTDS16A; a plain store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid forwarding Advance, Change and MouseDown, the same set as sprSch10AA and sprSchUD.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAdvanceTax_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprAdvanceTax_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprAdvanceTax_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_sprAdvanceTax = _sprAdvanceTax;
                if (temp_sprAdvanceTax is object)
                {
                    temp_sprAdvanceTax.Advance -= AdvanceEventHandler;
                    temp_sprAdvanceTax.Change -= ChangeEventHandler;
                    temp_sprAdvanceTax.MouseDown -= MouseEventHandler;
                }

                _sprAdvanceTax = value;
                temp_sprAdvanceTax = _sprAdvanceTax;
                if (temp_sprAdvanceTax is object)
                {
                    temp_sprAdvanceTax.Advance += AdvanceEventHandler;
                    temp_sprAdvanceTax.Change += ChangeEventHandler;
                    temp_sprAdvanceTax.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprAdvanceTax; setting it wires nothing.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return _sprAdvanceTax_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid forwarding seven events, but Change is not among them. Value edits reach form code
        /// here through EditChange and ComboCloseUp, and keyboard and pointer activity through
        /// KeyDown, KeyUp, MouseDown and MouseMove.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get
            {
                return _sprITR2SchdFSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdFSI_Advance);
                // ComboCloseUp takes the first editor notification delegate here, and EditChange
                // takes the second, the reverse of the naming in sprTCS.
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdFSI_ComboCloseUp);
                KeyEventHandler KeyEventHandler = new KeyEventHandler(sprITR2SchdFSI_KeyDown);
                KeyEventHandler KeyEventHandler1 = new KeyEventHandler(sprITR2SchdFSI_KeyUp);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchdFSI_MouseDown);
                // MouseMove is hooked only on this grid among those in this class, so its handler
                // runs on every pointer move over the control.
                MouseEventHandler MouseEventHandler1 = new MouseEventHandler(sprITR2SchdFSI_MouseMove);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdFSI_EditChange);
                // Captures the previous grid so all seven subscriptions, including the key and
                // mouse-move ones, can be dropped before replacement.
                FarPoint.Win.Spread.FpSpread temp_sprITR2SchdFSI = _sprITR2SchdFSI;
                if (temp_sprITR2SchdFSI is object)
                {
                    temp_sprITR2SchdFSI.Advance -= AdvanceEventHandler;
                    temp_sprITR2SchdFSI.ComboCloseUp -= EditorNotifyEventHandler;
                    temp_sprITR2SchdFSI.KeyDown -= KeyEventHandler;
                    temp_sprITR2SchdFSI.KeyUp -= KeyEventHandler1;
                    temp_sprITR2SchdFSI.MouseDown -= MouseEventHandler;
                    temp_sprITR2SchdFSI.MouseMove -= MouseEventHandler1;
                    temp_sprITR2SchdFSI.EditChange -= EditorNotifyEventHandler1;
                }

                _sprITR2SchdFSI = value;
                temp_sprITR2SchdFSI = _sprITR2SchdFSI;
                if (temp_sprITR2SchdFSI is object)
                {
                    temp_sprITR2SchdFSI.Advance += AdvanceEventHandler;
                    temp_sprITR2SchdFSI.ComboCloseUp += EditorNotifyEventHandler;
                    temp_sprITR2SchdFSI.KeyDown += KeyEventHandler;
                    temp_sprITR2SchdFSI.KeyUp += KeyEventHandler1;
                    temp_sprITR2SchdFSI.MouseDown += MouseEventHandler;
                    temp_sprITR2SchdFSI.MouseMove += MouseEventHandler1;
                    temp_sprITR2SchdFSI.EditChange += EditorNotifyEventHandler1;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprITR2SchdFSI; stored without validation.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
            get
            {
                return _sprITR2SchdFSI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdFSI_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid forwarding six events: Advance, Change, ComboCloseUp, KeyDown, KeyUp and MouseDown.
        /// Unlike sprITR2SchdFSI it hooks Change and does not hook MouseMove or EditChange.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return _sprITR2SchdTR;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdTR_Advance);
                // Change is wired here, so committed edits on this grid reach its handler, unlike
                // on sprITR2SchdFSI.
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprITR2SchdTR_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdTR_ComboCloseUp);
                KeyEventHandler KeyEventHandler = new KeyEventHandler(sprITR2SchdTR_KeyDown);
                KeyEventHandler KeyEventHandler1 = new KeyEventHandler(sprITR2SchdTR_KeyUp);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchdTR_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_sprITR2SchdTR = _sprITR2SchdTR;
                if (temp_sprITR2SchdTR is object)
                {
                    temp_sprITR2SchdTR.Advance -= AdvanceEventHandler;
                    temp_sprITR2SchdTR.Change -= ChangeEventHandler;
                    temp_sprITR2SchdTR.ComboCloseUp -= EditorNotifyEventHandler;
                    temp_sprITR2SchdTR.KeyDown -= KeyEventHandler;
                    temp_sprITR2SchdTR.KeyUp -= KeyEventHandler1;
                    temp_sprITR2SchdTR.MouseDown -= MouseEventHandler;
                }

                _sprITR2SchdTR = value;
                temp_sprITR2SchdTR = _sprITR2SchdTR;
                if (temp_sprITR2SchdTR is object)
                {
                    temp_sprITR2SchdTR.Advance += AdvanceEventHandler;
                    temp_sprITR2SchdTR.Change += ChangeEventHandler;
                    temp_sprITR2SchdTR.ComboCloseUp += EditorNotifyEventHandler;
                    temp_sprITR2SchdTR.KeyDown += KeyEventHandler;
                    temp_sprITR2SchdTR.KeyUp += KeyEventHandler1;
                    temp_sprITR2SchdTR.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprITR2SchdTR; a plain store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get
            {
                return _sprITR2SchdTR_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid forwarding only Change and MouseDown; the same unhook, store, rehook sequence keeps
        /// exactly one subscription per event.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCurrYearSetoff_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprCurrYearSetoff_MouseDown);
                FarPoint.Win.Spread.FpSpread temp_sprCurrYearSetoff = _sprCurrYearSetoff;
                if (temp_sprCurrYearSetoff is object)
                {
                    temp_sprCurrYearSetoff.Change -= ChangeEventHandler;
                    temp_sprCurrYearSetoff.MouseDown -= MouseEventHandler;
                }

                _sprCurrYearSetoff = value;
                temp_sprCurrYearSetoff = _sprCurrYearSetoff;
                if (temp_sprCurrYearSetoff is object)
                {
                    temp_sprCurrYearSetoff.Change += ChangeEventHandler;
                    temp_sprCurrYearSetoff.MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprCurrYearSetoff; storing it does not alter the grid or its event
        /// wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }
    }
}
