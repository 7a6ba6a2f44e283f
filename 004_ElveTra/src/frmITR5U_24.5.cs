/*
 * Exposes the form's FarPoint spread grids, their sheet views and three labels as properties, and
 * keeps the form's event handlers attached to whichever grid is currently stored. Each grid setter
 * first unsubscribes the form's handlers from the grid it replaces, then stores the new value,
 * then subscribes the same handlers to it. As a result, a replaced grid no longer calls into this
 * form. The sheet and label properties only store and return a field. A grid and its sheet are set
 * separately, and nothing here keeps a sheet property matched to its grid.
 */
using System;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Runtime.Versioning;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Backing field for the property below. Assigning it directly bypasses the setter, so no
        /// handlers are moved to or from the grid.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;
        /// <summary>
        /// Internal and virtual, so other code in the assembly reads the grid through this property
        /// and a derived form can override it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
        {
            get { return _sprSetoffBfLosses; }
            // Synchronized on an instance member locks on this form object for the whole setter,
            // so two assignments cannot interleave their detach and attach steps. The getter takes
            // no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegates are built on every set, but removal still works, because delegate
                // equality compares target and method, and both are this form and the same
                // handler.
                ChangeEventHandler CEvent = sprSetoffBfLosses_Change;
                MouseEventHandler CMEvent = sprSetoffBfLosses_MouseDown;
                // When no grid is stored yet, as on the first assignment, this check skips the
                // detach step and goes straight to attaching.
                if (_sprSetoffBfLosses != null)
                {
                    // Detaching must happen before the field is overwritten, since afterwards the
                    // old grid can no longer be reached here. Without it, the old grid would keep
                    // raising events into this form and keep a reference to it.
                    _sprSetoffBfLosses.Change -= CEvent;
                    _sprSetoffBfLosses.MouseDown -= CMEvent;
                }
            
                // Storing null is allowed. The old grid is detached, the block below is skipped,
                // and the property ends up with no grid wired.
                _sprSetoffBfLosses = value;
                // Assigning the same grid again detaches and then reattaches each handler, so it
                // ends up subscribed once per event, not twice.
                if (_sprSetoffBfLosses != null)
                {
                    // This attach list must match the detach list above, event for event. An event
                    // attached here but not removed there would stay wired to a grid after it is
                    // replaced.
                    _sprSetoffBfLosses.Change += CEvent;
                    _sprSetoffBfLosses.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet view stored apart from its grid. Setting sprSetoffBfLosses does not change this
        /// field, so swapping the grid leaves the old sheet here until this property is set too.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;
        /// <summary>
        /// No handlers are attached to the sheet. The form's Change and MouseDown handling for this
        /// grid is subscribed on the FpSpread property above.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
        {
            get { return _sprSetoffBfLosses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Plain store with no detach step, since this setter never subscribes anything on
                // a sheet.
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Uses the same detach, store and attach sequence as sprSetoffBfLosses, with Advance added
        /// to the handled events.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSch10AA;
        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get { return _sprSch10AA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance, Change and MouseDown each get a handler of their own delegate type. A
                // handler whose signature does not match its delegate type fails to compile at
                // this line.
                AdvanceEventHandler ADEvent = sprSch10AA_Advance;
                ChangeEventHandler CEvent = sprSch10AA_Change;
                MouseEventHandler CMEvent = sprSch10AA_MouseDown;
                if (_sprSch10AA != null)
                {
                    // The order of removal does not matter, but every event in the attach block
                    // below must also appear here.
                    _sprSch10AA.Advance -= ADEvent;
                    _sprSch10AA.Change -= CEvent;
                    _sprSch10AA.MouseDown -= CMEvent;
                }
            
                // Example: with grid A stored, assigning grid B runs three removals on A and three
                // additions on B. Afterwards only B invokes sprSch10AA_Advance, sprSch10AA_Change
                // and sprSch10AA_MouseDown.
                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Advance += ADEvent;
                    _sprSch10AA.Change += CEvent;
                    _sprSch10AA.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Separate sheet reference for sprSch10AA. No events are routed through it.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get { return _sprSch10AA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Wired exactly like sprSch10AA, but with handlers prefixed sprSchUD, so the two grids
        /// never share a handler.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchUD;
        internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get { return _sprSchUD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handled events are Advance, Change and MouseDown. EditChange is not
                // subscribed for this grid.
                AdvanceEventHandler ADEvent = sprSchUD_Advance;
                ChangeEventHandler CEvent = sprSchUD_Change;
                MouseEventHandler CMEvent = sprSchUD_MouseDown;
                if (_sprSchUD != null)
                {
                    _sprSchUD.Advance -= ADEvent;
                    _sprSchUD.Change -= CEvent;
                    _sprSchUD.MouseDown -= CMEvent;
                }
            
                // Once this field is overwritten, the previous grid can no longer be reached
                // through this property, which is why its handlers are removed first.
                _sprSchUD = value;
                if (_sprSchUD != null)
                {
                    _sprSchUD.Advance += ADEvent;
                    _sprSchUD.Change += CEvent;
                    _sprSchUD.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Stores the sheet for sprSchUD without any wiring. Keeping it matched to the grid is left
        /// to whoever assigns both.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
        {
            get { return _sprSchUD_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchUD_Sheet1 = value;
            }
        }

        /// <summary>
        /// Handles only Change and MouseDown, the same pair as sprSetoffBfLosses.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprBfCfLosses;
        internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
            get { return _sprBfCfLosses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only two delegates are created here, so only two events are moved between grids
                // on each assignment.
                ChangeEventHandler CEvent = sprBfCfLosses_Change;
                MouseEventHandler CMEvent = sprBfCfLosses_MouseDown;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change -= CEvent;
                    _sprBfCfLosses.MouseDown -= CMEvent;
                }
            
                // With a null value, this setter only detaches the current grid and clears the
                // property.
                _sprBfCfLosses = value;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change += CEvent;
                    _sprBfCfLosses.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Plain sheet store for sprBfCfLosses. Setting the grid does not touch it.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprBfCfLosses_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
            get { return _sprBfCfLosses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// First of four grids (80GA, 80GB, 80GC, 80GD) that share the same four-event wiring:
        /// Change, EditChange, Advance and MouseDown.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GA;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get { return _spr80GA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Change takes a ChangeEventHandler, while EditChange below takes an
                // EditorNotifyEventHandler, so these two handlers have different parameter types.
                ChangeEventHandler CEvent = spr80GA_Change;
                EditorNotifyEventHandler ENEvent = spr80GA_EditChange;
                // Advance is bound to the spr80GA-prefixed handler, just as the schedule grids
                // bind their own Advance handlers.
                AdvanceEventHandler ADEvent = spr80GA_Advance;
                MouseEventHandler CMEvent = spr80GA_MouseDown;
                if (_spr80GA != null)
                {
                    _spr80GA.Change -= CEvent;
                    _spr80GA.EditChange -= ENEvent;
                    _spr80GA.Advance -= ADEvent;
                    _spr80GA.MouseDown -= CMEvent;
                }
            
                // Between the two blocks, this property holds no subscriptions on either the old
                // or the new grid.
                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Change += CEvent;
                    _spr80GA.EditChange += ENEvent;
                    _spr80GA.Advance += ADEvent;
                    _spr80GA.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GA, assigned independently of the grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get { return _spr80GA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same four-event wiring as spr80GA. Each 80G grid binds its own handler set, so an event
        /// in one grid runs only that grid's handlers.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GD;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get { return _spr80GD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are built in the same order as for spr80GA. Only the handler
                // prefix differs.
                ChangeEventHandler CEvent = spr80GD_Change;
                EditorNotifyEventHandler ENEvent = spr80GD_EditChange;
                AdvanceEventHandler ADEvent = spr80GD_Advance;
                MouseEventHandler CMEvent = spr80GD_MouseDown;
                if (_spr80GD != null)
                {
                    _spr80GD.Change -= CEvent;
                    _spr80GD.EditChange -= ENEvent;
                    _spr80GD.Advance -= ADEvent;
                    _spr80GD.MouseDown -= CMEvent;
                }
            
                // Reassignment follows the same sequence: detach from the previous grid, store,
                // then attach to the new one.
                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Change += CEvent;
                    _spr80GD.EditChange += ENEvent;
                    _spr80GD.Advance += ADEvent;
                    _spr80GD.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GD, stored with no event handling.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get { return _spr80GD_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GD_Sheet1 = value;
            }
        }

        /// <summary>
        /// Third of the 80G grids, using the identical pattern with spr80GC handlers.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GC;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get { return _spr80GC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The four delegates here must mirror the four subscriptions below. Adding an
                // event to one block and not the other breaks the swap.
                ChangeEventHandler CEvent = spr80GC_Change;
                EditorNotifyEventHandler ENEvent = spr80GC_EditChange;
                AdvanceEventHandler ADEvent = spr80GC_Advance;
                MouseEventHandler CMEvent = spr80GC_MouseDown;
                if (_spr80GC != null)
                {
                    _spr80GC.Change -= CEvent;
                    _spr80GC.EditChange -= ENEvent;
                    _spr80GC.Advance -= ADEvent;
                    _spr80GC.MouseDown -= CMEvent;
                }
            
                // If this stores the grid that was already held, the net result is still one
                // subscription per event.
                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Change += CEvent;
                    _spr80GC.EditChange += ENEvent;
                    _spr80GC.Advance += ADEvent;
                    _spr80GC.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GC. Nothing in this setter ties it to the grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get { return _spr80GC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Last of the four 80G grids, with handlers prefixed spr80GB.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GB;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get { return _spr80GB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The four delegates carry three different types: ChangeEventHandler,
                // EditorNotifyEventHandler, AdvanceEventHandler and MouseEventHandler.
                ChangeEventHandler CEvent = spr80GB_Change;
                EditorNotifyEventHandler ENEvent = spr80GB_EditChange;
                AdvanceEventHandler ADEvent = spr80GB_Advance;
                MouseEventHandler CMEvent = spr80GB_MouseDown;
                if (_spr80GB != null)
                {
                    _spr80GB.Change -= CEvent;
                    _spr80GB.EditChange -= ENEvent;
                    _spr80GB.Advance -= ADEvent;
                    _spr80GB.MouseDown -= CMEvent;
                }
            
                // With null stored here, spr80GB has no handlers left on any grid until a non-null
                // value is assigned.
                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Change += CEvent;
                    _spr80GB.EditChange += ENEvent;
                    _spr80GB.Advance += ADEvent;
                    _spr80GB.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GB, a plain stored reference.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get { return _spr80GB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Handles only Change and MouseDown, with no Advance or editor events.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchAMTC;
        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
        {
            get { return _sprSchAMTC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The two delegates are bound to this form instance, so removing them affects only
                // this form's subscriptions, not those of other subscribers to the same grid.
                ChangeEventHandler CEvent = sprSchAMTC_Change;
                MouseEventHandler CMEvent = sprSchAMTC_MouseDown;
                if (_sprSchAMTC != null)
                {
                    _sprSchAMTC.Change -= CEvent;
                    _sprSchAMTC.MouseDown -= CMEvent;
                }
            
                // Stores the new grid after the old one has been released.
                _sprSchAMTC = value;
                if (_sprSchAMTC != null)
                {
                    _sprSchAMTC.Change += CEvent;
                    _sprSchAMTC.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of sprSchAMTC, set independently of the grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchAMTC_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
        {
            get { return _sprSchAMTC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC_Sheet1 = value;
            }
        }

        /// <summary>
        /// The widest wiring so far. Besides the grid events, it subscribes the control focus
        /// events Enter and Leave, plus ComboCloseUp.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTCS;
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get { return _sprTCS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Seven delegates are created, one per subscribed event.
                AdvanceEventHandler ADEvent = sprTCS_Advance;
                ChangeEventHandler CEvent = sprTCS_Change;
                MouseEventHandler CMEvent = sprTCS_MouseDown;
                EditorNotifyEventHandler ENEvent = sprTCS_EditChange;
                // Enter and Leave are standard Control focus events typed EventHandler, unlike the
                // Spread-specific handler types above.
                EventHandler ENEvent_Enter = sprTCS_Enter;
                EventHandler ENEvent_Leave = sprTCS_Leave;
                // ComboCloseUp uses the same EditorNotifyEventHandler type as EditChange, so both
                // handlers take the same argument type.
                EditorNotifyEventHandler ENEvent_ComboCloseUp = sprTCS_ComboCloseUp;
                // The seven removals here mirror the seven additions below. Dropping one would
                // leave that handler attached to a grid after it is replaced.
                if (_sprTCS != null)
                {
                    _sprTCS.Advance -= ADEvent;
                    _sprTCS.Change -= CEvent;
                    _sprTCS.MouseDown -= CMEvent;
                    _sprTCS.EditChange -= ENEvent;
                    _sprTCS.Enter -= ENEvent_Enter;
                    _sprTCS.Leave -= ENEvent_Leave;
                    _sprTCS.ComboCloseUp -= ENEvent_ComboCloseUp;
                }
            
                // Assigning null here removes all seven handlers and wires nothing.
                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance += ADEvent;
                    _sprTCS.Change += CEvent;
                    _sprTCS.MouseDown += CMEvent;
                    _sprTCS.EditChange += ENEvent;
                    _sprTCS.Enter += ENEvent_Enter;
                    _sprTCS.Leave += ENEvent_Leave;
                    _sprTCS.ComboCloseUp += ENEvent_ComboCloseUp;
                }
            }
        }

        /// <summary>
        /// Sheet of sprTCS, held with no event wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get { return _sprTCS_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        /// <summary>
        /// Subscribes the same seven events as sprTCS, in a different order. The order only matters
        /// among handlers of one event, and each event here gets a single handler.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTDS16A;
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get { return _sprTDS16A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Every delegate here is bound to a sprTDS16A-prefixed method, keeping this grid's
                // handling apart from sprTCS.
                AdvanceEventHandler ADEvent = sprTDS16A_Advance;
                ChangeEventHandler CEvent = sprTDS16A_Change;
                // Focus handlers for Enter and Leave take EventHandler, the standard non-generic
                // event signature.
                EventHandler ENEvent_Enter = sprTDS16A_Enter;
                EventHandler ENEvent_Leave = sprTDS16A_Leave;
                MouseEventHandler CMEvent = sprTDS16A_MouseDown;
                EditorNotifyEventHandler ENEvent = sprTDS16A_EditChange;
                EditorNotifyEventHandler ENEvent_ComboCloseUp = sprTDS16A_ComboCloseUp;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= ADEvent;
                    _sprTDS16A.Change -= CEvent;
                    _sprTDS16A.Enter -= ENEvent_Enter;
                    _sprTDS16A.Leave -= ENEvent_Leave;
                    _sprTDS16A.MouseDown -= CMEvent;
                    _sprTDS16A.EditChange -= ENEvent;
                    _sprTDS16A.ComboCloseUp -= ENEvent_ComboCloseUp;
                }
            
                // Replacing this grid moves all seven handlers at once, under the setter's lock.
                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += ADEvent;
                    _sprTDS16A.Change += CEvent;
                    _sprTDS16A.Enter += ENEvent_Enter;
                    _sprTDS16A.Leave += ENEvent_Leave;
                    _sprTDS16A.MouseDown += CMEvent;
                    _sprTDS16A.EditChange += ENEvent;
                    _sprTDS16A.ComboCloseUp += ENEvent_ComboCloseUp;
                }
            }
        }

        /// <summary>
        /// Sheet of sprTDS16A, stored independently of the grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get { return _sprTDS16A_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        /// <summary>
        /// Handles Advance, Change and MouseDown, the same set as sprSch10AA and sprSchUD.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;
        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get { return _sprAdvanceTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Three delegates, matching the three subscriptions in each block.
                AdvanceEventHandler ADEvent = sprAdvanceTax_Advance;
                ChangeEventHandler CEvent = sprAdvanceTax_Change;
                MouseEventHandler CMEvent = sprAdvanceTax_MouseDown;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance -= ADEvent;
                    _sprAdvanceTax.Change -= CEvent;
                    _sprAdvanceTax.MouseDown -= CMEvent;
                }
            
                // Stored between the detach and attach blocks, as in every grid setter here.
                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance += ADEvent;
                    _sprAdvanceTax.Change += CEvent;
                    _sprAdvanceTax.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of sprAdvanceTax, a plain stored reference.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get { return _sprAdvanceTax_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        /// <summary>
        /// Handles keyboard, mouse-move and editor events, but subscribes no Change event.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get { return _sprITR2SchdFSI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Seven delegates across five delegate types, each bound to a
                // sprITR2SchdFSI-prefixed handler.
                AdvanceEventHandler ADEvent = sprITR2SchdFSI_Advance;
                EditorNotifyEventHandler ENEvent_ComboCloseUp = sprITR2SchdFSI_ComboCloseUp;
                // KeyDown and KeyUp are standard Control key events, and both handlers take
                // KeyEventArgs.
                KeyEventHandler KEvent_KeyDown = sprITR2SchdFSI_KeyDown;
                KeyEventHandler KEvent_KeyUp = sprITR2SchdFSI_KeyUp;
                MouseEventHandler MEvent_MouseDown = sprITR2SchdFSI_MouseDown;
                // MouseMove fires repeatedly while the pointer moves over the grid, so this
                // handler runs far more often than the others wired here.
                MouseEventHandler MEvent_MouseMove = sprITR2SchdFSI_MouseMove;
                EditorNotifyEventHandler ENEvent = sprITR2SchdFSI_EditChange;
                // All seven events are removed from the old grid, including the key and mouse-move
                // handlers that other grids here do not use.
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Advance -= ADEvent;
                    _sprITR2SchdFSI.ComboCloseUp -= ENEvent_ComboCloseUp;
                    _sprITR2SchdFSI.KeyDown -= KEvent_KeyDown;
                    _sprITR2SchdFSI.KeyUp -= KEvent_KeyUp;
                    _sprITR2SchdFSI.MouseDown -= MEvent_MouseDown;
                    _sprITR2SchdFSI.MouseMove -= MEvent_MouseMove;
                    _sprITR2SchdFSI.EditChange -= ENEvent;
                }
            
                // After this assignment, only the new grid raises the seven handlers above.
                _sprITR2SchdFSI = value;
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Advance += ADEvent;
                    _sprITR2SchdFSI.ComboCloseUp += ENEvent_ComboCloseUp;
                    _sprITR2SchdFSI.KeyDown += KEvent_KeyDown;
                    _sprITR2SchdFSI.KeyUp += KEvent_KeyUp;
                    _sprITR2SchdFSI.MouseDown += MEvent_MouseDown;
                    _sprITR2SchdFSI.MouseMove += MEvent_MouseMove;
                    _sprITR2SchdFSI.EditChange += ENEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of sprITR2SchdFSI, held with no wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
            get { return _sprITR2SchdFSI_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdFSI_Sheet1 = value;
            }
        }

        /// <summary>
        /// Handles Change, ComboCloseUp, key and MouseDown events. Unlike sprITR2SchdFSI, it
        /// subscribes neither MouseMove nor EditChange.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get { return _sprITR2SchdTR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Six delegates, matching the six subscriptions in each block.
                AdvanceEventHandler ADEvent = sprITR2SchdTR_Advance;
                // Change is handled here, whereas sprITR2SchdFSI reacts only through EditChange
                // and its other events.
                ChangeEventHandler CEvent = sprITR2SchdTR_Change;
                EditorNotifyEventHandler ENEvent_ComboCloseUp = sprITR2SchdTR_ComboCloseUp;
                KeyEventHandler KEvent_KeyDown = sprITR2SchdTR_KeyDown;
                KeyEventHandler KEvent_KeyUp = sprITR2SchdTR_KeyUp;
                MouseEventHandler MEvent_MouseDown = sprITR2SchdTR_MouseDown;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance -= ADEvent;
                    _sprITR2SchdTR.Change -= CEvent;
                    _sprITR2SchdTR.ComboCloseUp -= ENEvent_ComboCloseUp;
                    _sprITR2SchdTR.KeyDown -= KEvent_KeyDown;
                    _sprITR2SchdTR.KeyUp -= KEvent_KeyUp;
                    _sprITR2SchdTR.MouseDown -= MEvent_MouseDown;
                }
            
                // The same detach-before-store order as the other grid setters, so a swap never
                // leaves both grids wired.
                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance += ADEvent;
                    _sprITR2SchdTR.Change += CEvent;
                    _sprITR2SchdTR.ComboCloseUp += ENEvent_ComboCloseUp;
                    _sprITR2SchdTR.KeyDown += KEvent_KeyDown;
                    _sprITR2SchdTR.KeyUp += KEvent_KeyUp;
                    _sprITR2SchdTR.MouseDown += MEvent_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet of sprITR2SchdTR, assigned independently of the grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get { return _sprITR2SchdTR_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        /// <summary>
        /// Handles only Change and MouseDown.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;
        internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get { return _sprCurrYearSetoff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are bound to this form, so removing them below affects only this
                // form's subscriptions on the grid.
                ChangeEventHandler CEvent = sprCurrYearSetoff_Change;
                MouseEventHandler CMEvent = sprCurrYearSetoff_MouseDown;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= CEvent;
                    _sprCurrYearSetoff.MouseDown -= CMEvent;
                }
            
                // Stores the new grid. A null value leaves the property empty with nothing
                // attached.
                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += CEvent;
                    _sprCurrYearSetoff.MouseDown += CMEvent;
                }
            }
        }

        /// <summary>
        /// Sheet of sprCurrYearSetoff, with no events routed through it.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get { return _sprCurrYearSetoff_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }

        /// <summary>
        /// Each label property only stores and returns its field. No events are wired for labels.
        /// </summary>
        private Label _Label140;

        internal virtual Label Label140
        {
            get
            {
                return _Label140;
            }
            // Takes the same instance lock as the grid setters, although the body is a single
            // assignment.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        /// <summary>
        /// Backing field for Label128, with the same plain store-and-return behaviour.
        /// </summary>
        private Label _Label128;

        internal virtual Label Label128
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
        /// Backing field for Label208, read and written only through the property below.
        /// </summary>
        private Label _Label208;

        internal virtual Label Label208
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
    }
}
