/*
 * Wraps the form's grid, sheet, label and tab page controls in properties whose setters store the
 * control in a backing field. For eleven of the FpSpread grids, the setter also moves the form's
 * Advance, MouseDown, Leave and Enter handlers from the previously stored control to the new one.
 * Each grid's handlers are named after that grid, so every wired grid calls its own set of form
 * methods rather than a shared one. The wiring happens only inside the setter, so a grid written
 * straight into its backing field gets no handlers. Every setter is marked Synchronized and runs
 * under a lock on the form instance, while the getters take no lock and simply return the stored
 * field.
 */
using System;
using System.Windows.Forms;
using BriteRex;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_Oth : System.Windows.Forms.Form
    {
        /// <summary>
        /// Grid property whose setter keeps four event subscriptions in step with whichever
        /// FpSpread is stored. Replacing grid A with grid B first removes the four handlers from A,
        /// then stores B, then adds the same four handlers to B. Afterwards A has none of these
        /// subscriptions and B has exactly one of each.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsJewelleryArchCollectionsUC
        {
            // Returns the stored grid as it is. Reading it has no side effects and never touches
            // the event subscriptions.
            get
            {
                return _sprDtlsJewelleryArchCollectionsUC;
            }

            // Synchronized on an instance member locks on the form object itself, so two setters
            // of this form cannot interleave their detach and attach steps. The getter above is
            // not covered by this lock.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // New delegate objects are built on every call, yet the -= lines below still
                // remove the ones added by the previous call. This works because two delegates
                // compare equal when they refer to the same method on the same target object.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsJewelleryArchCollectionsUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsJewelleryArchCollectionsUC_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsJewelleryArchCollectionsUC_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsJewelleryArchCollectionsUC_Enter);
                // On the first assignment the field is still null, so there is nothing to unhook
                // and this block is skipped.
                if (_sprDtlsJewelleryArchCollectionsUC != null)
                {
                    // Unhooking the outgoing grid means it stops calling this form's handlers once
                    // another control takes its place.
                    _sprDtlsJewelleryArchCollectionsUC.Advance -= handler;
                    _sprDtlsJewelleryArchCollectionsUC.MouseDown -= handler2;
                    _sprDtlsJewelleryArchCollectionsUC.Leave -= handler3;
                    _sprDtlsJewelleryArchCollectionsUC.Enter -= handler4;
                }
                // The field is swapped only after the old handlers are removed and before the new
                // ones are added. Swapping it earlier would make the -= lines act on the incoming
                // grid and leave the outgoing grid still subscribed.
                _sprDtlsJewelleryArchCollectionsUC = value;
                // Assigning null leaves the property empty, with the old grid's handlers removed
                // and nothing added.
                if (_sprDtlsJewelleryArchCollectionsUC != null)
                {
                    // Reassigning the grid that is already stored does no harm. The first set adds
                    // one copy of each handler; the second removes that copy and adds it back.
                    // Each event therefore still raises its handler once, not twice.
                    _sprDtlsJewelleryArchCollectionsUC.Advance += handler;
                    _sprDtlsJewelleryArchCollectionsUC.MouseDown += handler2;
                    _sprDtlsJewelleryArchCollectionsUC.Leave += handler3;
                    _sprDtlsJewelleryArchCollectionsUC.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Sheet property with a plain setter. It only stores the SheetView and subscribes to
        /// nothing, because the grid's four handlers hang on the FpSpread, not on the sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsJewelleryArchCollectionsUC_Sheet1
        {
            get
            {
                return _sprDtlsJewelleryArchCollectionsUC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsJewelleryArchCollectionsUC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label property whose synchronized setter only replaces the stored reference, with no
        /// events attached.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label19
        {
            get
            {
                return _Label19;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }

        /// <summary>
        /// Wired grid using the same unhook, store, hook order as the grid above, bound to its own
        /// sprDtlsLiabilitiesUC_ handler methods. The eleven wired grids each repeat this code, so
        /// a change to the pattern must be made in every copy.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsLiabilitiesUC
        {
            get
            {
                return _sprDtlsLiabilitiesUC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // These four delegates are the only link between this grid and its handler
                // methods. Those methods must keep signatures that match AdvanceEventHandler,
                // MouseEventHandler and EventHandler, or these lines stop compiling.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsLiabilitiesUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsLiabilitiesUC_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsLiabilitiesUC_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsLiabilitiesUC_Enter);
                // Skipped when no grid has been stored yet.
                if (_sprDtlsLiabilitiesUC != null)
                {
                    _sprDtlsLiabilitiesUC.Advance -= handler;
                    _sprDtlsLiabilitiesUC.MouseDown -= handler2;
                    _sprDtlsLiabilitiesUC.Leave -= handler3;
                    _sprDtlsLiabilitiesUC.Enter -= handler4;
                }
                // Stored between removal and re-attachment, as in every wired grid setter here.
                _sprDtlsLiabilitiesUC = value;
                // A null value ends the setter with this property holding no grid and no live
                // subscriptions.
                if (_sprDtlsLiabilitiesUC != null)
                {
                    _sprDtlsLiabilitiesUC.Advance += handler;
                    _sprDtlsLiabilitiesUC.MouseDown += handler2;
                    _sprDtlsLiabilitiesUC.Leave += handler3;
                    _sprDtlsLiabilitiesUC.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Plain sheet store. Replacing the sheet leaves the Liabilities grid's handlers exactly as
        /// they were.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsLiabilitiesUC_Sheet1
        {
            get
            {
                return _sprDtlsLiabilitiesUC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsLiabilitiesUC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Tab page property whose setter only stores the reference; no handlers are attached to
        /// the page here.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage5
        {
            get
            {
                return _TabPage5;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage5 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprSHDtlsAnyTimePrevYearUC_ handler set, following the same unhook,
        /// store, hook order.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSHDtlsAnyTimePrevYearUC
        {
            get
            {
                return _sprSHDtlsAnyTimePrevYearUC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Each handler is named after this grid, so the four events on it reach methods
                // separate from those of every other grid in this form.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprSHDtlsAnyTimePrevYearUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprSHDtlsAnyTimePrevYearUC_MouseDown);
                EventHandler handler3 = new EventHandler(sprSHDtlsAnyTimePrevYearUC_Leave);
                EventHandler handler4 = new EventHandler(sprSHDtlsAnyTimePrevYearUC_Enter);
                // Nothing is unhooked on the first assignment, while the field is still null.
                if (_sprSHDtlsAnyTimePrevYearUC != null)
                {
                    _sprSHDtlsAnyTimePrevYearUC.Advance -= handler;
                    _sprSHDtlsAnyTimePrevYearUC.MouseDown -= handler2;
                    _sprSHDtlsAnyTimePrevYearUC.Leave -= handler3;
                    _sprSHDtlsAnyTimePrevYearUC.Enter -= handler4;
                }
                // Stored only after the outgoing grid has lost all four subscriptions.
                _sprSHDtlsAnyTimePrevYearUC = value;
                if (_sprSHDtlsAnyTimePrevYearUC != null)
                {
                    // Four additions here balance the four removals above. Across any sequence of
                    // assignments, only the stored grid holds these subscriptions, one of each.
                    _sprSHDtlsAnyTimePrevYearUC.Advance += handler;
                    _sprSHDtlsAnyTimePrevYearUC.MouseDown += handler2;
                    _sprSHDtlsAnyTimePrevYearUC.Leave += handler3;
                    _sprSHDtlsAnyTimePrevYearUC.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Sheet store with no event wiring; it can be replaced without affecting the grid's
        /// handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSHDtlsAnyTimePrevYearUC_Sheet1
        {
            get
            {
                return _sprSHDtlsAnyTimePrevYearUC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSHDtlsAnyTimePrevYearUC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label property with a plain synchronized setter.
        /// </summary>
        internal virtual Label Label24
        {
            get
            {
                return _Label24;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprDtlsEquityShareEndPrvYr_ handlers. Its name has no UC or SU
        /// suffix, but its setter follows the same detach, store, attach order as the other wired
        /// grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsEquityShareEndPrvYr
        {
            get
            {
                return _sprDtlsEquityShareEndPrvYr;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegates are rebuilt on each call and still match the ones added earlier,
                // because equality depends on the method and the target object, not on the
                // delegate instance.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsEquityShareEndPrvYr_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsEquityShareEndPrvYr_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsEquityShareEndPrvYr_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsEquityShareEndPrvYr_Enter);
                // The first assignment finds a null field and goes straight to storing and
                // attaching.
                if (_sprDtlsEquityShareEndPrvYr != null)
                {
                    _sprDtlsEquityShareEndPrvYr.Advance -= handler;
                    _sprDtlsEquityShareEndPrvYr.MouseDown -= handler2;
                    _sprDtlsEquityShareEndPrvYr.Leave -= handler3;
                    _sprDtlsEquityShareEndPrvYr.Enter -= handler4;
                }
                // Storing here, between the two blocks, is what keeps the removals on the old grid
                // and the additions on the new one.
                _sprDtlsEquityShareEndPrvYr = value;
                if (_sprDtlsEquityShareEndPrvYr != null)
                {
                    // Once attached, these four events on the stored grid call this form's
                    // handlers until the property is set again.
                    _sprDtlsEquityShareEndPrvYr.Advance += handler;
                    _sprDtlsEquityShareEndPrvYr.MouseDown += handler2;
                    _sprDtlsEquityShareEndPrvYr.Leave += handler3;
                    _sprDtlsEquityShareEndPrvYr.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Plain sheet store; it wires nothing.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsEquityShareEndPrvYr_Sheet1
        {
            get
            {
                return _sprDtlsEquityShareEndPrvYr_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsEquityShareEndPrvYr_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label property; the setter only replaces the stored reference.
        /// </summary>
        internal virtual Label Label25
        {
            get
            {
                return _Label25;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprDtlsSHEndPreviousYearUC_ handlers, with the same four events and
        /// the same ordering rule as the other wired grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsSHEndPreviousYearUC
        {
            get
            {
                return _sprDtlsSHEndPreviousYearUC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Without these delegates being attached below, this grid's Advance, MouseDown,
                // Leave and Enter events would reach none of its named handler methods.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsSHEndPreviousYearUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsSHEndPreviousYearUC_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsSHEndPreviousYearUC_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsSHEndPreviousYearUC_Enter);
                // Skipped on the first assignment, when nothing is stored yet.
                if (_sprDtlsSHEndPreviousYearUC != null)
                {
                    _sprDtlsSHEndPreviousYearUC.Advance -= handler;
                    _sprDtlsSHEndPreviousYearUC.MouseDown -= handler2;
                    _sprDtlsSHEndPreviousYearUC.Leave -= handler3;
                    _sprDtlsSHEndPreviousYearUC.Enter -= handler4;
                }
                // The swap happens after detaching, so the outgoing grid keeps no reference to
                // this form's handlers through these events.
                _sprDtlsSHEndPreviousYearUC = value;
                if (_sprDtlsSHEndPreviousYearUC != null)
                {
                    // Attaching only when the new value is non-null keeps a null assignment from
                    // throwing on the += lines.
                    _sprDtlsSHEndPreviousYearUC.Advance += handler;
                    _sprDtlsSHEndPreviousYearUC.MouseDown += handler2;
                    _sprDtlsSHEndPreviousYearUC.Leave += handler3;
                    _sprDtlsSHEndPreviousYearUC.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Sheet store with no subscriptions.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsSHEndPreviousYearUC_Sheet1
        {
            get
            {
                return _sprDtlsSHEndPreviousYearUC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsSHEndPreviousYearUC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label store.
        /// </summary>
        internal virtual Label Label26
        {
            get
            {
                return _Label26;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        /// <summary>
        /// Plain label store.
        /// </summary>
        internal virtual Label Label27
        {
            get
            {
                return _Label27;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        /// <summary>
        /// Plain label store; like the other labels, it carries no event wiring.
        /// </summary>
        internal virtual Label Label32
        {
            get
            {
                return _Label32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label32 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprDtlsListedEquitySharesUC_ handler set, using the same detach,
        /// store, attach sequence.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsListedEquitySharesUC
        {
            get
            {
                return _sprDtlsListedEquitySharesUC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Four delegates bind the Advance, MouseDown, Leave and Enter events to this
                // grid's own handler methods.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsListedEquitySharesUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsListedEquitySharesUC_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsListedEquitySharesUC_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsListedEquitySharesUC_Enter);
                // On first use the field is null, so nothing is detached.
                if (_sprDtlsListedEquitySharesUC != null)
                {
                    _sprDtlsListedEquitySharesUC.Advance -= handler;
                    _sprDtlsListedEquitySharesUC.MouseDown -= handler2;
                    _sprDtlsListedEquitySharesUC.Leave -= handler3;
                    _sprDtlsListedEquitySharesUC.Enter -= handler4;
                }
                // Stored between the two blocks. Moving this line changes which grid the -= and +=
                // lines act on.
                _sprDtlsListedEquitySharesUC = value;
                if (_sprDtlsListedEquitySharesUC != null)
                {
                    // After this block, exactly one copy of each handler is attached to the stored
                    // grid.
                    _sprDtlsListedEquitySharesUC.Advance += handler;
                    _sprDtlsListedEquitySharesUC.MouseDown += handler2;
                    _sprDtlsListedEquitySharesUC.Leave += handler3;
                    _sprDtlsListedEquitySharesUC.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Sheet store; replacing it does not touch the grid subscriptions.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsListedEquitySharesUC_Sheet1
        {
            get
            {
                return _sprDtlsListedEquitySharesUC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsListedEquitySharesUC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprDtlsBldLandNotResHouseUC_ handlers, using the shared unhook,
        /// store, hook order.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandNotResHouseUC
        {
            get
            {
                return _sprDtlsBldLandNotResHouseUC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // These delegates compare equal to the ones built by the previous call, which is
                // what lets the removal below find and remove them.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsBldLandNotResHouseUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsBldLandNotResHouseUC_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsBldLandNotResHouseUC_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsBldLandNotResHouseUC_Enter);
                // Nothing to detach before the first grid is stored.
                if (_sprDtlsBldLandNotResHouseUC != null)
                {
                    _sprDtlsBldLandNotResHouseUC.Advance -= handler;
                    _sprDtlsBldLandNotResHouseUC.MouseDown -= handler2;
                    _sprDtlsBldLandNotResHouseUC.Leave -= handler3;
                    _sprDtlsBldLandNotResHouseUC.Enter -= handler4;
                }
                // Swapped only after the outgoing grid's four subscriptions are gone.
                _sprDtlsBldLandNotResHouseUC = value;
                if (_sprDtlsBldLandNotResHouseUC != null)
                {
                    // Non-null values gain one subscription per event; a null value gains none.
                    _sprDtlsBldLandNotResHouseUC.Advance += handler;
                    _sprDtlsBldLandNotResHouseUC.MouseDown += handler2;
                    _sprDtlsBldLandNotResHouseUC.Leave += handler3;
                    _sprDtlsBldLandNotResHouseUC.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Plain sheet store with no event wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandNotResHouseUC_Sheet1
        {
            get
            {
                return _sprDtlsBldLandNotResHouseUC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsBldLandNotResHouseUC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprDtlsBldLandResHouseUC_ handlers, paired in naming with the
        /// NotResHouse grid above but with its own separate methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandResHouseUC
        {
            get
            {
                return _sprDtlsBldLandResHouseUC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Handlers for this grid only; none of them are shared with the NotResHouse grid.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsBldLandResHouseUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsBldLandResHouseUC_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsBldLandResHouseUC_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsBldLandResHouseUC_Enter);
                // The first assignment skips detaching, because the field starts null.
                if (_sprDtlsBldLandResHouseUC != null)
                {
                    _sprDtlsBldLandResHouseUC.Advance -= handler;
                    _sprDtlsBldLandResHouseUC.MouseDown -= handler2;
                    _sprDtlsBldLandResHouseUC.Leave -= handler3;
                    _sprDtlsBldLandResHouseUC.Enter -= handler4;
                }
                // Storing here, between the detach and attach blocks, keeps the old grid from
                // receiving duplicate or stale subscriptions.
                _sprDtlsBldLandResHouseUC = value;
                if (_sprDtlsBldLandResHouseUC != null)
                {
                    // Reassigning this same grid removes and re-adds each handler, so events never
                    // fire twice.
                    _sprDtlsBldLandResHouseUC.Advance += handler;
                    _sprDtlsBldLandResHouseUC.MouseDown += handler2;
                    _sprDtlsBldLandResHouseUC.Leave += handler3;
                    _sprDtlsBldLandResHouseUC.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Sheet store without event wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandResHouseUC_Sheet1
        {
            get
            {
                return _sprDtlsBldLandResHouseUC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsBldLandResHouseUC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label store.
        /// </summary>
        internal virtual Label Label28
        {
            get
            {
                return _Label28;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }

        /// <summary>
        /// Plain label store.
        /// </summary>
        internal virtual Label Label29
        {
            get
            {
                return _Label29;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        /// <summary>
        /// Plain label store.
        /// </summary>
        internal virtual Label Label30
        {
            get
            {
                return _Label30;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label30 = value;
            }
        }

        /// <summary>
        /// Plain label store; the synchronized setter only replaces the reference.
        /// </summary>
        internal virtual Label Label31
        {
            get
            {
                return _Label31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label31 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprDtlsBldLandNotResHouseSU_ handlers. It mirrors the UC grid of the
        /// same stem but binds to its own separate set of methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandNotResHouseSU
        {
            get
            {
                return _sprDtlsBldLandNotResHouseSU;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegates point at the SU-named methods, not at the UC ones, so the two
                // grids with this stem raise different handlers.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsBldLandNotResHouseSU_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsBldLandNotResHouseSU_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsBldLandNotResHouseSU_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsBldLandNotResHouseSU_Enter);
                // Detaching is skipped until a grid has been stored.
                if (_sprDtlsBldLandNotResHouseSU != null)
                {
                    _sprDtlsBldLandNotResHouseSU.Advance -= handler;
                    _sprDtlsBldLandNotResHouseSU.MouseDown -= handler2;
                    _sprDtlsBldLandNotResHouseSU.Leave -= handler3;
                    _sprDtlsBldLandNotResHouseSU.Enter -= handler4;
                }
                // The same store-in-the-middle order used by every wired grid in this form.
                _sprDtlsBldLandNotResHouseSU = value;
                if (_sprDtlsBldLandNotResHouseSU != null)
                {
                    // One subscription per event is added to the incoming grid; assigning null
                    // adds none.
                    _sprDtlsBldLandNotResHouseSU.Advance += handler;
                    _sprDtlsBldLandNotResHouseSU.MouseDown += handler2;
                    _sprDtlsBldLandNotResHouseSU.Leave += handler3;
                    _sprDtlsBldLandNotResHouseSU.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Plain sheet store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandNotResHouseSU_Sheet1
        {
            get
            {
                return _sprDtlsBldLandNotResHouseSU_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsBldLandNotResHouseSU_Sheet1 = value;
            }
        }

        /// <summary>
        /// Wired grid for the sprDtlsBldLandResHouseSU_ handlers, using the same ordering rule and
        /// null handling as the other wired grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandResHouseSU
        {
            get
            {
                return _sprDtlsBldLandResHouseSU;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegates are rebuilt on every call; removal still matches because the method
                // and target are unchanged.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsBldLandResHouseSU_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsBldLandResHouseSU_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsBldLandResHouseSU_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsBldLandResHouseSU_Enter);
                // No removal happens while the field is still null.
                if (_sprDtlsBldLandResHouseSU != null)
                {
                    _sprDtlsBldLandResHouseSU.Advance -= handler;
                    _sprDtlsBldLandResHouseSU.MouseDown -= handler2;
                    _sprDtlsBldLandResHouseSU.Leave -= handler3;
                    _sprDtlsBldLandResHouseSU.Enter -= handler4;
                }
                // Stored after detaching and before attaching, so each event ends up subscribed on
                // the new grid alone.
                _sprDtlsBldLandResHouseSU = value;
                if (_sprDtlsBldLandResHouseSU != null)
                {
                    // The stored grid now raises these four handlers until the property is
                    // reassigned.
                    _sprDtlsBldLandResHouseSU.Advance += handler;
                    _sprDtlsBldLandResHouseSU.MouseDown += handler2;
                    _sprDtlsBldLandResHouseSU.Leave += handler3;
                    _sprDtlsBldLandResHouseSU.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Sheet store with no wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandResHouseSU_Sheet1
        {
            get
            {
                return _sprDtlsBldLandResHouseSU_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsBldLandResHouseSU_Sheet1 = value;
            }
        }

        /// <summary>
        /// Last of the eleven wired grids, bound to the sprDtlsCapitalContributionSU_ handler set
        /// with the same detach, store, attach sequence.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsCapitalContributionSU
        {
            get
            {
                return _sprDtlsCapitalContributionSU;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Each of the four delegates matches the event type it is attached to below; a
                // handler with a different signature would not compile here.
                AdvanceEventHandler handler = new AdvanceEventHandler(sprDtlsCapitalContributionSU_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(sprDtlsCapitalContributionSU_MouseDown);
                EventHandler handler3 = new EventHandler(sprDtlsCapitalContributionSU_Leave);
                EventHandler handler4 = new EventHandler(sprDtlsCapitalContributionSU_Enter);
                // First assignment: field is null, nothing to detach.
                if (_sprDtlsCapitalContributionSU != null)
                {
                    _sprDtlsCapitalContributionSU.Advance -= handler;
                    _sprDtlsCapitalContributionSU.MouseDown -= handler2;
                    _sprDtlsCapitalContributionSU.Leave -= handler3;
                    _sprDtlsCapitalContributionSU.Enter -= handler4;
                }
                // Swapped between the two blocks, like every wired grid setter in this form.
                _sprDtlsCapitalContributionSU = value;
                if (_sprDtlsCapitalContributionSU != null)
                {
                    // After this block the stored grid has exactly one subscription for each of
                    // the four events.
                    _sprDtlsCapitalContributionSU.Advance += handler;
                    _sprDtlsCapitalContributionSU.MouseDown += handler2;
                    _sprDtlsCapitalContributionSU.Leave += handler3;
                    _sprDtlsCapitalContributionSU.Enter += handler4;
                }
            }
        }

        /// <summary>
        /// Plain sheet store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsCapitalContributionSU_Sheet1
        {
            get
            {
                return _sprDtlsCapitalContributionSU_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsCapitalContributionSU_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label store.
        /// </summary>
        internal virtual Label Label38
        {
            get
            {
                return _Label38;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label38 = value;
            }
        }

        /// <summary>
        /// Grid property with no event wiring. Unlike the eleven wired grids, setting FpSpread24
        /// only stores the control, so its Advance, MouseDown, Leave and Enter events reach no
        /// handler through this setter.
        /// </summary>
        internal virtual FpSpread FpSpread24
        {
            get
            {
                return _FpSpread24;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread24 = value;
            }
        }

        /// <summary>
        /// Sheet store for FpSpread24's companion sheet; no events are attached.
        /// </summary>
        internal virtual SheetView SheetView24
        {
            get
            {
                return _SheetView24;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView24 = value;
            }
        }

        /// <summary>
        /// Unwired grid like FpSpread24: the setter stores the reference and subscribes to nothing,
        /// so replacing it needs no detach step.
        /// </summary>
        internal virtual FpSpread FpSpread25
        {
            get
            {
                return _FpSpread25;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread25 = value;
            }
        }

        /// <summary>
        /// Final sheet store; like every sheet property here, it only replaces the stored reference
        /// under the form's lock.
        /// </summary>
        internal virtual SheetView SheetView25
        {
            get
            {
                return _SheetView25;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView25 = value;
            }
        }
    }
}
